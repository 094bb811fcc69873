''' <summary>
''' Opens the info and registration forms from the main form's buttons; Dialogs hands each modal
''' form to an Action that reads it or fills it in. The licence calls of cOTHERUSERREG are also
''' tested directly against the program's exe in the startup folder.
''' </summary>
Public Class RegInfoTests
    Private Const Exe As String = "CALNELIA Basic-Compiler.exe"

    <Fact> Public Sub InfoShowsTheProgramsNameAndVersion()
        Dim Shown As String = ""
        Using New Dialogs(New Action(Of Form)(Sub(Info)
                                                  Shown = CType(Info, INFOFORM).INFOLABEL.Text
                                                  CType(Info, INFOFORM).OKBUTTON.PerformClick()
                                              End Sub))
            Dialogs.Fire(Dialogs.MainForm().INFOBUTTON)
        End Using
        ' The label is the executing assembly's name, a CRLF, and "Version: " with
        ' Version.ToString().
        Assert.Equal("CALNELIA Basic-Compiler" & vbCrLf & "Version: 1.0.0.0", Shown)
    End Sub

    <Fact> Public Sub RegRefusesWrongEntriesAndTheLicenceStaysRefused()
        Dim Answers As New Dialogs(New Action(Of Form)(Sub(Reg)
                                                           Dim Form As REGFORM = CType(Reg, REGFORM)
                                                           Form.NAMETEXT.Text = ""
                                                           Form.KEYTEXT.Text = "Schlüssel"
                                                           Form.IDETEXT.Text = "1"
                                                           Form.NUMTEXT.Text = "2"
                                                           ' Posting the click lets this Tick handler return
                                                           ' first, so the box that LIZENZBUTTON opens is
                                                           ' answered by a later tick with the queued OK.
                                                           Form.BeginInvoke(New MethodInvoker(Sub()
                                                                                                  Form.LIZENZBUTTON.PerformClick()
                                                                                                  Form.Close()
                                                                                              End Sub))
                                                       End Sub), DialogResult.OK)
        Using Answers
            Dialogs.Fire(Dialogs.MainForm().REGBUTTON)
        End Using
        Assert.Equal(New String() {"Lizenz ist NICHT Oky :-("}, Answers.Messages)
        ' The empty name must not have registered anything, so CheckLizenz still refuses.
        Assert.False(MYUSERREG.CheckLizenz(Exe, APIPath & Exe))
    End Sub

    <Fact> Public Sub MakeLizenzRefusesANameSumNotBelowTheKeySum()
        Dim Reg As New cOTHERUSERREG
        ' APIPath is set as MainForm sets it, because MakeLizenz is passed APIPath joined to the
        ' exe name.
        APIPath = Application.StartupPath & "\"
        ' "zz" sums to 244 and "a" to 97: both numbers fit, but the name's sum is not below the key's.
        Assert.False(Reg.MakeLizenz(Exe, APIPath & Exe, "zz", "a", 244, 97))
        Assert.False(Reg.CheckLizenz(Exe, APIPath & Exe))
    End Sub
End Class
