' Lets the user build an ordered list of text modules from the Txt folder next to the executable,
' save and reload that list as a plain text file with one file name per line, and join the listed
' modules into one source file. Clicking a file in OTHERFILELIST stores its name in ChosenModule,
' and the plus and insert buttons then put that name into MYLIST. ListPosition tracks a working
' index into MYLIST and is -1 when the list is treated as empty. The Load handler must run first,
' because it sets APIPath, from which every module path is built. Each designer-wired handler near
' the end only forwards to its unwired twin above, and a timer shows how much room is left in the
' source text box.
Imports System.Drawing.Color
Public Class USERMAKERFORMvb

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-click builds the full path of the clicked file under the Txt folder and hands it to
    ''' MYC.NetCompilerRun; the beep sounds only after that call returns.
    ''' </summary>
    Private Sub OTHERFILELIST_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim TheFile As String
        TheFile = APIPath + "Txt\" + OTHERFILELIST.FileName
        MYC.NetCompilerRun(TheFile)
        Beep()

    End Sub

    Private Sub OTHERFILELIST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A single click only records the name; nothing is added to MYLIST until the plus or
        ' insert button uses ChosenModule.
        ChosenModule = OTHERFILELIST.FileName
        Beep()
    End Sub

    Private Sub MYLIST_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The selected entry becomes the target of the insert and cut buttons; a cleared selection
        ' gives SelectedIndex -1, which those buttons treat as nothing to act on.
        ListPosition = MYLIST.SelectedIndex
        Beep()
    End Sub

    Private Sub PLUSBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Appends after the last entry and moves ListPosition up by one, so one add to an empty
        ' list at -1 leaves ListPosition at 0 and makes save and join possible.
        If ChosenModule = "" Then Return
        MYLIST.Items.Add(ChosenModule)
        ListPosition = ListPosition + 1
        Beep()
    End Sub

    Private Sub MINUSBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListPosition < 0 Then Return
        MYLIST.Items.RemoveAt(MYLIST.Items.Count - 1)
        ' Always removes the last entry, not the selected one, then points ListPosition at the new
        ' last index, or -1 once the list is empty.
        ListPosition = MYLIST.Items.Count - 1
        Beep()
    End Sub

    Private Sub ICUTBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListPosition < 0 Then Return
        ' Removes the entry at ListPosition and steps back one; after cutting index 0,
        ' ListPosition is -1 and further cuts are refused until an entry is selected or added.
        MYLIST.Items.RemoveAt(ListPosition)
        ListPosition = ListPosition - 1
        Beep()
    End Sub

    Private Sub IINSTERBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ChosenModule = "" Then Return
        ' Insert needs a working index of 0 or more, so an empty list can only grow through the
        ' plus button.
        If ListPosition < 0 Then Return
        MYLIST.Items.Insert(ListPosition, ChosenModule)
        ' Insert at index k shifts the old item to k+1, so after the increment ListPosition points
        ' at that same item again and repeated inserts stack up in front of it in click order.
        ListPosition = ListPosition + 1
        Beep()
    End Sub


    Private Sub CLEARBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyResult As MsgBoxResult
        MyResult = MsgBox("Soll die Liste wirklich gelöscht werden ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung")
        If MyResult = MsgBoxResult.Cancel Then Return
        ' Clearing also empties the joined source text and resets ListPosition to -1, so save and
        ' join refuse to run until the list is rebuilt.
        MYLIST.Items.Clear()
        MYQUELLCODETEXT.Text = ""
        ListPosition = -1
    End Sub

    Private Sub SAVEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo Fehler 'FileWrite
        Dim MyResult As MsgBoxResult
        MyResult = MsgBox("Soll die Liste wirklich gesichert werden ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung")
        If MyResult = MsgBoxResult.Cancel Then Return

        ' ListPosition, not the item count, decides whether there is anything to save.
        If ListPosition < 0 Then
            MsgBox("Bitte Ihre Liste vorher zusammen stellen !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Return
        End If
        If MYSAVEDIALOG.ShowDialog() <> DialogResult.OK Then Return
        If MYSAVEDIALOG.FileName = "" Then Return
        Cursor = Cursors.WaitCursor
        ListenSaver(MYSAVEDIALOG.FileName)
        Cursor = Cursors.Default
        Beep()
        Exit Sub
' Any error from the dialog or from ListenSaver lands here, which restores the default cursor
' before showing the error text.
Fehler:
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Information, "Programm-Meldung")
    End Sub

    Private Sub LOADBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo Fehler 'FileRead
        Dim MyResult As MsgBoxResult
        MyResult = MsgBox("Soll die Liste wirklich gelesen werden ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung")
        If MyResult = MsgBoxResult.Cancel Then Return

        If MYLOADDIALOG.ShowDialog() <> DialogResult.OK Then Return
        If MYLOADDIALOG.FileName = "" Then Return
        Cursor = Cursors.WaitCursor
        ' ListenReader discards the current list and rebuilds it, setting ListPosition from the
        ' number of lines read.
        ListenReader(MYLOADDIALOG.FileName)
        Cursor = Cursors.Default
        Beep()
        Exit Sub
