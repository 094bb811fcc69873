Partial Public Class MYBASICCOMPILERFORM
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MYBASICCOMPILERFORM))
        Me.MYFILELIST = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.MYTIP = New System.Windows.Forms.ToolTip(Me.components)
        Me.MEMORYBOXTEXT = New System.Windows.Forms.TextBox
        Me.CLEARBUTTON = New System.Windows.Forms.Button
        Me.RUNBUTTON = New System.Windows.Forms.Button
        Me.UserEventText = New System.Windows.Forms.TextBox
        Me.AssemblyTrademarktext = New System.Windows.Forms.TextBox
        Me.AssemblyCopyrightText = New System.Windows.Forms.TextBox
        Me.AssemblyProductText = New System.Windows.Forms.TextBox
        Me.AssemblyCompanyText = New System.Windows.Forms.TextBox
        Me.AssemblyDescriptionText = New System.Windows.Forms.TextBox
        Me.AssemblyTitleText = New System.Windows.Forms.TextBox
        Me.USERTEXT = New System.Windows.Forms.TextBox
        Me.EDITITBUTTON = New System.Windows.Forms.Button
        Me.INFOBUTTON = New System.Windows.Forms.Button
        Me.COMPILEBUTTON = New System.Windows.Forms.Button
        Me.COMPILERLINETEXT = New System.Windows.Forms.TextBox
        Me.USERDLLTEXT = New System.Windows.Forms.TextBox
        Me.KLASSENAMETEXT = New System.Windows.Forms.TextBox
        Me.MYCOMPILETEXT = New System.Windows.Forms.TextBox
        Me.MYLOADDIALOG = New System.Windows.Forms.OpenFileDialog
        Me.MYSAVEDIALOG = New System.Windows.Forms.SaveFileDialog
        Me.MYTIMER = New System.Windows.Forms.Timer(Me.components)
        Me.TheFrame = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.REGBUTTON = New System.Windows.Forms.Button
        Me.TheFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'MYFILELIST
        '
        Me.MYFILELIST.BackColor = System.Drawing.Color.MediumBlue
        Me.MYFILELIST.ForeColor = System.Drawing.Color.SkyBlue
        Me.MYFILELIST.Location = New System.Drawing.Point(320, 296)
        Me.MYFILELIST.Name = "MYFILELIST"
        Me.MYFILELIST.Pattern = "*.rtf"
        Me.MYFILELIST.ScrollAlwaysVisible = True
        Me.MYFILELIST.Size = New System.Drawing.Size(288, 56)
        Me.MYFILELIST.TabIndex = 11
        Me.MYTIP.SetToolTip(Me.MYFILELIST, "Hier können Sie ein Buch aufrufen/erstellen ... ( *.RTF )")
        '
        'MEMORYBOXTEXT
        '
        Me.MEMORYBOXTEXT.Location = New System.Drawing.Point(560, 400)
        Me.MEMORYBOXTEXT.MaxLength = 8
        Me.MEMORYBOXTEXT.Name = "MEMORYBOXTEXT"
        Me.MEMORYBOXTEXT.ReadOnly = True
        Me.MEMORYBOXTEXT.Size = New System.Drawing.Size(56, 20)
        Me.MEMORYBOXTEXT.TabIndex = 18
        Me.MEMORYBOXTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.MEMORYBOXTEXT, "Zeigt Freier Speicher, des Compiler-Quellcodes an ...")
        '
        'CLEARBUTTON
        '
        Me.CLEARBUTTON.Location = New System.Drawing.Point(112, 400)
        Me.CLEARBUTTON.Name = "CLEARBUTTON"
        Me.CLEARBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.CLEARBUTTON.TabIndex = 13
        Me.CLEARBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.CLEARBUTTON, "Löscht Alles ...")
        '
        'RUNBUTTON
        '
        Me.RUNBUTTON.Location = New System.Drawing.Point(256, 400)
        Me.RUNBUTTON.Name = "RUNBUTTON"
        Me.RUNBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.RUNBUTTON.TabIndex = 16
        Me.RUNBUTTON.Text = "Run"
        Me.MYTIP.SetToolTip(Me.RUNBUTTON, "Testet Ihr Programm ... ( *.EXE )")
        '
        'UserEventText
        '
        Me.UserEventText.Location = New System.Drawing.Point(136, 336)
        Me.UserEventText.MaxLength = 20
        Me.UserEventText.Name = "UserEventText"
        Me.UserEventText.ReadOnly = True
        Me.UserEventText.Size = New System.Drawing.Size(160, 20)
        Me.UserEventText.TabIndex = 3
        Me.UserEventText.Text = "MyOnEventUser"
        Me.MYTIP.SetToolTip(Me.UserEventText, "Hier wird Ihre Start ""UserEvent"" angegeben ... ( Wichtig !!! Siehe Vorlage !!! )")
        '
        'AssemblyTrademarktext
        '
        Me.AssemblyTrademarktext.Location = New System.Drawing.Point(320, 248)
        Me.AssemblyTrademarktext.MaxLength = 40
        Me.AssemblyTrademarktext.Name = "AssemblyTrademarktext"
        Me.AssemblyTrademarktext.Size = New System.Drawing.Size(288, 20)
        Me.AssemblyTrademarktext.TabIndex = 10
        Me.AssemblyTrademarktext.Text = "-"
        Me.MYTIP.SetToolTip(Me.AssemblyTrademarktext, "Hier können Sie Ihr Produkt + Version der EXE eingeben ...")
        '
        'AssemblyCopyrightText
        '
        Me.AssemblyCopyrightText.Location = New System.Drawing.Point(320, 208)
        Me.AssemblyCopyrightText.MaxLength = 20
        Me.AssemblyCopyrightText.Name = "AssemblyCopyrightText"
        Me.AssemblyCopyrightText.ReadOnly = True
        Me.AssemblyCopyrightText.Size = New System.Drawing.Size(288, 20)
        Me.AssemblyCopyrightText.TabIndex = 9
        Me.AssemblyCopyrightText.Text = "Freeware"
        Me.MYTIP.SetToolTip(Me.AssemblyCopyrightText, "Hier wird das (C) ausgegeben ...")
        '
        'AssemblyProductText
        '
        Me.AssemblyProductText.Location = New System.Drawing.Point(320, 168)
        Me.AssemblyProductText.MaxLength = 40
        Me.AssemblyProductText.Name = "AssemblyProductText"
        Me.AssemblyProductText.Size = New System.Drawing.Size(288, 20)
        Me.AssemblyProductText.TabIndex = 8
        Me.AssemblyProductText.Text = "-"
        Me.MYTIP.SetToolTip(Me.AssemblyProductText, "Hier wird Ihr Titel von der EXE angegeben ...")
        '
        'AssemblyCompanyText
        '
        Me.AssemblyCompanyText.Location = New System.Drawing.Point(320, 128)
        Me.AssemblyCompanyText.MaxLength = 20
        Me.AssemblyCompanyText.Name = "AssemblyCompanyText"
        Me.AssemblyCompanyText.ReadOnly = True
        Me.AssemblyCompanyText.Size = New System.Drawing.Size(288, 20)
        Me.AssemblyCompanyText.TabIndex = 7
        Me.AssemblyCompanyText.Text = "Privat"
        Me.MYTIP.SetToolTip(Me.AssemblyCompanyText, "Hier wird die Company angezeigt ...")
        '
        'AssemblyDescriptionText
        '
        Me.AssemblyDescriptionText.Location = New System.Drawing.Point(320, 88)
        Me.AssemblyDescriptionText.MaxLength = 99
        Me.AssemblyDescriptionText.Name = "AssemblyDescriptionText"
        Me.AssemblyDescriptionText.Size = New System.Drawing.Size(288, 20)
        Me.AssemblyDescriptionText.TabIndex = 6
        Me.AssemblyDescriptionText.Text = "-"
        Me.MYTIP.SetToolTip(Me.AssemblyDescriptionText, "Hier kann Ihre Beschreibung eingegeben werden ...")
        '
        'AssemblyTitleText
        '
        Me.AssemblyTitleText.Location = New System.Drawing.Point(320, 48)
        Me.AssemblyTitleText.MaxLength = 20
        Me.AssemblyTitleText.Name = "AssemblyTitleText"
        Me.AssemblyTitleText.ReadOnly = True
        Me.AssemblyTitleText.Size = New System.Drawing.Size(288, 20)
        Me.AssemblyTitleText.TabIndex = 5
        Me.AssemblyTitleText.Text = "Runtime-Liberray"
        Me.MYTIP.SetToolTip(Me.AssemblyTitleText, "Zeigt den Header der EXE an ...")
        '
        'USERTEXT
        '
        Me.USERTEXT.Location = New System.Drawing.Point(88, 368)
        Me.USERTEXT.MaxLength = 80
        Me.USERTEXT.Name = "USERTEXT"
        Me.USERTEXT.ReadOnly = True
        Me.USERTEXT.Size = New System.Drawing.Size(208, 20)
        Me.USERTEXT.TabIndex = 4
        Me.USERTEXT.Text = "DefaultUser.txt"
        Me.MYTIP.SetToolTip(Me.USERTEXT, "Hier wird Ihr Programm mit UserEvent ausgewählt ... ( *.TXT )")
        '
        'EDITITBUTTON
        '
        Me.EDITITBUTTON.Location = New System.Drawing.Point(328, 400)
        Me.EDITITBUTTON.Name = "EDITITBUTTON"
        Me.EDITITBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.EDITITBUTTON.TabIndex = 15
        Me.EDITITBUTTON.Text = "Edit"
        Me.MYTIP.SetToolTip(Me.EDITITBUTTON, "Ruft die Editor-Form auf, zum zusammenbauen Ihres Quell-Code's ...")
        '
        'INFOBUTTON
        '
        Me.INFOBUTTON.Location = New System.Drawing.Point(400, 400)
        Me.INFOBUTTON.Name = "INFOBUTTON"
        Me.INFOBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.INFOBUTTON.TabIndex = 17
        Me.INFOBUTTON.Text = "Info"
        Me.MYTIP.SetToolTip(Me.INFOBUTTON, "Information")
        '
        'COMPILEBUTTON
        '
        Me.COMPILEBUTTON.Enabled = False
        Me.COMPILEBUTTON.Location = New System.Drawing.Point(184, 400)
        Me.COMPILEBUTTON.Name = "COMPILEBUTTON"
        Me.COMPILEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.COMPILEBUTTON.TabIndex = 14
        Me.COMPILEBUTTON.Text = "Compile"
        Me.MYTIP.SetToolTip(Me.COMPILEBUTTON, "Compeliert Alles ... ( *.EXE )")
        Me.COMPILEBUTTON.Visible = False
        '
        'COMPILERLINETEXT
        '
        Me.COMPILERLINETEXT.Location = New System.Drawing.Point(416, 368)
        Me.COMPILERLINETEXT.MaxLength = 80
        Me.COMPILERLINETEXT.Name = "COMPILERLINETEXT"
        Me.COMPILERLINETEXT.ReadOnly = True
        Me.COMPILERLINETEXT.Size = New System.Drawing.Size(192, 20)
        Me.COMPILERLINETEXT.TabIndex = 12
        Me.COMPILERLINETEXT.Text = ""
        Me.MYTIP.SetToolTip(Me.COMPILERLINETEXT, "Compiler-Info Ausgabe ...")
        '
        'USERDLLTEXT
        '
        Me.USERDLLTEXT.Location = New System.Drawing.Point(160, 304)
        Me.USERDLLTEXT.MaxLength = 60
        Me.USERDLLTEXT.Name = "USERDLLTEXT"
        Me.USERDLLTEXT.ReadOnly = True
        Me.USERDLLTEXT.Size = New System.Drawing.Size(136, 20)
        Me.USERDLLTEXT.TabIndex = 2
        Me.USERDLLTEXT.Text = ",UserDefault.dll,Microsoft.DirectX.dll,Microsoft.DirectX.DirectDraw.dll,Microso" & _
        "ft.DirectX.DirectSound.dll"
        Me.MYTIP.SetToolTip(Me.USERDLLTEXT, "Zeigt die User-DLL's an ...")
        '
        'KLASSENAMETEXT
        '
        Me.KLASSENAMETEXT.Location = New System.Drawing.Point(16, 304)
        Me.KLASSENAMETEXT.MaxLength = 20
        Me.KLASSENAMETEXT.Name = "KLASSENAMETEXT"
        Me.KLASSENAMETEXT.ReadOnly = True
        Me.KLASSENAMETEXT.Size = New System.Drawing.Size(136, 20)
        Me.KLASSENAMETEXT.TabIndex = 1
        Me.KLASSENAMETEXT.Text = "WinMain"
        Me.MYTIP.SetToolTip(Me.KLASSENAMETEXT, "Zeigt die start-Klasse/Modul an ...")
        '
        'MYCOMPILETEXT
        '
        Me.MYCOMPILETEXT.BackColor = System.Drawing.Color.DarkGreen
        Me.MYCOMPILETEXT.ForeColor = System.Drawing.Color.Lime
        Me.MYCOMPILETEXT.Location = New System.Drawing.Point(16, 32)
        Me.MYCOMPILETEXT.MaxLength = 262144
        Me.MYCOMPILETEXT.Multiline = True
        Me.MYCOMPILETEXT.Name = "MYCOMPILETEXT"
        Me.MYCOMPILETEXT.ReadOnly = True
        Me.MYCOMPILETEXT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.MYCOMPILETEXT.Size = New System.Drawing.Size(288, 248)
        Me.MYCOMPILETEXT.TabIndex = 0
        Me.MYCOMPILETEXT.Text = ""
        Me.MYTIP.SetToolTip(Me.MYCOMPILETEXT, "Zeigt den Compiler-Quell-Code an ...")
        Me.MYCOMPILETEXT.WordWrap = False
        '
        'MYLOADDIALOG
        '
        Me.MYLOADDIALOG.Filter = "Projeckt Dateien (*.prj)|*.prj|Execute Dateien (*.exe)|*.exe|Text Dateien (*.txt)" & _
        "|*.txt|Alle Dateien (*.*)|*.*"
        Me.MYLOADDIALOG.Title = "Bitte wählen Sie einen Datei-Namen aus ..."
        '
        'MYSAVEDIALOG
        '
        Me.MYSAVEDIALOG.Filter = "Projeckt Dateien (*.prj)|*.prj|Execute Dateien (*.exe)|*.exe|Text Dateien (*.txt)" & _
        "|*.txt|Alle Dateien (*.*)|*.*"
        Me.MYSAVEDIALOG.Title = "Geben Sie ein Datei-Name ein ..."
        '
        'MYTIMER
        '
        Me.MYTIMER.Enabled = True
        '
        'TheFrame
        '
        Me.TheFrame.Controls.Add(Me.REGBUTTON)
        Me.TheFrame.Controls.Add(Me.Label3)
        Me.TheFrame.Controls.Add(Me.MEMORYBOXTEXT)
        Me.TheFrame.Controls.Add(Me.CLEARBUTTON)
        Me.TheFrame.Controls.Add(Me.RUNBUTTON)
        Me.TheFrame.Controls.Add(Me.Label2)
        Me.TheFrame.Controls.Add(Me.Label16)
        Me.TheFrame.Controls.Add(Me.Label15)
        Me.TheFrame.Controls.Add(Me.Label14)
        Me.TheFrame.Controls.Add(Me.Label13)
        Me.TheFrame.Controls.Add(Me.Label12)
        Me.TheFrame.Controls.Add(Me.Label11)
        Me.TheFrame.Controls.Add(Me.Label10)
        Me.TheFrame.Controls.Add(Me.Label5)
        Me.TheFrame.Controls.Add(Me.UserEventText)
        Me.TheFrame.Controls.Add(Me.AssemblyTrademarktext)
        Me.TheFrame.Controls.Add(Me.AssemblyCopyrightText)
        Me.TheFrame.Controls.Add(Me.AssemblyProductText)
        Me.TheFrame.Controls.Add(Me.AssemblyCompanyText)
        Me.TheFrame.Controls.Add(Me.AssemblyDescriptionText)
        Me.TheFrame.Controls.Add(Me.AssemblyTitleText)
        Me.TheFrame.Controls.Add(Me.USERTEXT)
        Me.TheFrame.Controls.Add(Me.Label4)
        Me.TheFrame.Controls.Add(Me.EDITITBUTTON)
        Me.TheFrame.Controls.Add(Me.INFOBUTTON)
        Me.TheFrame.Controls.Add(Me.COMPILEBUTTON)
        Me.TheFrame.Controls.Add(Me.COMPILERLINETEXT)
        Me.TheFrame.Controls.Add(Me.Label9)
        Me.TheFrame.Controls.Add(Me.Label8)
        Me.TheFrame.Controls.Add(Me.Label7)
        Me.TheFrame.Controls.Add(Me.USERDLLTEXT)
        Me.TheFrame.Controls.Add(Me.KLASSENAMETEXT)
        Me.TheFrame.Controls.Add(Me.Label6)
        Me.TheFrame.Controls.Add(Me.Label1)
        Me.TheFrame.Controls.Add(Me.MYCOMPILETEXT)
        Me.TheFrame.Controls.Add(Me.MYFILELIST)
        Me.TheFrame.Location = New System.Drawing.Point(8, 8)
        Me.TheFrame.Name = "TheFrame"
        Me.TheFrame.Size = New System.Drawing.Size(624, 440)
        Me.TheFrame.TabIndex = 1
        Me.TheFrame.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(472, 400)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 16)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Free Memory:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 400)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Controll Panell:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 336)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 16)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Eingabe User-Event:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(320, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 16)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "Eingabe Titel:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(320, 192)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 16)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Eingabe Copyright:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(320, 232)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Eingabe Produckt:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(320, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Eingabe Company:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(320, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 16)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Eingabe Beschreibung:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(320, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 16)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Eingabe Header:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(328, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 16)
        Me.Label5.TabIndex = 51
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 368)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Datei-User:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(320, 368)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Compiler-Line:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(160, 288)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "User-DLL:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 16)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Klasse-Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(320, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Book-Liste:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Compiler-Code:"
        '
        'REGBUTTON
        '
        Me.REGBUTTON.Location = New System.Drawing.Point(184, 400)
        Me.REGBUTTON.Name = "REGBUTTON"
        Me.REGBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.REGBUTTON.TabIndex = 64
        Me.REGBUTTON.Text = "REG"
        '
        'MYBASICCOMPILERFORM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(650, 455)
        Me.Controls.Add(Me.TheFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MYBASICCOMPILERFORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CALNELIA Basic Compiler"
        Me.TheFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents MYFILELIST As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents MYTIP As System.Windows.Forms.ToolTip
    Friend WithEvents MYLOADDIALOG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MYSAVEDIALOG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MYTIMER As System.Windows.Forms.Timer
    Friend WithEvents TheFrame As System.Windows.Forms.GroupBox
    Friend WithEvents MYCOMPILETEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents KLASSENAMETEXT As System.Windows.Forms.TextBox
    Friend WithEvents USERDLLTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents COMPILERLINETEXT As System.Windows.Forms.TextBox
    Friend WithEvents COMPILEBUTTON As System.Windows.Forms.Button
    Friend WithEvents INFOBUTTON As System.Windows.Forms.Button
    Friend WithEvents EDITITBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents USERTEXT As System.Windows.Forms.TextBox
    Friend WithEvents AssemblyTitleText As System.Windows.Forms.TextBox
    Friend WithEvents AssemblyDescriptionText As System.Windows.Forms.TextBox
    Friend WithEvents AssemblyCompanyText As System.Windows.Forms.TextBox
    Friend WithEvents AssemblyProductText As System.Windows.Forms.TextBox
    Friend WithEvents AssemblyCopyrightText As System.Windows.Forms.TextBox
    Friend WithEvents AssemblyTrademarktext As System.Windows.Forms.TextBox
    Friend WithEvents UserEventText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents MEMORYBOXTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RUNBUTTON As System.Windows.Forms.Button
    Friend WithEvents REGBUTTON As System.Windows.Forms.Button

End Class
