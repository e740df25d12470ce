<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelMessage = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picStile = New System.Windows.Forms.PictureBox()
        Me.lblMessaggio = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PanelMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMessage
        '
        Me.PanelMessage.Controls.Add(Me.picStile)
        Me.PanelMessage.Controls.Add(Me.lblMessaggio)
        Me.PanelMessage.Controls.Add(Me.btnOK)
        Me.PanelMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMessage.Name = "PanelMessage"
        '
        'picStile
        '
        Me.picStile.Location = New System.Drawing.Point(16, 20)
        Me.picStile.Name = "picStile"
        Me.picStile.Size = New System.Drawing.Size(32, 32)
        '
        'lblMessaggio
        '
        Me.lblMessaggio.AutoSize = False
        Me.lblMessaggio.Location = New System.Drawing.Point(60, 12)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(360, 56)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(170, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 32)
        Me.btnOK.Values.Text = "OK"
        '
        'frmMessage
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(440, 120)
        Me.Controls.Add(Me.PanelMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelMessage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelMessage As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picStile As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessaggio As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
