<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWait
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
        Me.PanelWait = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelWait.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelWait
        '
        Me.PanelWait.Controls.Add(Me.lblInfo)
        Me.PanelWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWait.Name = "PanelWait"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = False
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        '
        'frmWait
        '
        Me.ClientSize = New System.Drawing.Size(460, 80)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.PanelWait.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWait As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
