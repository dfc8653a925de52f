Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(66769), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(66882), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(66987), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(66974), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(66950), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(67053), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(67184), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(65545), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource009() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(65608), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(65693), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(65664), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93214), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93185), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93302), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93273), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93260), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93375), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource018() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93346), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource019() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93333), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource020() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93399), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93500), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93466), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93560), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93547), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource025() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93515), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93630), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource027() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93607), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource028() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93568), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource029() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93686), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource030() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93651), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93745), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93714), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93808), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource034() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93769), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource035() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93865), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource036() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93843), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource037() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(93940), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource038() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(94070), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource039() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92164), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource040() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92236), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92334), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92369), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92476), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource044() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92453), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource045() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92484), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92565), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource047() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92656), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource048() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92639), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource049() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92728), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource050() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92708), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource051() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92677), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92799), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(92776), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(90232), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource055() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(90224), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource056() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(90283), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource057() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(97183), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource058() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(97276), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource059() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(97271), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource060() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(95247), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource061() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(95346), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(95773), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(95808), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource064() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(95927), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource065() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(95900), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource066() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(88975), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource067() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(111921), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource068() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(111890), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource069() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(130219), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource070() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(118587), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource071() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(118559), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(118626), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(118700), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource074() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(118666), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource075() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(117205), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource076() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138627), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource077() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138714), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource078() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137386), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource079() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137650), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource080() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137635), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource081() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137608), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137720), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource083() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137953), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource084() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138030), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource085() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(137996), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource086() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138098), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource087() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138056), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource088() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138171), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource089() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138158), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource090() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138131), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource091() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138233), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource092() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(138182), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource093() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(136247), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource094() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(136272), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource095() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(158909), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource096() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(159158), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource097() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(159414), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource098() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(159372), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource099() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(159500), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(160269), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(150039), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174308), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174362), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource104() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174346), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource105() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174451), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource106() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174514), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource107() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174490), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource108() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(174464), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource109() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(176707), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource110() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(176818), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(176797), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource112() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167187), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource113() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167460), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource114() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167438), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource115() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167708), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource116() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167801), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource117() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167787), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource118() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167771), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource119() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167869), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource120() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167853), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource121() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167824), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167894), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(167878), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource124() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(165935), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource125() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(165890), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource126() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(165985), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource127() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.PASS_2025.My.Resources.Resources.ResourceManager.GetObject(StringTable.GetString(166373), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
