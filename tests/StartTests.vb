''' <summary>
''' Tests the main form's start-up checks of cOTHERUSERREG against the built exe, its memory timer,
''' and the question asked before closing.
''' </summary>
Public Class StartTests
    Private Const Exe As String = "CALNELIA Basic-Compiler.exe"

    <Fact> Public Sub CheckExeRefusesTheBuiltExe()
        Assert.False(New cOTHERUSERREG().CheckEXE(Application.StartupPath & "\" & Exe, Exe, 163840))
    End Sub

    <Fact> Public Sub CheckLizenzRefusesWithoutLicence()
        Assert.False(New cOTHERUSERREG().CheckLizenz(Exe, Application.StartupPath & "\" & Exe))
    End Sub

    <Fact> Public Sub MemoryTimerShowsTheFreeRoom()
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Form.MYCOMPILETEXT.Text = "12345"
        Dialogs.Fire(Form.MYTIMER, "OnTick")
        ' 262139 is 262144 less the 5 characters in MYCOMPILETEXT, and it is shown with a leading
        ' space.
        Assert.Equal(" 262139", Form.MEMORYBOXTEXT.Text)
    End Sub

    <Fact> Public Sub ClosingAsksAndOnlyOkCloses()
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Dim Asked As New System.ComponentModel.CancelEventArgs
        Using New Dialogs(DialogResult.Cancel)
            ' The same CancelEventArgs is reused, so the OK round must set Cancel back to False
            ' after the Cancel round set it.
            Dialogs.Fire(Form, "OnClosing", Asked)
        End Using
        Assert.True(Asked.Cancel)
        Using New Dialogs(DialogResult.OK)
            Dialogs.Fire(Form, "OnClosing", Asked)
        End Using
        Assert.False(Asked.Cancel)
    End Sub
End Class
