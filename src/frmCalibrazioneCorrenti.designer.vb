<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalibrazioneCorrenti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalibrazioneCorrenti))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtGuadagno = New System.Windows.Forms.TextBox()
        Me.txtOffset = New System.Windows.Forms.TextBox()
        Me.lblA_SMU = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblA_CH = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDa_SMU = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbDa_CH = New System.Windows.Forms.ComboBox()
        Me.cmbDa_SMU = New System.Windows.Forms.ComboBox()
        Me.lblDa_CH = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbA_SMU = New System.Windows.Forms.ComboBox()
        Me.cmbA_CH = New System.Windows.Forms.ComboBox()
        Me.lblCanali = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSMU = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.lblGuadagno = New System.Windows.Forms.Label()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblGuadagno)
        Me.KryptonPanel.Controls.Add(Me.lblOffset)
        Me.KryptonPanel.Controls.Add(Me.txtGuadagno)
        Me.KryptonPanel.Controls.Add(Me.txtOffset)
        Me.KryptonPanel.Controls.Add(Me.lblA_SMU)
        Me.KryptonPanel.Controls.Add(Me.lblA_CH)
        Me.KryptonPanel.Controls.Add(Me.lblDa_SMU)
        Me.KryptonPanel.Controls.Add(Me.cmbDa_CH)
        Me.KryptonPanel.Controls.Add(Me.cmbDa_SMU)
        Me.KryptonPanel.Controls.Add(Me.lblDa_CH)
        Me.KryptonPanel.Controls.Add(Me.cmbA_SMU)
        Me.KryptonPanel.Controls.Add(Me.cmbA_CH)
        Me.KryptonPanel.Controls.Add(Me.lblCanali)
        Me.KryptonPanel.Controls.Add(Me.lblSMU)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Controls.Add(Me.lblTitolo)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(716, 266)
        Me.KryptonPanel.TabIndex = 0
        '
        'txtGuadagno
        '
        Me.txtGuadagno.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuadagno.Location = New System.Drawing.Point(573, 46)
        Me.txtGuadagno.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtGuadagno.MaxLength = 50
        Me.txtGuadagno.Name = "txtGuadagno"
        Me.txtGuadagno.Size = New System.Drawing.Size(129, 21)
        Me.txtGuadagno.TabIndex = 22
        Me.txtGuadagno.Text = "1000"
        Me.txtGuadagno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOffset
        '
        Me.txtOffset.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffset.Location = New System.Drawing.Point(146, 46)
        Me.txtOffset.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtOffset.MaxLength = 50
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(129, 21)
        Me.txtOffset.TabIndex = 20
        Me.txtOffset.Text = "0"
        Me.txtOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA_SMU
        '
        Me.lblA_SMU.AutoSize = False
        Me.lblA_SMU.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblA_SMU.Location = New System.Drawing.Point(523, 142)
        Me.lblA_SMU.Name = "lblA_SMU"
        Me.lblA_SMU.Size = New System.Drawing.Size(65, 22)
        Me.lblA_SMU.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblA_SMU.TabIndex = 18
        Me.lblA_SMU.Values.Text = "A :"
        '
        'lblA_CH
        '
        Me.lblA_CH.AutoSize = False
        Me.lblA_CH.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblA_CH.Location = New System.Drawing.Point(523, 111)
        Me.lblA_CH.Name = "lblA_CH"
        Me.lblA_CH.Size = New System.Drawing.Size(65, 22)
        Me.lblA_CH.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblA_CH.TabIndex = 16
        Me.lblA_CH.Values.Text = "A :"
        '
        'lblDa_SMU
        '
        Me.lblDa_SMU.AutoSize = False
        Me.lblDa_SMU.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDa_SMU.Location = New System.Drawing.Point(333, 142)
        Me.lblDa_SMU.Name = "lblDa_SMU"
        Me.lblDa_SMU.Size = New System.Drawing.Size(65, 22)
        Me.lblDa_SMU.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDa_SMU.TabIndex = 14
        Me.lblDa_SMU.Values.Text = "Da :"
        '
        'cmbDa_CH
        '
        Me.cmbDa_CH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDa_CH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDa_CH.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDa_CH.FormattingEnabled = True
        Me.cmbDa_CH.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbDa_CH.Location = New System.Drawing.Point(404, 109)
        Me.cmbDa_CH.Name = "cmbDa_CH"
        Me.cmbDa_CH.Size = New System.Drawing.Size(108, 26)
        Me.cmbDa_CH.TabIndex = 13
        '
        'cmbDa_SMU
        '
        Me.cmbDa_SMU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDa_SMU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDa_SMU.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDa_SMU.FormattingEnabled = True
        Me.cmbDa_SMU.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbDa_SMU.Location = New System.Drawing.Point(404, 140)
        Me.cmbDa_SMU.Name = "cmbDa_SMU"
        Me.cmbDa_SMU.Size = New System.Drawing.Size(108, 26)
        Me.cmbDa_SMU.TabIndex = 15
        '
        'lblDa_CH
        '
        Me.lblDa_CH.AutoSize = False
        Me.lblDa_CH.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDa_CH.Location = New System.Drawing.Point(333, 111)
        Me.lblDa_CH.Name = "lblDa_CH"
        Me.lblDa_CH.Size = New System.Drawing.Size(65, 22)
        Me.lblDa_CH.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDa_CH.TabIndex = 12
        Me.lblDa_CH.Values.Text = "Da :"
        '
        'cmbA_SMU
        '
        Me.cmbA_SMU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA_SMU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbA_SMU.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbA_SMU.FormattingEnabled = True
        Me.cmbA_SMU.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbA_SMU.Location = New System.Drawing.Point(594, 138)
        Me.cmbA_SMU.Name = "cmbA_SMU"
        Me.cmbA_SMU.Size = New System.Drawing.Size(108, 26)
        Me.cmbA_SMU.TabIndex = 19
        '
        'cmbA_CH
        '
        Me.cmbA_CH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA_CH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbA_CH.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbA_CH.FormattingEnabled = True
        Me.cmbA_CH.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbA_CH.Location = New System.Drawing.Point(594, 107)
        Me.cmbA_CH.Name = "cmbA_CH"
        Me.cmbA_CH.Size = New System.Drawing.Size(108, 26)
        Me.cmbA_CH.TabIndex = 17
        '
        'lblCanali
        '
        Me.lblCanali.AutoSize = False
        Me.lblCanali.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCanali.Location = New System.Drawing.Point(3, 112)
        Me.lblCanali.Name = "lblCanali"
        Me.lblCanali.Size = New System.Drawing.Size(276, 21)
        Me.lblCanali.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCanali.TabIndex = 6
        Me.lblCanali.Values.Text = "Canali a cui applicare i valori di calibrazione :"
        '
        'lblSMU
        '
        Me.lblSMU.AutoSize = False
        Me.lblSMU.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMU.Location = New System.Drawing.Point(3, 143)
        Me.lblSMU.Name = "lblSMU"
        Me.lblSMU.Size = New System.Drawing.Size(324, 21)
        Me.lblSMU.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMU.TabIndex = 8
        Me.lblSMU.Values.Text = "Indirizzi delle SMU a cui applicare i valori di calibrazione :"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(361, 201)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(214, 53)
        Me.btnAnnulla.TabIndex = 5
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(141, 201)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(214, 53)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Calibrazione Automatica"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(716, 79)
        Me.lblTitolo.TabIndex = 21
        Me.lblTitolo.Text = "Impostare il valore di OFFSET e GUADAGNO desiderati; poi impostare su quali CANAL" & _
    "I (Ch e SMU) eseguire la Calibrazione Automatica :"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOffset
        '
        Me.lblOffset.BackColor = System.Drawing.Color.Gold
        Me.lblOffset.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffset.ForeColor = System.Drawing.Color.Black
        Me.lblOffset.Location = New System.Drawing.Point(12, 46)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(129, 21)
        Me.lblOffset.TabIndex = 23
        Me.lblOffset.Text = "Offset [mA] :"
        Me.lblOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuadagno
        '
        Me.lblGuadagno.BackColor = System.Drawing.Color.Gold
        Me.lblGuadagno.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuadagno.ForeColor = System.Drawing.Color.Black
        Me.lblGuadagno.Location = New System.Drawing.Point(387, 46)
        Me.lblGuadagno.Name = "lblGuadagno"
        Me.lblGuadagno.Size = New System.Drawing.Size(181, 21)
        Me.lblGuadagno.TabIndex = 24
        Me.lblGuadagno.Text = "Guadagno [1000 = 100 %] :"
        Me.lblGuadagno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCalibrazioneCorrenti
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(716, 266)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalibrazioneCorrenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calibrazione Correnti"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblCanali As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSMU As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblA_SMU As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblA_CH As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDa_SMU As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbDa_CH As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDa_SMU As System.Windows.Forms.ComboBox
    Friend WithEvents lblDa_CH As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbA_SMU As System.Windows.Forms.ComboBox
    Friend WithEvents cmbA_CH As System.Windows.Forms.ComboBox
    Friend WithEvents txtOffset As System.Windows.Forms.TextBox
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents txtGuadagno As System.Windows.Forms.TextBox
    Friend WithEvents lblGuadagno As System.Windows.Forms.Label
    Friend WithEvents lblOffset As System.Windows.Forms.Label
End Class
