Imports System.Reflection
Imports Xunit

''' <summary>
''' The start sequence up to the licence gate, run through the program's own code
''' (ProgramStart.Initialize, LicenseGate.CheckLicense, ExpiryStatus.FormatExpiryMessage) without
''' the activation dialog. The state the gate leaves is that of an unlicensed installation: the
''' licence client is not activated, the licence record carries no override, and the status code
''' that Calculate consults (ExpiryStatus.GetStatusCode) limits or blocks it. The modules are
''' Friend, so they are reached by reflection.
''' </summary>
Public Class StartTests

    Private Shared ReadOnly Program As Assembly = Assembly.Load("PASS2025")
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance

    Private Shared Function ProgramType(ByVal name As String) As Type
        Return Program.GetType("PASS_2025." & name, True)
    End Function

    Private Shared Function Call_(ByVal typeName As String, ByVal member As String, ByVal args As Object()) As Object
        Dim m As MethodInfo = ProgramType(typeName).GetMethods(Flags).
            First(Function(x) x.Name = member AndAlso x.IsStatic AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(Nothing, args)
    End Function

    Private Shared Function GlobalField(ByVal name As String) As FieldInfo
        Return ProgramType("GlobalState").GetField(name, Flags)
    End Function

    Private Shared Function Member(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        Dim f As FieldInfo = t.GetField(name, Flags)
        If f IsNot Nothing Then Return f.GetValue(target)
        Return t.GetProperty(name, Flags).GetValue(target, Nothing)
    End Function

    Private Shared Function CH(ByVal index As Integer) As Integer
        Return CInt(Call_("ConstantTable2", "ConstantHashValue", New Object() {index}))
    End Function

    ''' <summary>The steps of ProgramStart.CheckLicence, without the dialog it shows at the end.</summary>
    Private Shared Sub RunStartToLicenceGate()
        Call_("ProgramStart", "Initialize", New Object() {})
        Call_("LicenseGate", "CheckLicense", New Object() {})
        Dim record As FieldInfo = GlobalField("ajvy")
        Dim args As Object() = {record.GetValue(Nothing)}
        Call_("ExpiryStatus", "FormatExpiryMessage", args)
        ' FormatExpiryMessage takes the record ByRef, as CheckLicence passes GlobalState.ajvy.
        record.SetValue(Nothing, args(0))
    End Sub

    <Fact>
    Public Sub StartLeavesTheInstallationUnlicensed()
        RunStartToLicenceGate()

        ' The licence client and record exist and show no activation.
        Dim client As Object = GlobalField("ajvz").GetValue(Nothing)
        Dim state As Object = Member(client, "State")
        Assert.False(CBool(Member(state, "IsActivated")))
        Assert.False(CBool(Member(state, "IsTrial")))

        Dim record As Object = GlobalField("ajvy").GetValue(Nothing)
        ' No override (atdl) and no licence-client check (ateb) on an unlicensed record.
        Assert.False(CBool(Member(record, "atdl")))
        Assert.False(CBool(Member(record, "ateb")))

        ' The status check on Calculate cannot be skipped.
        Dim session As Object = GlobalField("SessionState").GetValue(Nothing)
        Assert.False(CBool(Member(session, "SkipStatusCheck")))
    End Sub

    <Fact>
    Public Sub StatusCodeLimitsOrBlocksCalculate()
        RunStartToLicenceGate()

        Dim code As Integer = CInt(Call_("ExpiryStatus", "GetStatusCode", New Object() {0}))
        ' Code 0 is the full licence; the unlicensed record must not get it.
        Assert.NotEqual(CH(0), code)
        Assert.True(code = CH(1) OrElse code = CH(2), "status code " & code & " is neither the restricted nor the blocked code")
        ' The record of an unlicensed installation has order 0, the restricted mode.
        Dim record As Object = GlobalField("ajvy").GetValue(Nothing)
        Assert.Equal(0, CInt(Member(record, "Order")))
        Assert.Equal(CH(1), code)
    End Sub

    <Fact>
    Public Sub ExpiryNoticeIsBuilt()
        RunStartToLicenceGate()

        Dim record As Object = GlobalField("ajvy").GetValue(Nothing)
        Dim first As String = CStr(Member(record, "atdo"))
        Dim second As String = CStr(Member(record, "Separator"))
        ' Order 0 gives the "days left" pair of lines; both are set and the template follows the
        ' second line.
        Assert.False(String.IsNullOrEmpty(first))
        Assert.False(String.IsNullOrEmpty(second))
        Assert.Equal(second, CStr(Member(record, "Template")))
        ' The day count is stored in atdy (Scale2 - Margin + ConstantKeyValue(0) = 1 for an empty record).
        Assert.Equal(1, CInt(Member(record, "atdy")))
    End Sub

End Class
