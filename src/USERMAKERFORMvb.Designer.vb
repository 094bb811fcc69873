<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class USERMAKERFORMvb
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(USERMAKERFORMvb))
        Me.IINSTERBUTTON = New System.Windows.Forms.Button
        Me.ICUTBUTTON = New System.Windows.Forms.Button
        Me.MINUSBUTTON = New System.Windows.Forms.Button
        Me.PLUSBUTTON = New System.Windows.Forms.Button
        Me.SAVEBUTTON = New System.Windows.Forms.Button
        Me.LOADBUTTON = New System.Windows.Forms.Button
        Me.CLEARBUTTON = New System.Windows.Forms.Button
        Me.MAKEEXEBUTTON = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.OTHERFILELIST = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.MYLIST = New System.Windows.Forms.ListBox
        Me.MYQUELLCODETEXT = New System.Windows.Forms.TextBox
        Me.TheOther = New System.Windows.Forms.GroupBox
        Me.OTHERMEORYTEXT = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MYOTHERTIP = New System.Windows.Forms.ToolTip(Me.components)
        Me.MYLOADDIALOG = New System.Windows.Forms.OpenFileDialog
        Me.MYSAVEDIALOG = New System.Windows.Forms.SaveFileDialog
        Me.MYOTHERTIMER = New System.Windows.Forms.Timer(Me.components)
        Me.TheOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'IINSTERBUTTON
        '
        Me.IINSTERBUTTON.Location = New System.Drawing.Point(208, 400)
        Me.IINSTERBUTTON.Name = "IINSTERBUTTON"
        Me.IINSTERBUTTON.Size = New System.Drawing.Size(24, 24)
        Me.IINSTERBUTTON.TabIndex = 8
        Me.IINSTERBUTTON.Text = "i"
        Me.MYOTHERTIP.SetToolTip(Me.IINSTERBUTTON, "Insertiert was in der Liste ...")
        '
        'ICUTBUTTON
        '
        Me.ICUTBUTTON.Location = New System.Drawing.Point(240, 400)
        Me.ICUTBUTTON.Name = "ICUTBUTTON"
        Me.ICUTBUTTON.Size = New System.Drawing.Size(24, 24)
        Me.ICUTBUTTON.TabIndex = 9
        Me.ICUTBUTTON.Text = "c"
        Me.MYOTHERTIP.SetToolTip(Me.ICUTBUTTON, "Cuted was in der Liste ...")
        '
        'MINUSBUTTON
        '
        Me.MINUSBUTTON.Location = New System.Drawing.Point(272, 400)
        Me.MINUSBUTTON.Name = "MINUSBUTTON"
        Me.MINUSBUTTON.Size = New System.Drawing.Size(24, 24)
        Me.MINUSBUTTON.TabIndex = 10
        Me.MINUSBUTTON.Text = "-"
        Me.MYOTHERTIP.SetToolTip(Me.MINUSBUTTON, "Subtrahiert was von der Liste ...")
        '
        'PLUSBUTTON
        '
        Me.PLUSBUTTON.Location = New System.Drawing.Point(176, 400)
        Me.PLUSBUTTON.Name = "PLUSBUTTON"
        Me.PLUSBUTTON.Size = New System.Drawing.Size(24, 24)
        Me.PLUSBUTTON.TabIndex = 7
        Me.PLUSBUTTON.Text = "+"
        Me.MYOTHERTIP.SetToolTip(Me.PLUSBUTTON, "Addiert was zur Liste ...")
        '
        'SAVEBUTTON
        '
        Me.SAVEBUTTON.Location = New System.Drawing.Point(232, 360)
        Me.SAVEBUTTON.Name = "SAVEBUTTON"
        Me.SAVEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.SAVEBUTTON.TabIndex = 6
        Me.SAVEBUTTON.Text = "Save"
        Me.MYOTHERTIP.SetToolTip(Me.SAVEBUTTON, "Sichert die Liste ( *.PRJ )")
        '
        'LOADBUTTON
        '
        Me.LOADBUTTON.Location = New System.Drawing.Point(160, 360)
        Me.LOADBUTTON.Name = "LOADBUTTON"
        Me.LOADBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.LOADBUTTON.TabIndex = 5
        Me.LOADBUTTON.Text = "Load"
        Me.MYOTHERTIP.SetToolTip(Me.LOADBUTTON, "Ladet die Liste ... ( *.PRJ )")
        '
        'CLEARBUTTON
        '
        Me.CLEARBUTTON.Location = New System.Drawing.Point(88, 360)
        Me.CLEARBUTTON.Name = "CLEARBUTTON"
        Me.CLEARBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.CLEARBUTTON.TabIndex = 4
        Me.CLEARBUTTON.Text = "Clear"
        Me.MYOTHERTIP.SetToolTip(Me.CLEARBUTTON, "Löscht die Liste ...")
        '
        'MAKEEXEBUTTON
        '
        Me.MAKEEXEBUTTON.Location = New System.Drawing.Point(24, 368)
        Me.MAKEEXEBUTTON.Name = "MAKEEXEBUTTON"
        Me.MAKEEXEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.MAKEEXEBUTTON.TabIndex = 3
        Me.MAKEEXEBUTTON.Text = "Make"
        Me.MYOTHERTIP.SetToolTip(Me.MAKEEXEBUTTON, "Erstellt aus der Liste eine große User-Text, die zum compelieren benötigt wird ... ( *.TXT )")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 352)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Control:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Quell-Liste:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Quell-Files:"
        '
        'OTHERFILELIST
        '
        Me.OTHERFILELIST.BackColor = System.Drawing.Color.MediumBlue
        Me.OTHERFILELIST.ForeColor = System.Drawing.Color.SkyBlue
        Me.OTHERFILELIST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OTHERFILELIST.Location = New System.Drawing.Point(24, 208)
        Me.OTHERFILELIST.Name = "OTHERFILELIST"
        Me.OTHERFILELIST.Pattern = "*.txt"
        Me.OTHERFILELIST.ScrollAlwaysVisible = True
        Me.OTHERFILELIST.Size = New System.Drawing.Size(280, 56)
        Me.OTHERFILELIST.TabIndex = 1
        Me.MYOTHERTIP.SetToolTip(Me.OTHERFILELIST, "Wählt ein Quell-Code Modul aus ... ( Kann auch edetieren, aber Editor-Form muß dann neu  geöffnet werden )")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Quell-Code:"
        '
        'MYLIST
        '
        Me.MYLIST.BackColor = System.Drawing.Color.MediumBlue
        Me.MYLIST.ForeColor = System.Drawing.Color.SkyBlue
        Me.MYLIST.Location = New System.Drawing.Point(16, 280)
        Me.MYLIST.Name = "MYLIST"
        Me.MYLIST.Size = New System.Drawing.Size(280, 56)
        Me.MYLIST.TabIndex = 2
        Me.MYOTHERTIP.SetToolTip(Me.MYLIST, "Ergibt die Liste der ausgewählten Quell-Code Modulen ...")
        '
        'MYQUELLCODETEXT
        '
        Me.MYQUELLCODETEXT.BackColor = System.Drawing.Color.DarkGreen
        Me.MYQUELLCODETEXT.ForeColor = System.Drawing.Color.Lime
        Me.MYQUELLCODETEXT.Location = New System.Drawing.Point(24, 40)
        Me.MYQUELLCODETEXT.MaxLength = 131072
        Me.MYQUELLCODETEXT.Multiline = True
        Me.MYQUELLCODETEXT.Name = "MYQUELLCODETEXT"
        Me.MYQUELLCODETEXT.ReadOnly = True
        Me.MYQUELLCODETEXT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.MYQUELLCODETEXT.Size = New System.Drawing.Size(280, 144)
        Me.MYQUELLCODETEXT.TabIndex = 0
        Me.MYQUELLCODETEXT.Text = ""
        Me.MYOTHERTIP.SetToolTip(Me.MYQUELLCODETEXT, "Zeigt den aus der Liste zusammengebauten Quell-Code ...")
        Me.MYQUELLCODETEXT.WordWrap = False
        '
        'TheOther
        '
        Me.TheOther.Controls.Add(Me.OTHERMEORYTEXT)
        Me.TheOther.Controls.Add(Me.Label1)
        Me.TheOther.Controls.Add(Me.MINUSBUTTON)
        Me.TheOther.Controls.Add(Me.SAVEBUTTON)
        Me.TheOther.Controls.Add(Me.LOADBUTTON)
        Me.TheOther.Controls.Add(Me.CLEARBUTTON)
        Me.TheOther.Controls.Add(Me.MYLIST)
        Me.TheOther.Controls.Add(Me.ICUTBUTTON)
        Me.TheOther.Controls.Add(Me.IINSTERBUTTON)
        Me.TheOther.Controls.Add(Me.PLUSBUTTON)
        Me.TheOther.Location = New System.Drawing.Point(8, 8)
        Me.TheOther.Name = "TheOther"
        Me.TheOther.Size = New System.Drawing.Size(312, 432)
        Me.TheOther.TabIndex = 52
        Me.TheOther.TabStop = False
        '
        'OTHERMEORYTEXT
        '
        Me.OTHERMEORYTEXT.Location = New System.Drawing.Point(104, 400)
        Me.OTHERMEORYTEXT.MaxLength = 8
        Me.OTHERMEORYTEXT.Name = "OTHERMEORYTEXT"
        Me.OTHERMEORYTEXT.ReadOnly = True
        Me.OTHERMEORYTEXT.Size = New System.Drawing.Size(56, 20)
        Me.OTHERMEORYTEXT.TabIndex = 11
        Me.OTHERMEORYTEXT.Text = "0"
        Me.MYOTHERTIP.SetToolTip(Me.OTHERMEORYTEXT, "Zeigt freier Speicher, nach dem Zusammenbau an ...")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 400)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Free Memory:"
        '
        'MYLOADDIALOG
        '
        Me.MYLOADDIALOG.Filter = "Projeckt Dateien (*.prj)|*.prj|Execute Dateien (*.exe)|*.exe|Text Dateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
        Me.MYLOADDIALOG.Title = "Wählen Sie bitte Ihre Datei aus ..."
        '
        'MYSAVEDIALOG
        '
        Me.MYSAVEDIALOG.Filter = "Projeckt Dateien (*.prj)|*.prj|Execute Dateien (*.exe)|*.exe|Text Dateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
        Me.MYSAVEDIALOG.Title = "Legen Sie buitte Ihren Datei-Name fest ..."
        '
        'MYOTHERTIMER
        '
        Me.MYOTHERTIMER.Enabled = True
        '
        'USERMAKERFORMvb
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(328, 445)
        Me.Controls.Add(Me.MAKEEXEBUTTON)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.OTHERFILELIST)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MYQUELLCODETEXT)
        Me.Controls.Add(Me.TheOther)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "USERMAKERFORMvb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listen-Editor"
        Me.TheOther.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents IINSTERBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICUTBUTTON As System.Windows.Forms.Button
    Friend WithEvents MINUSBUTTON As System.Windows.Forms.Button
    Friend WithEvents PLUSBUTTON As System.Windows.Forms.Button
    Friend WithEvents SAVEBUTTON As System.Windows.Forms.Button
    Friend WithEvents LOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents CLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents MAKEEXEBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OTHERFILELIST As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MYLIST As System.Windows.Forms.ListBox
    Friend WithEvents MYQUELLCODETEXT As System.Windows.Forms.TextBox
    Friend WithEvents MYOTHERTIP As System.Windows.Forms.ToolTip
    Friend WithEvents MYLOADDIALOG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MYSAVEDIALOG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TheOther As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OTHERMEORYTEXT As System.Windows.Forms.TextBox
    Friend WithEvents MYOTHERTIMER As System.Windows.Forms.Timer
End Class
