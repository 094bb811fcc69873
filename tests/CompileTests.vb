''' <summary>
''' Drives the main form's compile and run buttons through Dialogs, which answers each modal box in
''' turn, and checks what ends up on disk and in the form's text fields. Compile deletes the target
''' exe first and queues three answers: OK to the confirmation question, the exe path to the save
''' dialog, and OK to the message that follows. The failing tests therefore read Messages(1), the
''' box after the confirmation, as the outcome. Each test builds its form through Dialogs.MainForm,
''' which also puts a new cNetCompiler into the shared MYC.
''' </summary>
Public Class CompileTests
    ''' <summary>
    ''' Each byte maps to one character in ISO-8859-1, so the umlauts in the generated files are
    ''' kept and the whole-text comparisons against MYCOMPILETEXT line up.
    ''' </summary>
    Private Shared Function Latin1(ByVal Name As String) As String
        Return File.ReadAllText(Dialogs.Folder(Name), System.Text.Encoding.GetEncoding("iso-8859-1"))
    End Function

    Private Shared Function Compile(ByVal Form As MYBASICCOMPILERFORM, ByVal Exe As String) As List(Of String)
        ' A leftover exe from an earlier test would otherwise make the File.Exists checks
        ' meaningless.
        File.Delete(Exe)
        Using Answers As New Dialogs(DialogResult.OK, Exe, DialogResult.OK)
            Dialogs.Fire(Form.COMPILEBUTTON)
            Return Answers.Messages
        End Using
    End Function

    <Fact> Public Sub CompileWritesAssemblyJoinsAndBuildsARunningProgram()
        Dim Exe As String = Dialogs.Folder("Default.exe")
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Assert.Equal(New String() {"Soll ich jetzt wirklich alles Compelieren ?"}, Compile(Form, Exe))
        Dim Ass As String = Latin1("Def/Default.ass")
        Assert.Contains("<Assembly: AssemblyTitle(""Runtime-Liberray"")>", Ass)
        Assert.Contains(vbCrLf & "MyOnEventUser ()" & vbCrLf, Ass)
        ' MYCOMPILETEXT must be exactly Default.ass, then DefaultUser.txt, then Default.ssa,
        ' joined in that order with nothing between them.
        Assert.Equal(Ass & Latin1("Def/DefaultUser.txt") & Latin1("Def/Default.ssa"), Form.MYCOMPILETEXT.Text)
        Assert.Equal("Es wurde alles compeliert", Form.COMPILERLINETEXT.Text)
        ' The built exe is run under mono, and Trim drops any trailing newline so that only the
        ' printed text is compared.
        Dim Run As New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Program As Process = Process.Start(Run)
            Assert.Equal("Hallo vom User-Event", Program.StandardOutput.ReadToEnd().Trim())
        End Using
    End Sub

    <Fact> Public Sub CompileErrorsAreListedAndNoExeIsWritten()
        ' Bad.txt calls NichtDa, which is declared nowhere, so the second box must carry the
        ' compiler's own "is not declared" text.
        File.WriteAllText(Dialogs.Folder("Bad.txt"), "Public Sub MyOnEventUser()" & vbCrLf & "NichtDa()" & vbCrLf & "End Sub" & vbCrLf)
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Form.USERTEXT.Text = Dialogs.Folder("Bad.txt")
        Dim Shown As List(Of String) = Compile(Form, Dialogs.Folder("Bad.exe"))
        Assert.StartsWith("Kompilierung ist fehlgeschlagen", Shown(1))
        Assert.Contains("'NichtDa' is not declared", Shown(1))
        Assert.False(File.Exists(Dialogs.Folder("Bad.exe")))
        Assert.Equal("Error bei Compile-Versuch", Form.COMPILERLINETEXT.Text)
    End Sub

    <Theory>
    <InlineData("Fehlt.txt")>
    <InlineData("Def/Default.ssa")>
    Public Sub CompileReportsAMissingFile(ByVal Missing As String)
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        ' Either USERTEXT points at a file that doesn't exist, or Default.ssa is moved aside; the
        ' Finally moves it back so that later tests still find it.
        If Missing = "Fehlt.txt" Then Form.USERTEXT.Text = Dialogs.Folder(Missing) Else File.Move(Dialogs.Folder(Missing), Dialogs.Folder("Default.ssa.weg"))
        Try
            Assert.Contains(Path.GetFileName(Missing), Compile(Form, Dialogs.Folder("Fehlt.exe"))(1))
        Finally
            If Missing <> "Fehlt.txt" Then File.Move(Dialogs.Folder("Default.ssa.weg"), Dialogs.Folder(Missing))
        End Try
        Assert.Equal("Error bei Compile-Versuch", Form.COMPILERLINETEXT.Text)
        Assert.False(File.Exists(Dialogs.Folder("Fehlt.exe")))
    End Sub

    <Fact> Public Sub SettingsTakeEffectAfterARefusedCall()
        Dim Exe As String = Dialogs.Folder("Zweiter.exe")
        File.Delete(Exe)
        MYC = New cNetCompiler
        ' The empty exe path in the first NetCompilerEinstellen call is refused with one box,
        ' which is answered OK. The second call must still take effect, and the written
        ' Zweiter.exe shows that it did.
        MYC.NetCompilerWählen(False)
        Using New Dialogs(DialogResult.OK)
            MYC.NetCompilerEinstellen("", "WinMain", "", True, False)
        End Using
        MYC.NetCompilerEinstellen(Exe, "WinMain", "", True, False)
        MYC.NetCompilerCompilen("Module WinMain" & vbCrLf & "Sub Main()" & vbCrLf & "End Sub" & vbCrLf & "End Module" & vbCrLf)
        Assert.True(File.Exists(Exe))
    End Sub

    <Theory>
    <InlineData("KLASSENAMETEXT", "", "Start-Klasse/Mode wurde NICHT angegeben !!!")>
    <InlineData("USERDLLTEXT", "", "User DLL/DLL's wurden NICHT angegeben !!!")>
    <InlineData("USERTEXT", "", "Ihre User-Datei wurden NICHT angegeben !!!")>
    <InlineData("UserEventText", "", "Ihre USER-EVENT wurden NICHT angegeben !!!")>
    <InlineData("USERTEXT", "Big.txt", "Ihre Programm-Code ist ZU groß !!!")>
    Public Sub CompileRefusesBeforeWritingAnything(ByVal Field As String, ByVal Value As String, ByVal Message As String)
        ' Big.txt holds 131073 characters, enough for the size check to refuse it when one
        ' InlineData points USERTEXT at it.
        File.WriteAllText(Dialogs.Folder("Big.txt"), New String("'"c, 131073))
        ' The marker shows afterwards that the refusal came before Default.ass was rewritten.
        File.WriteAllText(Dialogs.Folder("Def/Default.ass"), "unverändert")
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        ' With searchAllChildren set to True, Find also reaches fields inside containers. An empty
        ' Value clears the field; any other Value becomes a full path.
        Form.Controls.Find(Field, True)(0).Text = If(Value = "", "", Dialogs.Folder(Value))
        Assert.Equal(Message, Compile(Form, Dialogs.Folder("Refused.exe"))(1))
        Assert.Equal("unverändert", File.ReadAllText(Dialogs.Folder("Def/Default.ass")))
        Assert.Equal("", Form.MYCOMPILETEXT.Text)
        Assert.False(File.Exists(Dialogs.Folder("Refused.exe")))
    End Sub

    <Fact> Public Sub AssemblyEditSetsNotSetOnlyForEmptyFieldsAndMarksAMissingUserEvent()
        Dim Empty As New TextBox
        ' Every field is empty except the sixth, which holds one space. Empty fields come out as
        ' Not-Set while the space is kept, so only truly empty text counts as unset. The empty
        ' user event is written as an error line ending in " ()".
        Assemblyedit.set_ASSInformation(Empty, Empty, Empty, Empty, Empty, New TextBox With {.Text = " "}, Empty)
        Dim Ass As String = Latin1("Def/Default.ass")
        Assert.Contains("<Assembly: AssemblyTitle(""Not-Set"")>", Ass)
        Assert.Contains("<Assembly: AssemblyCopyright(""Not-Set"")>", Ass)
        Assert.Contains("<Assembly: AssemblyTrademark("" "")>", Ass)
        Assert.Contains(vbCrLf & "Error :-( ihr User-Event mu", Ass)
        Assert.Contains("gesetzt werden !!! ()" & vbCrLf, Ass)
    End Sub

    <Fact> Public Sub RunStartsTheChosenProgram()
        ' Chosen.exe becomes a shell script that touches Chosen.exe.ran. The run button's dialogs
        ' get OK and then that path, and Started polls for the marker.
        Dialogs.Script("Chosen.exe")
        Dim Form As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Using New Dialogs(DialogResult.OK, Dialogs.Folder("Chosen.exe"))
            Dialogs.Fire(Form.RUNBUTTON)
        End Using
        Assert.True(Dialogs.Started("Chosen.exe"))
    End Sub
End Class
