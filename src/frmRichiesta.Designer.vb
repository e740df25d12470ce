<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRichiesta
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
        Me.PanelRichiesta = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblMessaggio = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRisposta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PanelRichiesta.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelRichiesta
        '
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio)
        Me.PanelRichiesta.Controls.Add(Me.txtRisposta)
        Me.PanelRichiesta.Controls.Add(Me.btnOK)
        Me.PanelRichiesta.Controls.Add(Me.btnAnnulla)
        Me.PanelRichiesta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRichiesta.Name = "PanelRichiesta"
        '
        'lblMessaggio
        '
        Me.lblMessaggio.AutoSize = False
        Me.lblMessaggio.Location = New System.Drawing.Point(12, 12)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(276, 44)
        '
        'txtRisposta
        '
        Me.txtRisposta.Location = New System.Drawing.Point(292, 22)
        Me.txtRisposta.Name = "txtRisposta"
        Me.txtRisposta.Size = New System.Drawing.Size(90, 24)
        Me.txtRisposta.TabIndex = 0
        Me.txtRisposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(172, 68)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 32)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Values.Text = "OK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(282, 68)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 32)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'frmRichiesta
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(396, 112)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelRichiesta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmRichiesta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelRichiesta.ResumeLayout(False)
        Me.PanelRichiesta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelRichiesta As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblMessaggio As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRisposta As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
