Partial Public Class INFOFORM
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
        Me.INFOLABEL = New System.Windows.Forms.Label
        Me.OKBUTTON = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'INFOLABEL
        '
        Me.INFOLABEL.Location = New System.Drawing.Point(16, 16)
        Me.INFOLABEL.Name = "INFOLABEL"
        Me.INFOLABEL.Size = New System.Drawing.Size(256, 48)
        Me.INFOLABEL.TabIndex = 0
        '
        'OKBUTTON
        '
        Me.OKBUTTON.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKBUTTON.Location = New System.Drawing.Point(112, 72)
        Me.OKBUTTON.Name = "OKBUTTON"
        Me.OKBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.OKBUTTON.TabIndex = 1
        Me.OKBUTTON.Text = "OK"
        '
        'INFOFORM
        '
        Me.AcceptButton = Me.OKBUTTON
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 109)
        Me.Controls.Add(Me.OKBUTTON)
        Me.Controls.Add(Me.INFOLABEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "INFOFORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Information"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents INFOLABEL As System.Windows.Forms.Label
    Friend WithEvents OKBUTTON As System.Windows.Forms.Button

End Class
