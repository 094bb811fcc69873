' Hosts the compiler front end: Main opens this form, and Load checks the executable and licence
' through MYUSERREG, creates the shared cNetCompiler MYC and sets which buttons are shown. Every
' later handler that uses MYC relies on Load having created it; if the executable check fails, the
' application ends before any handler can run. A compile checks the required fields, then builds
' the source by joining Def\Default.ass, the user file and Def\Default.ssa in CompileFüger. It
' shows that source in MYCOMPILETEXT and hands it to MYC together with the output file, start
' class and DLL list. A timer keeps reporting how much room is left in that text box.
Partial Public Class MYBASICCOMPILERFORM

    'Start-Meldung
    <STAThread()> Public Shared Sub Main()
        ' Application.Run starts the message loop with a new form and returns only after that form
        ' has closed.
        System.Windows.Forms.Application.Run(New MYBASICCOMPILERFORM)
    End Sub

    Public Sub New()
        MyBase.New()

        'Arbeitsspeicher für Form instanziieren
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    Private Sub MYBASICCOMPILERFORM_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Vor dem schliessen
        Beep()
        ' Only OK lets the form close; Cancel, or closing the box, keeps it open.
        If (MsgBox("Soll das Programm wirklich beendet werden ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "System-Meldung") = MsgBoxResult.Ok) Then

            e.Cancel = False

        Else

            e.Cancel = True

        End If
    End Sub

    Private Sub MYBASICCOMPILERFORM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--> Wenn Form geladen
        APIPath = Application.StartupPath & "\"
        ' Both MYUSERREG values are set before either check runs.
        MYUSERREG.Maske = 4095
        MYUSERREG.Algo = 4095
        ' If this check fails, the message is shown and End stops the whole application, so MYC is
        ' only ever created on the passing branch.
        If (MYUSERREG.CheckEXE(APIPath & "CALNELIA Basic-Compiler.exe", "CALNELIA Basic-Compiler.exe", 163840) = True) Then
            ' Exe Okay
            MYFILELIST.Path = APIPath & "RTF"
            ListPosition = -1
            ' This single instance is shared by the list double-click, the compile, CompileFüger
            ' and the run handler.
            MYC = New cNetCompiler
            ' The compile button starts hidden and the title reads unregistered. Only a passing
            ' CheckLizenz reveals the button and hides REGBUTTON, so an unlicensed user can still
            ' reach the registration form.
            COMPILEBUTTON.Enabled = False
            COMPILEBUTTON.Visible = False
            Me.Text = "NICHT REGESTRIERT !!!"
            If (MYUSERREG.CheckLizenz("CALNELIA Basic-Compiler.exe", APIPath & "CALNELIA Basic-Compiler.exe") = True) Then
                COMPILEBUTTON.Enabled = True
                COMPILEBUTTON.Visible = True
                REGBUTTON.Enabled = False
                REGBUTTON.Visible = False
                Me.Text = "CALNELIA Basic Compiler"
            Else
                ' Could Not Reg
                MsgBox("Lizenz ist NICHT Oky :-(", 0 + 64, "Programm-Meldung")
                COMPILEBUTTON.Enabled = False
                COMPILEBUTTON.Visible = False
                Me.Text = "NICHT REGESTRIERT !!!"
            End If
        Else
            ' Exe Not Okay
            MsgBox("Programm ist NICHT Oky :-(" & Chr(13) & "Vieleicht ist es ein VIRUS !!!", 0 + 64, "Programm-Meldung")
            End
            COMPILEBUTTON.Enabled = False
            COMPILEBUTTON.Visible = False
            Me.Text = "NICHT REGESTRIERT !!!"
        End If
    End Sub

    Private Sub MYBASICCOMPILERFORM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        '--> Wenn Form geschlossen
    End Sub

    Private Sub INFOBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INFOBUTTON.Click
        '-->INFO-BUTTON Info
        Dim MYGM As INFOFORM
        MYGM = New INFOFORM
        Beep()
        MYGM.ShowDialog()
        MYGM.Dispose()
        MYGM = Nothing
    End Sub

    Private Sub MYFILELIST_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYFILELIST.DoubleClick
        ' This path has to match the folder set for MYFILELIST in Load, case included.
        Dim FileBook As String = APIPath & "RTF\" & MYFILELIST.FileName
        ' The full path goes to NetCompilerRun, the same call RUNBUTTON uses for a file picked in
        ' the load dialog.
        MYC.NetCompilerRun(FileBook)
        COMPILERLINETEXT.Text = "Es wurde ein Buch geladen"
        Beep()
    End Sub

    Private Sub MYTIMER_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYTIMER.Tick
        '--> Speicher Überwachungs Timer
        Dim MYSTRINGLEN As Integer
        Dim MEMORY As Integer
        MYSTRINGLEN = Len(MYCOMPILETEXT.Text)
        ' Remaining capacity is MaxLength minus the current length; for example, a MaxLength of
        ' 32767 with 1000 characters shows 31767.
        MEMORY = MYCOMPILETEXT.MaxLength - MYSTRINGLEN
        ' Str puts a leading space in front of non-negative numbers, so the box shows " 31767".
        MEMORYBOXTEXT.Text = Str(MEMORY)
    End Sub

    Private Sub COMPILEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPILEBUTTON.Click
        'Compiler Compilierungs-Versuch
        On Error GoTo CompileFehler
        ' Every cancel or empty-field check below exits before the wait cursor is set, so none of
        ' them needs to restore it.
        If (MsgBox("Soll ich jetzt wirklich alles Compelieren ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = MsgBoxResult.Cancel) Then
            Exit Sub
        End If
        If (MYSAVEDIALOG.ShowDialog() <> DialogResult.OK) Then Exit Sub

        If (MYSAVEDIALOG.FileName = "") Then Exit Sub

        COMPILERLINETEXT.Text = "Es wurde ein Compile-Versuch gestartedt"

        If (KLASSENAMETEXT.Text = "") Then
            MsgBox("Start-Klasse/Mode wurde NICHT angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            COMPILERLINETEXT.Text = "Error bei Compile-Versuch"
            Exit Sub
        End If

        If (USERDLLTEXT.Text = "") Then
            MsgBox("User DLL/DLL's wurden NICHT angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            COMPILERLINETEXT.Text = "Error bei Compile-Versuch"
            Exit Sub
        End If

        If (USERTEXT.Text = "") Then
            MsgBox("Ihre User-Datei wurden NICHT angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            COMPILERLINETEXT.Text = "Error bei Compile-Versuch"
            Exit Sub
        End If

        If (UserEventText.Text = "") Then
            MsgBox("Ihre USER-EVENT wurden NICHT angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            COMPILERLINETEXT.Text = "Error bei Compile-Versuch"
            Exit Sub
        End If

        COMPILERLINETEXT.Text = "Es wurde Compiler-Vorgang gestartedt"

        'Code Compelierung
        'MYC' Compiler-Class

        'Compiler-System
        MYCOMPILETEXT.Text = ""
        Dim MyCode As String = ""
        Dim MyUserCode As String = ""
        ' Only the exact text "DefaultUser.txt", which CLEARBUTTON restores, is looked up in the
        ' Def folder. Any other text, such as a path chosen by double-clicking USERTEXT, is used
        ' as typed.
        If (USERTEXT.Text = "DefaultUser.txt") Then
            MyUserCode = APIPath & "Def\" & USERTEXT.Text
        Else
            MyUserCode = USERTEXT.Text
        End If
        ' FileLen raises an error for a missing file, which jumps to CompileFehler. User files
        ' larger than 131072 bytes are refused here.
        If (FileLen(MyUserCode) > 131072) Then
            MsgBox("Ihre Programm-Code ist ZU groß !!!", MsgBoxStyle.Information, "Programm-Meldung")
            COMPILERLINETEXT.Text = "Error bei Programm-Memory"
            Exit Sub
        End If
        ' Both the normal end and CompileFehler reset the cursor, so an error after this point
        ' does not leave the wait cursor showing.
        Me.Cursor = Cursors.WaitCursor
        ' The assembly text boxes themselves are passed here, before the source is put together.
        Assemblyedit.set_ASSInformation(AssemblyTitleText, AssemblyDescriptionText, AssemblyCompanyText, AssemblyProductText, AssemblyCopyrightText, AssemblyTrademarktext, UserEventText)
        MyCode = CompileFüger(APIPath & "Def\Default.ass", MyUserCode, APIPath & "Def\Default.ssa")
        ' Showing the joined source here also feeds the capacity figure that the timer reports.
        MYCOMPILETEXT.Text = MyCode

        ' The order is select, configure, then compile; the Boolean result of the compile chooses
        ' the status text.
        MYC.NetCompilerWählen(False)
        MYC.NetCompilerEinstellen(MYSAVEDIALOG.FileName, KLASSENAMETEXT.Text, USERDLLTEXT.Text, False, False)
        If MYC.NetCompilerCompilen(MyCode) Then
            COMPILERLINETEXT.Text = "Es wurde alles compeliert"
        Else
            COMPILERLINETEXT.Text = "Error bei Compile-Versuch"
        End If
        Me.Cursor = Cursors.Default
        Beep()
        Exit Sub
CompileFehler:
        ' A missing or unreadable file, or a failing compiler call, is shown and leaves the error
        ' status.
        MsgBox(Err.Description, MsgBoxStyle.Information, "Programm-Meldung")
        COMPILERLINETEXT.Text = "Error bei Compile-Versuch"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Joins the three files in a fixed order (start, user, end) with nothing inserted between
    ''' them, so any line break at a seam must already be in the files.
    ''' </summary>
    Private Function CompileFüger(ByVal StartAssembly As String, ByVal UserAssembly As String, ByVal EndeAssembly As String) As String
        Dim Gefügter_Code As String = ""
        Dim Restbuffer As String = ""

        MYC.StreamTextLesen(StartAssembly, Restbuffer)
        Gefügter_Code = Gefügter_Code & Restbuffer
        ' The buffer is reset to empty before each following read.
        Restbuffer = ""
        MYC.StreamTextLesen(UserAssembly, Restbuffer)
        Gefügter_Code = Gefügter_Code & Restbuffer
        Restbuffer = ""
        MYC.StreamTextLesen(EndeAssembly, Restbuffer)
        Gefügter_Code = Gefügter_Code & Restbuffer

        CompileFüger = Gefügter_Code
    End Function

    Private Sub EDITITBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EDITITBUTTON.Click
        '--> EDIT-Button Editor ausführen
        Dim MYGM As USERMAKERFORMvb
        MYGM = New USERMAKERFORMvb
        COMPILERLINETEXT.Text = "Listen-Programm-Editor gestarted"
        Beep()
        ' ShowDialog blocks until the editor closes, so the second status text only appears
        ' afterwards.
        MYGM.ShowDialog()      'Lädt Editor-Form 
        MYGM.Dispose()
        MYGM = Nothing
        COMPILERLINETEXT.Text = "Listen-Programm-Editor beendet"
    End Sub

    Private Sub USERTEXT_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USERTEXT.DoubleClick
        '-->Dateiüberwachung
        If (MYLOADDIALOG.ShowDialog() <> DialogResult.OK) Then Exit Sub
        If (MYLOADDIALOG.FileName = "") Then Exit Sub
        ' This stores the full chosen path, so a compile uses it directly instead of looking in
        ' the Def folder.
        USERTEXT.Text = MYLOADDIALOG.FileName
        Beep()
    End Sub


    Private Sub CLEARBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLEARBUTTON.Click
        '--> Löschen
        If (MsgBox("Soll ich jetzt wirklich alles gelöscht ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = MsgBoxResult.Cancel) Then
            Exit Sub
        End If
        MYCOMPILETEXT.Text = ""
        ' These values reset the fields to defaults that pass the compile's empty-field checks.
        ' AssemblyTitleText, AssemblyCompanyText, AssemblyCopyrightText, KLASSENAMETEXT and
        ' USERDLLTEXT keep their contents.
        AssemblyDescriptionText.Text = "-"
        AssemblyProductText.Text = "-"
        AssemblyTrademarktext.Text = "-"
        UserEventText.Text = "MyOnEventUser"
        USERTEXT.Text = "DefaultUser.txt"
        COMPILERLINETEXT.Text = "Es wurde alles gelöscht"
        Beep()
    End Sub

    Private Sub RUNBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RUNBUTTON.Click
        '--> Run-Button auführen
        On Error Resume Next
        If (MsgBox("Soll ich jetzt wirklich ein Programm testen ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung") = MsgBoxResult.Cancel) Then
            Exit Sub
        End If
        If (MYLOADDIALOG.ShowDialog() <> DialogResult.OK) Then Exit Sub

        If (MYLOADDIALOG.FileName = "") Then Exit Sub
        COMPILERLINETEXT.Text = "Es wurde ein Test-Versuch gestartedt"
        MYC.NetCompilerRun(MYLOADDIALOG.FileName)
        Beep()
    End Sub

    Private Sub REGBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REGBUTTON.Click
        Dim MYGM As REGFORM
        MYGM = New REGFORM
        Beep()
        ' The form is modal and is disposed once it closes.
        MYGM.ShowDialog()
        MYGM.Dispose()
        MYGM = Nothing
    End Sub
End Class
