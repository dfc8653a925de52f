Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Partial Friend Module Resources

        Private _resourceManager As Global.System.Resources.ResourceManager

        Private _resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringTable.GetString(11380), GetType(Resources).Assembly)
                    _resourceManager = temp
                End If
                Return _resourceManager
            End Get
        End Property

        Friend ReadOnly Property ResourceImage001() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11452), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage002() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11405), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage003() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11516), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage004() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11500), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage005() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11483), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage006() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11478), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage007() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11579), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage008() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11564), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage009() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11549), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage010() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11531), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage011() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11641), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage012() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11629), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage013() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11623), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage014() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11596), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage015() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11703), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage016() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11695), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage017() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11665), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage018() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11650), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage019() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11772), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage020() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11765), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage021() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11759), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage022() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11737), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage023() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11732), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage024() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11726), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage025() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11832), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage026() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11831), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage027() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11811), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage028() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11805), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage029() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11780), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage030() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11891), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage031() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11886), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage032() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11853), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage033() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11958), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage034() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11936), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage035() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11925), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage036() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12026), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage037() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12015), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage038() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(11973), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage039() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12083), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceIcon040() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12068), _resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage041() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12054), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage042() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12153), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage043() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12169), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage044() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(12273), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage045() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10333), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage046() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10423), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage047() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10396), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage048() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10374), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage049() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10494), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage050() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10475), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage051() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10459), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage052() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10549), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage053() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10524), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage054() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10510), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage055() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10617), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage056() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10595), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage057() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10576), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage058() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10561), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage059() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10677), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage060() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10635), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage061() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10726), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage062() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10699), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage063() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10691), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage064() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10800), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage065() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(10756), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage066() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(15317), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceIcon067() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(13358), _resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage068() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(13168), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage069() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(6459), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage070() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(6683), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage071() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(32698), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage072() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(32686), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage073() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(30824), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage074() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(30815), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage075() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(24504), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage076() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(24543), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage077() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(21201), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage078() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(21306), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage079() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(21433), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage080() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(21429), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage081() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(21395), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage082() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(21446), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage083() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(44049), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage084() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(42488), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage085() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(42453), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage086() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(42676), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage087() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(42637), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage088() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(42722), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage089() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(35437), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage090() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(35399), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage091() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(40591), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage092() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(40868), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage093() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(39122), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage094() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(39242), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage095() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(39482), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage096() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(39441), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage097() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(39562), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage098() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(39657), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage099() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50845), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage100() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50823), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage101() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50922), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage102() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50909), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage103() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50886), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage104() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50985), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage105() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50961), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage106() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(50948), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage107() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49183), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage108() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49302), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage109() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49406), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage110() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49377), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage111() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49521), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage112() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49508), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage113() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49495), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage114() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49594), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage115() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49548), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage116() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49649), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage117() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49625), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage118() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(49670), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage119() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(74419), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage120() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(74406), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage121() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(81314), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage122() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(81435), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage123() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(66570), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage124() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(66706), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceImage125() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(StringTable.GetString(66798), _resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
