Partial Public Class REGFORM

    Public Sub New()
        MyBase.New()

        'Arbeitsspeicher für Form instanziieren
        InitializeComponent()

    End Sub

    Private Sub LIZENZBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LIZENZBUTTON.Click
        '--> Lizenz eintragen; sie gilt ab dem nächsten Start, da Load sie nur einmal prüft
        If (MYUSERREG.MakeLizenz("CALNELIA Basic-Compiler.exe", APIPath & "CALNELIA Basic-Compiler.exe", NAMETEXT.Text, KEYTEXT.Text, Val(IDETEXT.Text), Val(NUMTEXT.Text)) = True) Then
            MsgBox("Lizenz wurde eingetragen, bitte das Programm neu starten !!!", 0 + 64, "Programm-Meldung")
            Me.Close()
        Else
            MsgBox("Lizenz ist NICHT Oky :-(", 0 + 64, "Programm-Meldung")
        End If
    End Sub

End Class
