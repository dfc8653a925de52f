Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210718), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210810), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210786), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210766), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204645), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204621), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204723), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204696), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap009() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204685), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204786), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204761), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(204750), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(202805), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(202783), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(202873), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(202854), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(202979), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap018() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(202955), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap019() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203061), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap020() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203037), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203015), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203119), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203175), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203151), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap025() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203254), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203224), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap027() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203210), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap028() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203326), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap029() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203301), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap030() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203287), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203385), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203371), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203357), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap034() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203333), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap035() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203447), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap036() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203421), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap037() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203396), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap038() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203464), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap039() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203578), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap040() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203564), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203550), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203520), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203634), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap044() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203620), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap045() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203606), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203704), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap047() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203690), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap048() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203676), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap049() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203662), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap050() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(203760), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap051() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201781), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201042), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201028), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201142), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap055() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201106), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap056() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201092), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap057() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201187), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap058() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201166), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap059() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201256), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap060() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201216), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap061() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201334), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201308), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201294), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap064() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201392), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap065() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201378), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap066() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201364), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap067() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201350), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap068() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201448), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap069() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(201434), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap070() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(224352), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap071() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(224338), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(224324), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(224438), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap074() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228724), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap075() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228688), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap076() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228674), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap077() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228798), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap078() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228775), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap079() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228859), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap080() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228844), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap081() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228821), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228804), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap083() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228915), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap084() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228903), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap085() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227536), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap086() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227643), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap087() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227627), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap088() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227586), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap089() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227685), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap090() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227658), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap091() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227764), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap092() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227741), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap093() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227835), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap094() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227811), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap095() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227782), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap096() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228207), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap097() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228181), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap098() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(228284), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap099() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(226476), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227206), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(227267), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225326), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225302), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap104() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225405), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap105() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225378), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap106() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225352), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap107() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225469), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap108() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225446), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap109() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225421), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap110() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225525), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225500), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap112() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225476), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap113() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225578), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap114() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(225553), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap115() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216216), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap116() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216314), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap117() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216378), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap118() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216356), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap119() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216333), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap120() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216437), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap121() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216412), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216391), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216492), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap124() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216469), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap125() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216571), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap126() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216550), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ResourceBitmap127() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(216527), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
