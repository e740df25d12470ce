<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOffline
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOffline))
        Me.PanelOffline = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAvvio = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.MenuStripLingua = New System.Windows.Forms.MenuStrip()
        Me.SelectLanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItaliano = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInglese = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPolacco = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTedesco = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImpostazioni = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelOffline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOffline.SuspendLayout()
        Me.MenuStripLingua.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelOffline
        '
        Me.PanelOffline.Controls.Add(Me.btnInfo)
        Me.PanelOffline.Controls.Add(Me.btnAvvio)
        Me.PanelOffline.Controls.Add(Me.lblTitolo)
        Me.PanelOffline.Controls.Add(Me.MenuStripLingua)
        Me.PanelOffline.Controls.Add(Me.btnImpostazioni)
        Me.PanelOffline.Controls.Add(Me.btnEsci)
        Me.PanelOffline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOffline.Location = New System.Drawing.Point(0, 0)
        Me.PanelOffline.Name = "PanelOffline"
        Me.PanelOffline.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelOffline.Size = New System.Drawing.Size(549, 228)
        Me.PanelOffline.TabIndex = 0
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(152, 3)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(105, 43)
        Me.btnInfo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnInfo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInfo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInfo.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInfo.TabIndex = 181
        Me.btnInfo.UseMnemonic = False
        Me.btnInfo.Values.Image = My.Resources.Info32
        Me.btnInfo.Values.Text = "Info [ F2 ]"
        '
        'btnAvvio
        '
        Me.btnAvvio.Location = New System.Drawing.Point(12, 60)
        Me.btnAvvio.Name = "btnAvvio"
        Me.btnAvvio.Size = New System.Drawing.Size(171, 156)
        Me.btnAvvio.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAvvio.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAvvio.TabIndex = 180
        Me.btnAvvio.UseMnemonic = False
        Me.btnAvvio.Values.Image = CType(resources.GetObject("btnAvvio.Values.Image"), System.Drawing.Image)
        Me.btnAvvio.Values.Text = "Avvia VelteRa [ F4 ]"
        '
        'lblTitolo
        '
        Me.lblTitolo.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblTitolo.Location = New System.Drawing.Point(281, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(232, 19)
        Me.lblTitolo.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.TabIndex = 179
        Me.lblTitolo.Values.Text = "Scegliere una delle seguenti opzioni :"
        '
        'MenuStripLingua
        '
        Me.MenuStripLingua.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStripLingua.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStripLingua.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuStripLingua.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectLanguageToolStripMenuItem})
        Me.MenuStripLingua.Location = New System.Drawing.Point(0, 1)
        Me.MenuStripLingua.Name = "MenuStripLingua"
        Me.MenuStripLingua.Size = New System.Drawing.Size(145, 40)
        Me.MenuStripLingua.TabIndex = 178
        Me.MenuStripLingua.Text = "MenuStrip1"
        '
        'SelectLanguageToolStripMenuItem
        '
        Me.SelectLanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItaliano, Me.tsmInglese, Me.tsmPolacco, Me.tsmTedesco})
        Me.SelectLanguageToolStripMenuItem.Image = CType(resources.GetObject("SelectLanguageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectLanguageToolStripMenuItem.Name = "SelectLanguageToolStripMenuItem"
        Me.SelectLanguageToolStripMenuItem.Size = New System.Drawing.Size(137, 36)
        Me.SelectLanguageToolStripMenuItem.Text = "&Select Language"
        '
        'tsmItaliano
        '
        Me.tsmItaliano.Checked = True
        Me.tsmItaliano.CheckOnClick = True
        Me.tsmItaliano.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmItaliano.Image = My.Resources.ITA
        Me.tsmItaliano.Name = "tsmItaliano"
        Me.tsmItaliano.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmItaliano.Size = New System.Drawing.Size(151, 38)
        Me.tsmItaliano.Tag = "0"
        Me.tsmItaliano.Text = "&Italian"
        '
        'tsmInglese
        '
        Me.tsmInglese.CheckOnClick = True
        Me.tsmInglese.Image = My.Resources.ING
        Me.tsmInglese.Name = "tsmInglese"
        Me.tsmInglese.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmInglese.Size = New System.Drawing.Size(151, 38)
        Me.tsmInglese.Tag = "1"
        Me.tsmInglese.Text = "&English"
        '
        'tsmPolacco
        '
        Me.tsmPolacco.CheckOnClick = True
        Me.tsmPolacco.Enabled = False
        Me.tsmPolacco.Image = My.Resources.POL
        Me.tsmPolacco.Name = "tsmPolacco"
        Me.tsmPolacco.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmPolacco.Size = New System.Drawing.Size(151, 38)
        Me.tsmPolacco.Tag = "2"
        Me.tsmPolacco.Text = "&Polish"
        Me.tsmPolacco.Visible = False
        '
        'tsmTedesco
        '
        Me.tsmTedesco.Enabled = False
        Me.tsmTedesco.Image = My.Resources.TED
        Me.tsmTedesco.Name = "tsmTedesco"
        Me.tsmTedesco.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmTedesco.Size = New System.Drawing.Size(151, 38)
        Me.tsmTedesco.Tag = "3"
        Me.tsmTedesco.Text = "&German"
        Me.tsmTedesco.Visible = False
        '
        'btnImpostazioni
        '
        Me.btnImpostazioni.Location = New System.Drawing.Point(189, 60)
        Me.btnImpostazioni.Name = "btnImpostazioni"
        Me.btnImpostazioni.Size = New System.Drawing.Size(171, 156)
        Me.btnImpostazioni.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnImpostazioni.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnImpostazioni.TabIndex = 177
        Me.btnImpostazioni.UseMnemonic = False
        Me.btnImpostazioni.Values.Image = CType(resources.GetObject("btnImpostazioni.Values.Image"), System.Drawing.Image)
        Me.btnImpostazioni.Values.Text = "Impostazioni [ F3 ]"
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(366, 60)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(171, 156)
        Me.btnEsci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEsci.TabIndex = 176
        Me.btnEsci.UseMnemonic = False
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Esci [ F1 ]"
        '
        'frmOffline
        '
        Me.AcceptButton = Me.btnAvvio
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(549, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelOffline)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOffline"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x"
        CType(Me.PanelOffline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOffline.ResumeLayout(False)
        Me.PanelOffline.PerformLayout()
        Me.MenuStripLingua.ResumeLayout(False)
        Me.MenuStripLingua.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelOffline As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnImpostazioni As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAvvio As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MenuStripLingua As System.Windows.Forms.MenuStrip
    Friend WithEvents SelectLanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmItaliano As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInglese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPolacco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTedesco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
