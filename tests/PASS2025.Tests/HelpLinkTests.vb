Imports PASS_2025

''' <summary>
''' A help request (Help > PASS Home Help, as the main window's menu wires it) under Mono,
''' where no user32 exists: WindowMessenger.SendText finds no viewer window, so it starts the viewer
''' from the program's folder with the topic (WindowNative.StartProcess). The viewer's file name is a
''' hidden text, so the start fails into StartProcess's own message, and the program goes on.
''' </summary>
Public Class HelpLinkTests

    <Fact>
    Public Sub HelpMenuStartsTheViewerWithTheTopicWhenNoViewerWindowIsFound()
        ProgramUnderTest.StartBehindTheGate()
        Dim shown As New List(Of String)
        ' The failure message is modal: read and close it from its own message loop.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If TypeOf f Is MessageBoxFrm Then
                                            shown.Add(DirectCast(f, MessageBoxFrm).RichTextBox_Notes.Text)
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Using main As New PASSFrm()
            ProgramUnderTest.LoadWindow(main)
            Dim before As Integer = GlobalState.ajvz.stq.Count

            main.Menu_Help_PASSHomeHelp.PerformClick()

            closer.Stop()
            Dim command As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, StringTable.GetString(2417401))
            Assert.Equal(1, shown.Count)
            Assert.Contains(command, shown(0))
            Dim log = GlobalState.ajvz.stq.Entries()
            Assert.Equal(before + 1, log.Length)
            Assert.Equal(CStr(NumericConstants.ConstantHashValue(6)), log(log.Length - 1).Text)
        End Using
    End Sub

End Class
