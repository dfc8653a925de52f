Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The program's start as every test begins it: behind the licence gate, as an unlicensed installation
''' starts (ProgramStart.Initialize, the licence check and the expiry text, without the activation dialog).
''' </summary>
Friend Module ProgramUnderTest

    Friend Sub StartBehindTheGate()
        ProgramStart.Initialize()
        LicenseGate.CheckLicense()
        ExpiryStatus.FormatExpiryMessage(GlobalState.ajvy)
    End Sub

    ''' <summary>Raises a window's Load as its first Show does (without the start-up sequence Shown runs).</summary>
    Friend Sub LoadWindow(ByVal window As Form)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, New Object() {EventArgs.Empty})
    End Sub

End Module
