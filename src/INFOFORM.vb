Partial Public Class INFOFORM

    Public Sub New()
        MyBase.New()

        'Arbeitsspeicher für Form instanziieren
        InitializeComponent()

        '--> Name und Version aus der Assembly des Programms
        Dim MYNAME As System.Reflection.AssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName()
        INFOLABEL.Text = MYNAME.Name & vbCrLf & "Version: " & MYNAME.Version.ToString()
    End Sub

End Class
