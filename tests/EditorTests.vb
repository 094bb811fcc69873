''' <summary>
''' Drives the list editor USERMAKERFORMvb, and the main form's list and field buttons, while
''' Dialogs answers each modal box. Editor rebuilds Txt\ before creating the form, because the
''' form's Load, run by Show, lists that folder. The editor keeps its place in the global
''' ListPosition, so the tests check that global after the buttons. Put copies a user picking a
''' module in OTHERFILELIST and then clicking a button.
''' </summary>
Public Class EditorTests
    ''' <summary>The list editor as Edit opens it (its Load runs), over the given module files in Txt\.</summary>
    Private Shared Function Editor(ParamArray Modules() As String) As USERMAKERFORMvb
        ' Deleting Txt\ first keeps modules from an earlier test out of OTHERFILELIST.
        If Directory.Exists(Dialogs.Folder("Txt")) Then Directory.Delete(Dialogs.Folder("Txt"), True)
        Directory.CreateDirectory(Dialogs.Folder("Txt"))
        For Each Name As String In Modules
            ' Each module holds one comment line with its own name, so joined output shows the
            ' order: b.txt contributes "' Modul b.txt" and a CRLF.
            File.WriteAllText(Dialogs.Folder("Txt/" & Name), "' Modul " & Name & vbCrLf)
        Next
        MYC = New cNetCompiler
        Dim Form As New USERMAKERFORMvb
        ' Show runs Load without blocking, so the test keeps hold of the form; ShowDialog would
        ' not return.
        Form.Show()
        Return Form
    End Function

    ''' <summary>Clicks the module, then the button.</summary>
    Private Shared Sub Put(ByVal Form As USERMAKERFORMvb, ByVal Name As String, ByVal Button As Button)
        Form.OTHERFILELIST.SelectedItem = Name
        ' The list's click handler must see the selection before the button acts on it.
        Dialogs.Fire(Form.OTHERFILELIST)
        Dialogs.Fire(Button)
    End Sub

    Private Shared Function Items(ByVal Form As USERMAKERFORMvb) As String()
        Return Form.MYLIST.Items.Cast(Of String)().ToArray()
    End Function

    <Fact> Public Sub EditOpensTheEditorOverTheModules()
        ' Editor is called only to lay out Txt\ with b.txt, a.txt and c.rtf. EDITITBUTTON then
        ' opens its own modal editor, which the Action reads and closes.
        Editor("b.txt", "a.txt", "c.rtf").Dispose()
        Dim Listed As String() = Nothing
        Dim Main As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Using New Dialogs(New Action(Of Form)(Sub(Form)
                                                  Listed = CType(Form, USERMAKERFORMvb).OTHERFILELIST.Items.Cast(Of String)().ToArray()
                                                  Form.Close()
                                              End Sub))
            Dialogs.Fire(Main.EDITITBUTTON)
        End Using
        ' Only the .txt modules are listed, and in sorted order.
        Assert.Equal(New String() {"a.txt", "b.txt"}, Listed)
        Assert.Equal("Listen-Programm-Editor beendet", Main.COMPILERLINETEXT.Text)
    End Sub

    <Fact> Public Sub DoubleClickOpensTheModuleFile()
        Using Form As USERMAKERFORMvb = Editor("Modul.txt")
            ' The module is overwritten with a shell script, so opening it by double click leaves
            ' its .ran marker. The empty Dialogs answers any box with Cancel.
            Dialogs.Script("Txt/Modul.txt")
            Form.OTHERFILELIST.SelectedItem = "Modul.txt"
            Using New Dialogs()
                Dialogs.Fire(Form.OTHERFILELIST, "OnDoubleClick")
            End Using
        End Using
        Assert.True(Dialogs.Started("Txt/Modul.txt"))
    End Sub

    <Fact> Public Sub BookListShowsTheBooksAndDoubleClickOpensOne()
        Directory.Delete(Dialogs.Folder("RTF"), True)
        Directory.CreateDirectory(Dialogs.Folder("RTF"))
        File.WriteAllText(Dialogs.Folder("RTF/Anfang.rtf"), "")
        File.WriteAllText(Dialogs.Folder("RTF/Notiz.txt"), "")
        Dialogs.Script("RTF/Buch.rtf")
        Dim Main As MYBASICCOMPILERFORM = Dialogs.MainForm()
        ' RTF\ holds two .rtf files and one .txt file, but only the .rtf names are listed, sorted.
        Assert.Equal(New String() {"Anfang.rtf", "Buch.rtf"}, Main.MYFILELIST.Items.Cast(Of String)().ToArray())
        Main.MYFILELIST.SelectedItem = "Buch.rtf"
        Using New Dialogs()
            Dialogs.Fire(Main.MYFILELIST, "OnDoubleClick")
        End Using
        Assert.True(Dialogs.Started("RTF/Buch.rtf"))
        Assert.Equal("Es wurde ein Buch geladen", Main.COMPILERLINETEXT.Text)
    End Sub

    <Fact> Public Sub PlusInsertMinusAndCutFollowThePosition()
        Using Form As USERMAKERFORMvb = Editor("a.txt", "b.txt", "c.txt")
            ' Two pluses give a, b. Inserting c puts it ahead of b, giving a, c, b, and
            ' ListPosition ends at 2, the last index.
            Put(Form, "a.txt", Form.PLUSBUTTON)
            Put(Form, "b.txt", Form.PLUSBUTTON)
            Put(Form, "c.txt", Form.IINSTERBUTTON)
            Assert.Equal(New String() {"a.txt", "c.txt", "b.txt"}, Items(Form))
            Assert.Equal(2, ListPosition)
            ' Cutting the selected index 0 removes a and leaves the position negative.
            Form.MYLIST.SelectedIndex = 0
            Dialogs.Fire(Form.ICUTBUTTON)
            Assert.Equal(New String() {"c.txt", "b.txt"}, Items(Form))
            Assert.True(ListPosition < 0)
            ' With no position set, minus and cut change nothing, so both items stay.
            Dialogs.Fire(Form.MINUSBUTTON)
            Dialogs.Fire(Form.ICUTBUTTON)
            Assert.Equal(2, Form.MYLIST.Items.Count)
            Form.MYLIST.SelectedIndex = 0
            ' Selecting index 0 and pressing minus leaves only c.txt, with ListPosition at 0.
            Dialogs.Fire(Form.MINUSBUTTON)
            Assert.Equal(New String() {"c.txt"}, Items(Form))
            Assert.Equal(0, ListPosition)
        End Using
    End Sub

    <Fact> Public Sub SaveThenLoadKeepsTheListInOrder()
        Dim List As String = Dialogs.Folder("Liste.prj")
        File.Delete(List)
        Using Form As USERMAKERFORMvb = Editor("a.txt", "b.txt")
            Put(Form, "b.txt", Form.PLUSBUTTON)
            Put(Form, "a.txt", Form.PLUSBUTTON)
            ' The first save writes b then a, one name per line. The second save adds a further
            ' a.txt but has its file dialog cancelled, so the file must keep the first list.
            Using New Dialogs(DialogResult.OK, List)
                Dialogs.Fire(Form.SAVEBUTTON)
            End Using
            Put(Form, "a.txt", Form.PLUSBUTTON)
            Using New Dialogs(DialogResult.OK, DialogResult.Cancel)
                Dialogs.Fire(Form.SAVEBUTTON)
            End Using
        End Using
        Assert.Equal(New String() {"b.txt", "a.txt"}, File.ReadAllLines(List))
        Using Form As USERMAKERFORMvb = Editor("a.txt", "b.txt")
            Using New Dialogs(DialogResult.OK, List)
                Dialogs.Fire(Form.LOADBUTTON)
            End Using
            Assert.Equal(New String() {"b.txt", "a.txt"}, Items(Form))
            ' Loading restores the saved order, and ListPosition ends at 1, the last index.
            Assert.Equal(1, ListPosition)
        End Using
    End Sub

    <Fact> Public Sub MakeJoinsTheModulesInListOrderAndStopsPastTheLimit()
        Dim Made As String = Dialogs.Folder("User.txt")
        File.Delete(Made)
        Using Form As USERMAKERFORMvb = Editor("a.txt", "b.txt", "Gross.txt")
            ' Gross.txt holds 131072 characters, so adding it to the list pushes the joined code
            ' past the limit.
            File.WriteAllText(Dialogs.Folder("Txt/Gross.txt"), New String("'"c, 131072))
            Put(Form, "b.txt", Form.PLUSBUTTON)
            Put(Form, "a.txt", Form.PLUSBUTTON)
            Form.MYLIST.SelectedIndex = 0
            Using New Dialogs(DialogResult.OK, Made)
                Dialogs.Fire(Form.MAKEEXEBUTTON)
            End Using
            Dim Joined As String = "' Modul b.txt" & vbCrLf & "' Modul a.txt" & vbCrLf
            Assert.Equal(Joined, Form.MYQUELLCODETEXT.Text)
            ' The written file has one newline more than the joined text shown in MYQUELLCODETEXT.
            Assert.Equal(Joined & Environment.NewLine, File.ReadAllText(Made))
            File.Delete(Made)
            Using New Dialogs(DialogResult.OK, DialogResult.Cancel)
                Dialogs.Fire(Form.MAKEEXEBUTTON)
            End Using
            Assert.False(File.Exists(Made))
            ' A path into the missing folder Fehlt makes the second box name that folder.
            Using Answers As New Dialogs(DialogResult.OK, Dialogs.Folder("Fehlt/User.txt"), DialogResult.OK)
                Dialogs.Fire(Form.MAKEEXEBUTTON)
                Assert.Contains("Fehlt", Answers.Messages(1))
            End Using
            Put(Form, "Gross.txt", Form.PLUSBUTTON)
            Using Answers As New Dialogs(DialogResult.OK, Made, DialogResult.OK)
                Dialogs.Fire(Form.MAKEEXEBUTTON)
                Assert.Equal("Memory Error, bitte Ihr Programm reduzieren !!!", Answers.Messages(1))
            End Using
            ' After the memory refusal, MYQUELLCODETEXT keeps the earlier join and no file is
            ' written.
            Assert.Equal(Joined, Form.MYQUELLCODETEXT.Text)
            Assert.False(File.Exists(Made))
        End Using
    End Sub

    <Theory>
    <InlineData("SAVEBUTTON")>
    <InlineData("MAKEEXEBUTTON")>
    Public Sub SaveAndMakeRefuseAnEmptyList(ByVal Button As String)
        ' No module files means an empty list, and each button's second box must be the refusal.
        Using Form As USERMAKERFORMvb = Editor(), Answers As New Dialogs(DialogResult.OK, DialogResult.OK)
            Dialogs.Fire(Form.Controls.Find(Button, True)(0))
            Assert.Equal("Bitte Ihre Liste vorher zusammen stellen !!!", Answers.Messages(1))
        End Using
    End Sub

    <Fact> Public Sub ClearEmptiesTheListOnlyAfterOk()
        Using Form As USERMAKERFORMvb = Editor("a.txt")
            Put(Form, "a.txt", Form.PLUSBUTTON)
            ' Cancel in the confirmation keeps the list; only OK empties it and resets
            ' ListPosition to -1.
            Using New Dialogs(DialogResult.Cancel)
                Dialogs.Fire(Form.CLEARBUTTON)
            End Using
            Assert.Equal(1, Form.MYLIST.Items.Count)
            Using New Dialogs(DialogResult.OK)
                Dialogs.Fire(Form.CLEARBUTTON)
            End Using
            Assert.Equal(0, Form.MYLIST.Items.Count)
            Assert.Equal(-1, ListPosition)
        End Using
    End Sub

    <Fact> Public Sub MainClearResetsTheFieldsOnlyAfterOk()
        Dim Main As MYBASICCOMPILERFORM = Dialogs.MainForm()
        Main.USERTEXT.Text = "Anders.txt"
        Main.UserEventText.Text = "Anders"
        ' Cancel leaves the fields as they are. OK restores DefaultUser.txt and MyOnEventUser and
        ' reports this in COMPILERLINETEXT.
        Using New Dialogs(DialogResult.Cancel)
            Dialogs.Fire(Main.CLEARBUTTON)
        End Using
        Assert.Equal("Anders.txt", Main.USERTEXT.Text)
        Using New Dialogs(DialogResult.OK)
            Dialogs.Fire(Main.CLEARBUTTON)
        End Using
        Assert.Equal("DefaultUser.txt", Main.USERTEXT.Text)
        Assert.Equal("MyOnEventUser", Main.UserEventText.Text)
        Assert.Equal("Es wurde alles gelöscht", Main.COMPILERLINETEXT.Text)
    End Sub

    <Fact> Public Sub UserTextDoubleClickTakesTheChosenFile()
        File.WriteAllText(Dialogs.Folder("Mein.txt"), "")
        Dim Main As MYBASICCOMPILERFORM = Dialogs.MainForm()
        ' A string answer is typed into the open-file dialog's name box, and then its open button
        ' is clicked.
        Using New Dialogs(Dialogs.Folder("Mein.txt"))
            Dialogs.Fire(Main.USERTEXT, "OnDoubleClick")
        End Using
        Assert.Equal(Dialogs.Folder("Mein.txt"), Main.USERTEXT.Text)
    End Sub
End Class
