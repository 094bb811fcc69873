Partial Public Class REGFORM
    Inherits System.Windows.Forms.Form

#Region " Windows Form-Designer Generierter Code "

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.NAMETEXT = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.KEYTEXT = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.IDETEXT = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.NUMTEXT = New System.Windows.Forms.TextBox
        Me.LIZENZBUTTON = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'NAMETEXT
        '
        Me.NAMETEXT.Location = New System.Drawing.Point(88, 16)
        Me.NAMETEXT.MaxLength = 40
        Me.NAMETEXT.Name = "NAMETEXT"
        Me.NAMETEXT.Size = New System.Drawing.Size(184, 20)
        Me.NAMETEXT.TabIndex = 1
        Me.NAMETEXT.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Key:"
        '
        'KEYTEXT
        '
        Me.KEYTEXT.Location = New System.Drawing.Point(88, 48)
        Me.KEYTEXT.MaxLength = 40
        Me.KEYTEXT.Name = "KEYTEXT"
        Me.KEYTEXT.Size = New System.Drawing.Size(184, 20)
        Me.KEYTEXT.TabIndex = 3
        Me.KEYTEXT.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Ide:"
        '
        'IDETEXT
        '
        Me.IDETEXT.Location = New System.Drawing.Point(88, 80)
        Me.IDETEXT.MaxLength = 40
        Me.IDETEXT.Name = "IDETEXT"
        Me.IDETEXT.Size = New System.Drawing.Size(184, 20)
        Me.IDETEXT.TabIndex = 5
        Me.IDETEXT.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Nummer:"
        '
        'NUMTEXT
        '
        Me.NUMTEXT.Location = New System.Drawing.Point(88, 112)
        Me.NUMTEXT.MaxLength = 40
        Me.NUMTEXT.Name = "NUMTEXT"
        Me.NUMTEXT.Size = New System.Drawing.Size(184, 20)
        Me.NUMTEXT.TabIndex = 7
        Me.NUMTEXT.Text = ""
        '
        'LIZENZBUTTON
        '
        Me.LIZENZBUTTON.Location = New System.Drawing.Point(104, 144)
        Me.LIZENZBUTTON.Name = "LIZENZBUTTON"
        Me.LIZENZBUTTON.Size = New System.Drawing.Size(88, 24)
        Me.LIZENZBUTTON.TabIndex = 8
        Me.LIZENZBUTTON.Text = "Registrieren"
        '
        'REGFORM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 181)
        Me.Controls.Add(Me.LIZENZBUTTON)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NAMETEXT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.KEYTEXT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.IDETEXT)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NUMTEXT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "REGFORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registrierung"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NAMETEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents KEYTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents IDETEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUMTEXT As System.Windows.Forms.TextBox
    Friend WithEvents LIZENZBUTTON As System.Windows.Forms.Button

End Class
