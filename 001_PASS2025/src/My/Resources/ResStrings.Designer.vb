Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The group labels (gsGroup1 to gsGroup11) that PowerFunctions2 puts into its HoldStr tables.
    '''  They are read from the program's resource file through My.Resources.Resources.ResourceManager.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ResStrings

        '''<summary>
        '''  Looks up a localized string similar to the label of group 1.
        '''</summary>
        Friend ReadOnly Property gsGroup1() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup1")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 2.
        '''</summary>
        Friend ReadOnly Property gsGroup2() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup2")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 3.
        '''</summary>
        Friend ReadOnly Property gsGroup3() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup3")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 4.
        '''</summary>
        Friend ReadOnly Property gsGroup4() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup4")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 5.
        '''</summary>
        Friend ReadOnly Property gsGroup5() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup5")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 6.
        '''</summary>
        Friend ReadOnly Property gsGroup6() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup6")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 7.
        '''</summary>
        Friend ReadOnly Property gsGroup7() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup7")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 8.
        '''</summary>
        Friend ReadOnly Property gsGroup8() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup8")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 9.
        '''</summary>
        Friend ReadOnly Property gsGroup9() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup9")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 10.
        '''</summary>
        Friend ReadOnly Property gsGroup10() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup10")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the label of group 11.
        '''</summary>
        Friend ReadOnly Property gsGroup11() As String
            Get
                Return Global.PASS_2025.My.Resources.Resources.ResourceManager.GetString("gsGroup11")
            End Get
        End Property
    End Module
End Namespace
