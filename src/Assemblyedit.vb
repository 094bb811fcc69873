''' <summary>
''' Builds the text of a Visual Basic source file from form text boxes and writes it over
''' Def\Default.ass in the application's startup folder. The file holds imports, assembly attributes
''' and a WinMain module whose Sub Main calls a routine the user names. set_ASSInformation copies
''' the seven text box values into module fields, using a placeholder for empty ones, then calls
''' set_ASS. set_ASS fills the 100-slot line array, joins it with allinonestring and passes the
''' result to WriteASSFile. The fields and the array are shared module state, and the private
''' routines are reached only through set_ASSInformation.
''' </summary>
Module Assemblyedit
    ''' <summary>
    ''' These six attribute values are never empty after set_ASSInformation runs, because empty
    ''' input becomes "Not-Set".
    ''' </summary>
    Dim ASSTitle_ As String
    Dim ASSDescription_ As String
    Dim ASSCompany_ As String
    Dim ASSProductName_ As String
    Dim ASSCopyright_ As String
    Dim ASSTrendMark_ As String

    ''' <summary>
    ''' Holds 100 slots, 0 to 99. set_ASS fills 1 to 99, and slot 0 stays Nothing.
    ''' </summary>
    Dim CompletASS(99) As String
    ''' <summary>
    ''' The joined output text. allinonestring only appends to it, so set_ASS clears it first.
    ''' </summary>
    Dim ComplettASSinString As String
    Dim UserEvent As String

    ''' <summary>
    ''' Each text box is read once. Its text is copied as entered, with only the empty case
    ''' replaced, so the values keep any surrounding spaces.
    ''' </summary>
    Public Sub set_ASSInformation(ByVal ASSTitle As System.Windows.Forms.TextBox, ByVal ASSBeschreibung As System.Windows.Forms.TextBox, ByVal ASSCompanyName As System.Windows.Forms.TextBox, ByVal ASSProductName As System.Windows.Forms.TextBox, ByVal ASSCopyright As System.Windows.Forms.TextBox, ByVal ASSTrendmark As System.Windows.Forms.TextBox, ByVal JourUserEvent As System.Windows.Forms.TextBox)
        If ASSTitle.Text = "" Then ASSTitle_ = "Not-Set" Else ASSTitle_ = ASSTitle.Text
        If ASSBeschreibung.Text = "" Then ASSDescription_ = "Not-Set" Else ASSDescription_ = ASSBeschreibung.Text
        If ASSCompanyName.Text = "" Then ASSCompany_ = "Not-Set" Else ASSCompany_ = ASSCompanyName.Text
        If ASSProductName.Text = "" Then ASSProductName_ = "Not-Set" Else ASSProductName_ = ASSProductName.Text
        If ASSCopyright.Text = "" Then ASSCopyright_ = "Not-Set" Else ASSCopyright_ = ASSCopyright.Text
        If ASSTrendmark.Text = "" Then ASSTrendMark_ = "Not-Set" Else ASSTrendMark_ = ASSTrendmark.Text
        ' An empty event field does not stop generation. The error text is written into the
        ' generated Main as "<text> ()". For input StartGame that line reads "StartGame ()".
        If JourUserEvent.Text = "" Then UserEvent = "Error :-( ihr User-Event muß gesetzt werden !!!" Else UserEvent = JourUserEvent.Text
        set_ASS()
    End Sub
    Private Sub set_ASS()
        ' Without this reset a second run would append the new file after the old text, and the
        ' output would contain both.
        ComplettASSinString = ""
        CompletASS(1) = "'"
        CompletASS(2) = "' Benötigte Imports"
        CompletASS(3) = "Imports System"
        CompletASS(4) = "Imports System.Reflection"
        CompletASS(5) = "Imports System.Runtime.InteropServices"
        CompletASS(6) = "Imports System.IO"
        CompletASS(7) = "' * Benötigte Imports *"

        CompletASS(8) = "Imports System.Windows.Forms"
        CompletASS(9) = "Imports System.Math"
        CompletASS(10) = "Imports System.Drawing"
        CompletASS(11) = "'Imports System.Drawing.Drawing2D"
        CompletASS(12) = "'Imports System.Drawing.Imaging"
        CompletASS(13) = "Imports System.Text"
        CompletASS(14) = "' * Sonstige Imports *"

        CompletASS(15) = "Imports Microsoft.VisualBasic"
        CompletASS(16) = "'Imports Microsoft.VisualBasic.Compatibility"

        CompletASS(17) = "'"
        CompletASS(18) = "' * Gewünschte verdeckte Imports für Klassen und Liberrays einbinden *"

        CompletASS(19) = "Imports Microsoft.DirectX"
        CompletASS(20) = "Imports Microsoft.DirectX.DirectDraw"
        CompletASS(21) = "'"
        CompletASS(22) = "Imports Microsoft.DirectX.DirectSound"

        CompletASS(23) = "Imports UserDefault"
        CompletASS(24) = "Imports UserDefault.cUserDefault"

        CompletASS(25) = "'"
        CompletASS(26) = "'"

        CompletASS(27) = "' Allgemeine Informationen über eine Assembly werden über die folgende "
        CompletASS(28) = "' Attributgruppe gesteuert. Ändern Sie diese Attributwerte, um Informationen,"
        CompletASS(29) = "' die mit einer Assembly verknüpft sind, zu bearbeiten."
        CompletASS(30) = "'"
        CompletASS(31) = "' Die Werte der Assemblyattribute überprüfen"

        ' A double quote in a field value is doubled, so it stays inside the attribute string.
        CompletASS(32) = "<Assembly: AssemblyTitle(""" + Replace(ASSTitle_, """", """""") + """)> "
        ' For example, a description of Say "Hi" becomes AssemblyDescription("Say ""Hi""").
        CompletASS(33) = "<Assembly: AssemblyDescription(""" + Replace(ASSDescription_, """", """""") + """)>"
        CompletASS(34) = "<Assembly: AssemblyCompany(""" + Replace(ASSCompany_, """", """""") + """)> "
        CompletASS(35) = "<Assembly: AssemblyProduct(""" + Replace(ASSProductName_, """", """""") + """)>"
        CompletASS(36) = "<Assembly: AssemblyCopyright(""" + Replace(ASSCopyright_, """", """""") + """)>"
        CompletASS(37) = "<Assembly: AssemblyTrademark(""" + Replace(ASSTrendMark_, """", """""") + """)>"
        ' Every generated file gets the same values in this line and in the Guid and
        ' AssemblyVersion lines below, whatever the input.
        CompletASS(38) = "<Assembly: CLSCompliant(True)>"
        CompletASS(39) = "'"
        CompletASS(40) = "'Die folgende GUID ist für die ID der Typbibliothek, wenn dieses Projekt in COM angezeigt wird"

        CompletASS(41) = "<Assembly: Guid(""52F577BB-86EA-432B-92BE-D0A42DB75130"")>"

        CompletASS(42) = "'"
        CompletASS(43) = "' Versionsinformationen für eine Assembly bestehen aus den folgenden vier Werten:"
        CompletASS(44) = "'"
        CompletASS(45) = "'      Haupversion"
        CompletASS(46) = "'      Nebenversion"
        CompletASS(47) = "'      Buildnummer"
        CompletASS(48) = "'      Revisionsnummer"
        CompletASS(49) = "'"
        CompletASS(50) = "' Sie können alle Werte angeben oder auf die standardmäßigen Build- und Revisionsnummern"
        CompletASS(51) = "'"
        CompletASS(52) = "' zurückgreifen, indem Sie '*' wie unten angezeigt verwenden:"
        CompletASS(53) = "'"
        ' The generated Main is the last code in the output. Only comment lines follow its End
        ' Sub.
        CompletASS(54) = "<Assembly: AssemblyVersion(""1.0.0.*"")>"
        CompletASS(55) = "'"
        CompletASS(56) = "'"

        CompletASS(57) = "' **************************"
        ' The End statement makes the generated program terminate as soon as the user routine
        ' returns.
        CompletASS(58) = "' *** Haupt-Programm 1/3 ***"
        CompletASS(59) = "' **************************"
        CompletASS(60) = "'"
        CompletASS(61) = "' * Anfang MyMain *"
        CompletASS(62) = "Module WinMain"
        CompletASS(63) = "'"
        CompletASS(64) = "' ..."
        CompletASS(65) = "'"

        CompletASS(66) = "' * Gewünschte verdeckten Klassen und Liberrays deffenieren *"

        CompletASS(67) = "Public MYUSER As New UserDefault.cUserDefault"
        CompletASS(68) = "Public MyDeviceLoost As Boolean"

        CompletASS(69) = "' ..."
        CompletASS(70) = "'"
        CompletASS(71) = "' -----------------------------------------------------------------------------------------------------------"
        CompletASS(72) = "'"
        CompletASS(73) = "'"
        CompletASS(74) = "'"
        CompletASS(75) = "'"
        CompletASS(76) = "'"
        CompletASS(77) = "'"
        CompletASS(78) = "'"
        CompletASS(79) = "'"
        CompletASS(80) = "'"
        CompletASS(81) = "'"
        CompletASS(82) = "'"
        CompletASS(83) = "'"
        CompletASS(84) = "'"
        CompletASS(85) = "'"
        CompletASS(86) = "'"
        CompletASS(87) = "'"
        CompletASS(88) = "'"
        CompletASS(89) = "'"
        CompletASS(90) = "' - Sub Main Start - "
        CompletASS(91) = "Public Sub Main()"
        CompletASS(92) = "' - User Event -"
        CompletASS(93) = UserEvent + " ()"
        CompletASS(94) = "' - Ende -"
        CompletASS(95) = "End"
        CompletASS(96) = "' - Sub Main Ende -"
        CompletASS(97) = "End Sub"
        CompletASS(98) = "'"
        ' This slot matches the array's upper bound. Adding a line means enlarging CompletASS and
        ' the loop limit in allinonestring together.
        CompletASS(99) = "' ! ****** Assambly Information Mod © by http://autor.example ****** ! "
        ' Joining must finish before the write, because WriteASSFile only reads the finished
        ' string.
        allinonestring()
        WriteASSFile()
    End Sub
    Private Sub WriteASSFile()
        ' An error from opening or writing goes to the caller.
        ' The file must already exist. When it doesn't, only the message is shown and nothing is
        ' written.
        If Not System.IO.File.Exists(Application.StartupPath + "\Def\Default.ass") Then
            MsgBox("Assembly Teil (Default.ass) war nicht vorhanden die Datei wurde Erstellt" + vbNewLine + "Bitte widerholen sie den Vorgang!", MsgBoxStyle.Critical, "Fehler im Modul Assembly Edit © by N.N. [Fehler Typ: File not Exist (Default.ass)]")
            Exit Sub
        End If
        ' Output mode replaces the previous contents of the file rather than appending to them.
        FileOpen(1, Application.StartupPath + "\Def\Default.ass", OpenMode.Output, OpenAccess.Write)
        ' PrintLine adds one more line break after the text, so the file ends with an extra empty
        ' line.
        PrintLine(1, ComplettASSinString)
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Concatenates all 100 slots in index order, from 0 to 99, putting vbCrLf after each one.
    ''' </summary>
    Private Sub allinonestring()
        Dim counter As Integer = 0
        Do
            ' Slot 0 is Nothing and concatenates as empty text, so the output begins with a blank
            ' line.
            ComplettASSinString = ComplettASSinString + CompletASS(counter) + vbCrLf
            counter = counter + 1
        Loop Until counter = 100
    End Sub
End Module