Fehler:
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Information, "Programm-Meldung")
    End Sub

    Private Sub MAKEEXEBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A failing read or write stops the join, resets the cursor and shows the error.
        On Error GoTo Fehler
        Dim MyResult As MsgBoxResult
        MyResult = MsgBox("Soll ich jetzt wirklich, alles zu User-Quellcode, für's compelieren zusammenbauen ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Programm-Meldung")
        If MyResult = MsgBoxResult.Cancel Then Return
        If ListPosition < 0 Then
            MsgBox("Bitte Ihre Liste vorher zusammen stellen !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Return
        End If
        If MYLIST.Items.Count() < 0 Then
            MsgBox("Bitte Ihre Liste vorher zusammen stellen !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Return
        End If
        If MYSAVEDIALOG.ShowDialog() <> DialogResult.OK Then Return
        If MYSAVEDIALOG.FileName = "" Then Return
        Cursor = Cursors.WaitCursor
        Dim i As Integer, Datei As String, DateiRead As String, Zusammen As String = ""
        MYQUELLCODETEXT.Text = ""
        ' Joins all items in list order; each module's text is appended exactly as read, with
        ' nothing placed between modules.
        For i = 0 To MYLIST.Items.Count - 1
            DateiRead = ""
            ' List entries are bare file names, so each path is rebuilt from APIPath and only
            ' files inside the Txt folder can be joined.
            Datei = APIPath + "Txt\" + MYLIST.Items(i)
            MYC.StreamTextLesen(Datei, DateiRead)
            Zusammen = Zusammen + DateiRead
            ' The check runs after each module is appended, so the text box never receives more
            ' than MaxLength characters; on overflow nothing is written to the save file and the
            ' box keeps the last text that fit.
            If Len(Zusammen) > MYQUELLCODETEXT.MaxLength Then
                MsgBox("Memory Error, bitte Ihr Programm reduzieren !!!", MsgBoxStyle.Information, "Programm-Meldung")
                Cursor = Cursors.Default
                Return
            Else
                MYQUELLCODETEXT.Text = Zusammen
            End If
        Next
        ' The joined text is written to the chosen file only after every module has fit.
        MYC.StreamTextSchreiben(MYSAVEDIALOG.FileName, Zusammen)
        Cursor = Cursors.Default
        Beep()
        Exit Sub
Fehler:
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Information, "Programm-Meldung")
    End Sub

    '************************************************************************  
    'für's schnellere Ablegen ab sofort nullInitzialisierung 
    '************************************************************************  
    Private Sub ListenReader(ByVal DateiName As String)
        MYLIST.Items.Clear() 'Ist Listbox leer
        ' After reading n lines, ListPosition ends at n - 1; an empty file leaves it at -1.
        ListPosition = -1 'Zähler zurück setzen
        ' ListenReader and ListenSaver both use file number 1, so their calls must not overlap.
        FileOpen(1, DateiName, OpenMode.Input, OpenAccess.Read, -1) 'Datei ist da, also auf lesen schalten
        While Not EOF(1)    'bis ende
            Dim xString As String
            ' Each line becomes one list entry, which matches the one-name-per-line format that
            ' ListenSaver writes.
            xString = LineInput(1)  'Text von Datei holen
            MYLIST.Items.Add(xString)    'mein Text holen
            ListPosition = ListPosition + 1    'Zähler + 1
        End While
        FileClose(1)  'Datei schliessen ( leider ! )
    End Sub

    '************************************************************************  
    'für's schnellere Ablegen ab sofort nullInitzialisierung 
    '************************************************************************  
    Private Sub ListenSaver(ByVal DateiName As String)
        ' With no working index, the method returns before the file is opened, so an existing file
        ' is not truncated.
        If ListPosition < 0 Then Return
        ' Datei ist da, also auf Schreiben schalten !!!
        FileOpen(1, DateiName, OpenMode.Output, OpenAccess.Write, -1)
        Dim i As Integer
        For i = 0 To MYLIST.Items.Count - 1
            ' Writes every entry, whatever ListPosition holds, one per line.
            PrintLine(1, MYLIST.Items(i))
        Next i
        FileClose(1)  'Datei schliessen ( leider ! )
    End Sub

    Private Sub USERMAKERFORMvb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' StartupPath has no trailing separator, so one is added here; every module path is then
        ' APIPath, then Txt\, then the file name.
        APIPath = Windows.Forms.Application.StartupPath + "\"
        OTHERFILELIST.Path = APIPath + "Txt"
        ListPosition = -1
    End Sub

    ''' <summary>
    ''' Each handler from here on carries the Handles clause and only calls the matching handler
    ''' above, which holds the logic.
    ''' </summary>
    Private Sub MAKEEXEBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MAKEEXEBUTTON.Click
        Call MAKEEXEBUTTON_Click(sender, e)
    End Sub

    Private Sub CLEARBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLEARBUTTON.Click
        Call CLEARBUTTON_Click(sender, e)
    End Sub

    Private Sub SAVEBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVEBUTTON.Click
        Call SAVEBUTTON_Click(sender, e)
    End Sub

    Private Sub LOADBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOADBUTTON.Click
        Call LOADBUTTON_Click(sender, e)
    End Sub

    Private Sub PLUSBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PLUSBUTTON.Click
        Call PLUSBUTTON_Click(sender, e)
    End Sub

    Private Sub IINSTERBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IINSTERBUTTON.Click
        Call IINSTERBUTTON_Click(sender, e)
    End Sub

    Private Sub ICUTBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ICUTBUTTON.Click
        Call ICUTBUTTON_Click(sender, e)
    End Sub

    Private Sub MINUSBUTTON_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MINUSBUTTON.Click
        Call MINUSBUTTON_Click(sender, e)
    End Sub

    Private Sub MYLIST_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYLIST.SelectedIndexChanged
        Call MYLIST_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub OTHERFILELIST_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OTHERFILELIST.Click
        Call OTHERFILELIST_Click(sender, e)
    End Sub

    Private Sub OTHERFILELIST_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OTHERFILELIST.DoubleClick
        Call OTHERFILELIST_DoubleClick(sender, e)
    End Sub

    Private Sub MYOTHERTIMER_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYOTHERTIMER.Tick
        Dim LenQC As Integer = Len(MYQUELLCODETEXT.Text)
        Dim LenQC2 As Integer = MYQUELLCODETEXT.MaxLength - LenQC
        ' Shows the remaining capacity. For example, a MaxLength of 32767 with 1000 characters
        ' present gives 31767, which Str formats with a leading space for the sign.
        OTHERMEORYTEXT.Text = Str(LenQC2)
    End Sub
End Class
