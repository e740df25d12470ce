<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Me.PanelInfo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblNome = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblVersione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCopyright = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PanelInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelInfo
        '
        Me.PanelInfo.Controls.Add(Me.lblNome)
        Me.PanelInfo.Controls.Add(Me.lblVersione)
        Me.PanelInfo.Controls.Add(Me.lblCopyright)
        Me.PanelInfo.Controls.Add(Me.btnOK)
        Me.PanelInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInfo.Name = "PanelInfo"
        '
        'lblNome
        '
        Me.lblNome.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNome.Location = New System.Drawing.Point(20, 16)
        Me.lblNome.Name = "lblNome"
        '
        'lblVersione
        '
        Me.lblVersione.Location = New System.Drawing.Point(20, 44)
        Me.lblVersione.Name = "lblVersione"
        '
        'lblCopyright
        '
        Me.lblCopyright.Location = New System.Drawing.Point(20, 72)
        Me.lblCopyright.Name = "lblCopyright"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(200, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 32)
        Me.btnOK.Values.Text = "OK"
        '
        'frmInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(320, 146)
        Me.Controls.Add(Me.PanelInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelInfo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblNome As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVersione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCopyright As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
