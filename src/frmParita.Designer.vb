<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParita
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
        Me.PanelParita = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbNone = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbEven = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbOdd = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PanelParita.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelParita
        '
        Me.PanelParita.Controls.Add(Me.lblTitolo)
        Me.PanelParita.Controls.Add(Me.rbNone)
        Me.PanelParita.Controls.Add(Me.rbEven)
        Me.PanelParita.Controls.Add(Me.rbOdd)
        Me.PanelParita.Controls.Add(Me.btnOK)
        Me.PanelParita.Controls.Add(Me.btnAnnulla)
        Me.PanelParita.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelParita.Name = "PanelParita"
        '
        'lblTitolo
        '
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        '
        'rbNone, rbEven, rbOdd
        '
        Me.rbNone.Location = New System.Drawing.Point(20, 40)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(80, 24)
        Me.rbEven.Location = New System.Drawing.Point(110, 40)
        Me.rbEven.Name = "rbEven"
        Me.rbEven.Size = New System.Drawing.Size(80, 24)
        Me.rbOdd.Location = New System.Drawing.Point(200, 40)
        Me.rbOdd.Name = "rbOdd"
        Me.rbOdd.Size = New System.Drawing.Size(80, 24)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(70, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 32)
        Me.btnOK.Values.Text = "OK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(180, 76)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 32)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'frmParita
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(300, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelParita)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmParita"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelParita.ResumeLayout(False)
        Me.PanelParita.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelParita As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbNone As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbEven As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbOdd As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
