Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(216616), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(216593), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(216693), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(216670), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219140), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219488), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219466), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219572), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset009() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219948), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(220091), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(220068), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(220045), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218236), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218214), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218177), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218272), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218241), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset018() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218341), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset019() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218307), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset020() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218407), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218479), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218443), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218547), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218523), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset025() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218499), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218603), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset027() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218579), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset028() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218673), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset029() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218655), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset030() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218751), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218720), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218697), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218812), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset034() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218785), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset035() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218762), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset036() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218864), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset037() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218853), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset038() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218919), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset039() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218893), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset040() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218998), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218972), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218951), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219042), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset044() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219017), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset045() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219120), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219096), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset047() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(219074), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset048() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217133), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset049() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217101), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset050() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217196), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset051() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217173), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217276), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217260), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217235), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset055() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217320), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset056() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217297), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset057() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217402), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset058() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217379), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset059() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217367), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset060() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217420), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset061() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217520), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217510), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217483), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset064() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217587), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset065() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217566), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset066() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217543), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset067() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217647), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset068() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217623), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset069() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217726), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset070() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217699), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset071() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217687), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217776), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217750), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset074() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217825), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset075() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217796), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset076() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217889), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset077() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217867), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset078() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217981), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset079() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217954), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset080() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217932), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset081() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218046), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218009), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset083() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(217988), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset084() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218089), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset085() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(218066), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset086() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240700), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset087() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240677), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset088() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240651), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset089() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240753), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset090() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240749), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset091() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240706), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset092() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240815), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset093() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240967), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset094() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(241060), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset095() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(241046), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset096() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(241130), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset097() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(241203), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset098() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(239751), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset099() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240110), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240094), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240078), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240182), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240158), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset104() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240545), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset105() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240513), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset106() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(240612), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset107() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(241968), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset108() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(242202), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset109() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(231268), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset110() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(235957), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(235922), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset112() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(236026), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset113() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(236023), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset114() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(235984), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset115() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(235973), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset116() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(236077), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset117() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(236238), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset118() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(236323), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset119() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(254907), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset120() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(254876), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset121() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(254853), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(261168), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(261145), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset124() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(261123), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset125() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(261235), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset126() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(261222), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapAsset127() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.ResourceManager.GetObject(StringTable.GetString(261345), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
