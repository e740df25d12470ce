<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaModalita
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaModalita))
        Me.PanelSceltaModalita = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnStandard = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnMultidrop = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelSceltaModalita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSceltaModalita.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSceltaModalita
        '
        Me.PanelSceltaModalita.Controls.Add(Me.lblTitolo)
        Me.PanelSceltaModalita.Controls.Add(Me.btnStandard)
        Me.PanelSceltaModalita.Controls.Add(Me.btnMultidrop)
        Me.PanelSceltaModalita.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSceltaModalita.Location = New System.Drawing.Point(0, 0)
        Me.PanelSceltaModalita.Name = "PanelSceltaModalita"
        Me.PanelSceltaModalita.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelSceltaModalita.Size = New System.Drawing.Size(559, 261)
        Me.PanelSceltaModalita.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(559, 38)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "x"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnStandard
        '
        Me.btnStandard.Location = New System.Drawing.Point(91, 65)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(180, 156)
        Me.btnStandard.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStandard.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnStandard.TabIndex = 1
        Me.btnStandard.Values.Image = CType(resources.GetObject("btnStandard.Values.Image"), System.Drawing.Image)
        Me.btnStandard.Values.Text = "Modalità Standard [S]"
        '
        'btnMultidrop
        '
        Me.btnMultidrop.Location = New System.Drawing.Point(286, 65)
        Me.btnMultidrop.Name = "btnMultidrop"
        Me.btnMultidrop.Size = New System.Drawing.Size(180, 156)
        Me.btnMultidrop.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMultidrop.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnMultidrop.TabIndex = 2
        Me.btnMultidrop.Values.Image = CType(resources.GetObject("btnMultidrop.Values.Image"), System.Drawing.Image)
        Me.btnMultidrop.Values.Text = "Modalità Multidrop [M]"
        '
        'frmSceltaModalita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(559, 261)
        Me.Controls.Add(Me.PanelSceltaModalita)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmSceltaModalita"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scegli la Modalità :"
        CType(Me.PanelSceltaModalita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSceltaModalita.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSceltaModalita As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnMultidrop As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnStandard As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblTitolo As System.Windows.Forms.Label
End Class
