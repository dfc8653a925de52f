Option Strict On
Option Explicit On

Namespace My.Resources
    
    Partial Friend Module Resources
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166345() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166345), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166497() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166497), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166487() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166487), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166577() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166577), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166562() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166562), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166538() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166538), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166643() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166643), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166699() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166699), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166781() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166781), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166750() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166750), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166834() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166834), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166786() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166786), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource166872() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(166872), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource164918() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(164918), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource164980() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(164980), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource164224() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(164224), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource164322() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(164322), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource164291() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(164291), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource164373() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(164373), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168340() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168340), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168412() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168412), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168506() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168506), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168485() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168485), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168461() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168461), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168563() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168563), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource168541() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(168541), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource195747() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(195747), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource195726() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(195726), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193862() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193862), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource194074() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(194074), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource194176() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(194176), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource194262() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(194262), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource194351() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(194351), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource194324() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(194324), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource194404() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(194404), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource192977() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(192977), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193054), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193039() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193039), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193143() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193143), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193116() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193116), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193210() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193210), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193186() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193186), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193172() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193172), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193158() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193158), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193253() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193253), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193222() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193222), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193324() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193324), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193290() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193290), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193395() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193395), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193371() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193371), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193471() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193471), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193433() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193433), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource193499() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(193499), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183346() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183346), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183463() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183463), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183427() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183427), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183520() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183520), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183493() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183493), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183568() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183568), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183674() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183674), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183653() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183653), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183630() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183630), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183715() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183715), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183682() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183682), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183779() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183779), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183754() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183754), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource183848() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(183848), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource184070() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(184070), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182313() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182313), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182303() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182303), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182352() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182352), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182466() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182466), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182580() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182580), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182544() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182544), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182644() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182644), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182605() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182605), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182686() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182686), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182920() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182920), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource182996() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(182996), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource181217() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(181217), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187441() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187441), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187410() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187410), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187498() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187498), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187673() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187673), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187734() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187734), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187822() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187822), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource187876() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(187876), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource188148() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(188148), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource188240() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(188240), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource184745() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(184745), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource184723() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(184723), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource184829() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(184829), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211765() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211765), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211741() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211741), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211835() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211835), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211776() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211776), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211894() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211894), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211866() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211866), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211841() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211841), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211950() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211950), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource211926() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(211926), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource209971() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(209971), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource209937() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(209937), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource209925() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(209925), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210028() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210028), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210003), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210110() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210110), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210076() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210076), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210170() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210170), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210158() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210158), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210120() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210120), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210239() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210239), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210214() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210214), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210178() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210178), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210287() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210287), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210263() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210263), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210358() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210358), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210331() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210331), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210307() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210307), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210401() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210401), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210453() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210453), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210548() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210548), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210512() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210512), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210609() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210609), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210640() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210640), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210630() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210630), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource210729() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.GetString(210729), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    End Module
End Namespace
