<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTLG0404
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
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTLG0404))
        Me.PanelInvio = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblInfoManiglia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInfoFungo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnOFF = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblValManiglia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblValFungo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblValLucchetto = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLucchetto = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblManiglia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFungo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInfoStato = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnNewVal = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblUdmTCom = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblValTCom = New System.Windows.Forms.Label
        Me.lblTCom = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblValStato = New System.Windows.Forms.Label
        Me.lblStato = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblValInp = New System.Windows.Forms.Label
        Me.lblComando = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIngressi = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbIndirizzi = New System.Windows.Forms.ComboBox
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.btnON = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TimerMsg = New System.Windows.Forms.Timer(Me.components)
        Me.lblInfoLucchetto = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.PanelInvio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInvio.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelInvio
        '
        Me.PanelInvio.Controls.Add(Me.lblInfoLucchetto)
        Me.PanelInvio.Controls.Add(Me.lblInfoManiglia)
        Me.PanelInvio.Controls.Add(Me.lblInfoFungo)
        Me.PanelInvio.Controls.Add(Me.btnOFF)
        Me.PanelInvio.Controls.Add(Me.lblValManiglia)
        Me.PanelInvio.Controls.Add(Me.lblValFungo)
        Me.PanelInvio.Controls.Add(Me.lblValLucchetto)
        Me.PanelInvio.Controls.Add(Me.lblLucchetto)
        Me.PanelInvio.Controls.Add(Me.lblManiglia)
        Me.PanelInvio.Controls.Add(Me.lblFungo)
        Me.PanelInvio.Controls.Add(Me.lblInfoStato)
        Me.PanelInvio.Controls.Add(Me.btnNewVal)
        Me.PanelInvio.Controls.Add(Me.lblUdmTCom)
        Me.PanelInvio.Controls.Add(Me.lblValTCom)
        Me.PanelInvio.Controls.Add(Me.lblTCom)
        Me.PanelInvio.Controls.Add(Me.lblValStato)
        Me.PanelInvio.Controls.Add(Me.lblStato)
        Me.PanelInvio.Controls.Add(Me.lblValInp)
        Me.PanelInvio.Controls.Add(Me.lblComando)
        Me.PanelInvio.Controls.Add(Me.lblIngressi)
        Me.PanelInvio.Controls.Add(Me.lblIndirizzo)
        Me.PanelInvio.Controls.Add(Me.cmbIndirizzi)
        Me.PanelInvio.Controls.Add(Me.lblTitolo)
        Me.PanelInvio.Controls.Add(Me.btnON)
        Me.PanelInvio.Controls.Add(Me.btnAnnulla)
        Me.PanelInvio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInvio.Location = New System.Drawing.Point(0, 0)
        Me.PanelInvio.Name = "PanelInvio"
        Me.PanelInvio.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelInvio.Size = New System.Drawing.Size(423, 399)
        Me.PanelInvio.TabIndex = 0
        '
        'lblInfoManiglia
        '
        Me.lblInfoManiglia.AutoSize = False
        Me.lblInfoManiglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfoManiglia.Location = New System.Drawing.Point(190, 162)
        Me.lblInfoManiglia.Name = "lblInfoManiglia"
        Me.lblInfoManiglia.Size = New System.Drawing.Size(221, 21)
        Me.lblInfoManiglia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoManiglia.TabIndex = 13
        Me.lblInfoManiglia.Values.Text = ">> 0=INSERITA ; 1=NON INSERITA"
        '
        'lblInfoFungo
        '
        Me.lblInfoFungo.AutoSize = False
        Me.lblInfoFungo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfoFungo.Location = New System.Drawing.Point(190, 181)
        Me.lblInfoFungo.Name = "lblInfoFungo"
        Me.lblInfoFungo.Size = New System.Drawing.Size(221, 21)
        Me.lblInfoFungo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoFungo.TabIndex = 16
        Me.lblInfoFungo.Values.Text = ">> 0=PREMUTO  ; 1=NON PREMUTO"
        '
        'btnOFF
        '
        Me.btnOFF.Location = New System.Drawing.Point(269, 212)
        Me.btnOFF.Name = "btnOFF"
        Me.btnOFF.Size = New System.Drawing.Size(134, 45)
        Me.btnOFF.TabIndex = 19
        Me.btnOFF.Values.Text = "OFF [F2]"
        '
        'lblValManiglia
        '
        Me.lblValManiglia.AutoSize = False
        Me.lblValManiglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValManiglia.Location = New System.Drawing.Point(138, 162)
        Me.lblValManiglia.Name = "lblValManiglia"
        Me.lblValManiglia.Size = New System.Drawing.Size(43, 21)
        Me.lblValManiglia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValManiglia.TabIndex = 12
        Me.lblValManiglia.Values.Text = ": 0"
        '
        'lblValFungo
        '
        Me.lblValFungo.AutoSize = False
        Me.lblValFungo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValFungo.Location = New System.Drawing.Point(138, 181)
        Me.lblValFungo.Name = "lblValFungo"
        Me.lblValFungo.Size = New System.Drawing.Size(43, 21)
        Me.lblValFungo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValFungo.TabIndex = 15
        Me.lblValFungo.Values.Text = ": 0"
        '
        'lblValLucchetto
        '
        Me.lblValLucchetto.AutoSize = False
        Me.lblValLucchetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValLucchetto.Location = New System.Drawing.Point(138, 143)
        Me.lblValLucchetto.Name = "lblValLucchetto"
        Me.lblValLucchetto.Size = New System.Drawing.Size(43, 21)
        Me.lblValLucchetto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValLucchetto.TabIndex = 9
        Me.lblValLucchetto.Values.Text = ": 0"
        '
        'lblLucchetto
        '
        Me.lblLucchetto.AutoSize = False
        Me.lblLucchetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLucchetto.Location = New System.Drawing.Point(11, 143)
        Me.lblLucchetto.Name = "lblLucchetto"
        Me.lblLucchetto.Size = New System.Drawing.Size(126, 21)
        Me.lblLucchetto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLucchetto.TabIndex = 8
        Me.lblLucchetto.Values.Text = "Lucchetto"
        '
        'lblManiglia
        '
        Me.lblManiglia.AutoSize = False
        Me.lblManiglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblManiglia.Location = New System.Drawing.Point(11, 162)
        Me.lblManiglia.Name = "lblManiglia"
        Me.lblManiglia.Size = New System.Drawing.Size(126, 21)
        Me.lblManiglia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblManiglia.TabIndex = 11
        Me.lblManiglia.Values.Text = "Maniglia"
        '
        'lblFungo
        '
        Me.lblFungo.AutoSize = False
        Me.lblFungo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFungo.Location = New System.Drawing.Point(11, 181)
        Me.lblFungo.Name = "lblFungo"
        Me.lblFungo.Size = New System.Drawing.Size(126, 21)
        Me.lblFungo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFungo.TabIndex = 14
        Me.lblFungo.Values.Text = "Fungo Emergenza"
        '
        'lblInfoStato
        '
        Me.lblInfoStato.AutoSize = False
        Me.lblInfoStato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfoStato.Location = New System.Drawing.Point(285, 89)
        Me.lblInfoStato.Name = "lblInfoStato"
        Me.lblInfoStato.Size = New System.Drawing.Size(111, 21)
        Me.lblInfoStato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoStato.TabIndex = 5
        Me.lblInfoStato.Values.Text = ">> 0=OFF ; 1=ON"
        '
        'btnNewVal
        '
        Me.btnNewVal.Location = New System.Drawing.Point(269, 263)
        Me.btnNewVal.Name = "btnNewVal"
        Me.btnNewVal.Size = New System.Drawing.Size(134, 45)
        Me.btnNewVal.TabIndex = 23
        Me.btnNewVal.Values.Text = "Nuovo Valore [F3]"
        '
        'lblUdmTCom
        '
        Me.lblUdmTCom.AutoSize = False
        Me.lblUdmTCom.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUdmTCom.Location = New System.Drawing.Point(20, 287)
        Me.lblUdmTCom.Name = "lblUdmTCom"
        Me.lblUdmTCom.Size = New System.Drawing.Size(82, 21)
        Me.lblUdmTCom.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdmTCom.TabIndex = 21
        Me.lblUdmTCom.Values.Text = "1/10 sec :"
        '
        'lblValTCom
        '
        Me.lblValTCom.BackColor = System.Drawing.Color.Gold
        Me.lblValTCom.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValTCom.ForeColor = System.Drawing.Color.Black
        Me.lblValTCom.Location = New System.Drawing.Point(133, 287)
        Me.lblValTCom.Name = "lblValTCom"
        Me.lblValTCom.Size = New System.Drawing.Size(126, 21)
        Me.lblValTCom.TabIndex = 22
        Me.lblValTCom.Text = "0000"
        Me.lblValTCom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTCom
        '
        Me.lblTCom.AutoSize = False
        Me.lblTCom.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTCom.Location = New System.Drawing.Point(20, 263)
        Me.lblTCom.Name = "lblTCom"
        Me.lblTCom.Size = New System.Drawing.Size(225, 21)
        Me.lblTCom.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTCom.TabIndex = 20
        Me.lblTCom.Values.Text = "Tempo di Attivazione COM SERIALE"
        '
        'lblValStato
        '
        Me.lblValStato.BackColor = System.Drawing.Color.Gold
        Me.lblValStato.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValStato.ForeColor = System.Drawing.Color.Black
        Me.lblValStato.Location = New System.Drawing.Point(140, 89)
        Me.lblValStato.Name = "lblValStato"
        Me.lblValStato.Size = New System.Drawing.Size(126, 21)
        Me.lblValStato.TabIndex = 4
        Me.lblValStato.Text = "0000"
        Me.lblValStato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStato
        '
        Me.lblStato.AutoSize = False
        Me.lblStato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblStato.Location = New System.Drawing.Point(27, 89)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(82, 21)
        Me.lblStato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.TabIndex = 3
        Me.lblStato.Values.Text = "Stato :"
        '
        'lblValInp
        '
        Me.lblValInp.BackColor = System.Drawing.Color.Gold
        Me.lblValInp.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValInp.ForeColor = System.Drawing.Color.Black
        Me.lblValInp.Location = New System.Drawing.Point(140, 114)
        Me.lblValInp.Name = "lblValInp"
        Me.lblValInp.Size = New System.Drawing.Size(126, 21)
        Me.lblValInp.TabIndex = 7
        Me.lblValInp.Text = "0000"
        Me.lblValInp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblComando
        '
        Me.lblComando.AutoSize = False
        Me.lblComando.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblComando.Location = New System.Drawing.Point(20, 224)
        Me.lblComando.Name = "lblComando"
        Me.lblComando.Size = New System.Drawing.Size(82, 21)
        Me.lblComando.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblComando.TabIndex = 17
        Me.lblComando.Values.Text = "Comando :"
        '
        'lblIngressi
        '
        Me.lblIngressi.AutoSize = False
        Me.lblIngressi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIngressi.Location = New System.Drawing.Point(27, 116)
        Me.lblIngressi.Name = "lblIngressi"
        Me.lblIngressi.Size = New System.Drawing.Size(82, 21)
        Me.lblIngressi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIngressi.TabIndex = 6
        Me.lblIngressi.Values.Text = "Ingressi :"
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = False
        Me.lblIndirizzo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzo.Location = New System.Drawing.Point(27, 49)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(82, 21)
        Me.lblIndirizzo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo.TabIndex = 1
        Me.lblIndirizzo.Values.Text = "Indirizzo :"
        '
        'cmbIndirizzi
        '
        Me.cmbIndirizzi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndirizzi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbIndirizzi.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndirizzi.FormattingEnabled = True
        Me.cmbIndirizzi.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbIndirizzi.Location = New System.Drawing.Point(140, 46)
        Me.cmbIndirizzi.Name = "cmbIndirizzi"
        Me.cmbIndirizzi.Size = New System.Drawing.Size(126, 26)
        Me.cmbIndirizzi.TabIndex = 2
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(423, 34)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "x"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnON
        '
        Me.btnON.Location = New System.Drawing.Point(129, 212)
        Me.btnON.Name = "btnON"
        Me.btnON.Size = New System.Drawing.Size(134, 45)
        Me.btnON.TabIndex = 18
        Me.btnON.Values.Text = "ON [F1]"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(129, 329)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(134, 45)
        Me.btnAnnulla.TabIndex = 24
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Chiudi"
        '
        'TimerMsg
        '
        Me.TimerMsg.Interval = 1000
        '
        'lblInfoLucchetto
        '
        Me.lblInfoLucchetto.AutoSize = False
        Me.lblInfoLucchetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfoLucchetto.Location = New System.Drawing.Point(190, 143)
        Me.lblInfoLucchetto.Name = "lblInfoLucchetto"
        Me.lblInfoLucchetto.Size = New System.Drawing.Size(111, 21)
        Me.lblInfoLucchetto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoLucchetto.TabIndex = 10
        Me.lblInfoLucchetto.Values.Text = ">> 0=OFF ; 1=ON"
        '
        'frmTLG0404
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(423, 399)
        Me.Controls.Add(Me.PanelInvio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTLG0404"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione TLG_0404"
        CType(Me.PanelInvio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInvio.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelInvio As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnON As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents cmbIndirizzi As System.Windows.Forms.ComboBox
    Friend WithEvents lblIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIngressi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblComando As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValInp As System.Windows.Forms.Label
    Friend WithEvents TimerMsg As System.Windows.Forms.Timer
    Friend WithEvents lblValStato As System.Windows.Forms.Label
    Friend WithEvents lblStato As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTCom As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValTCom As System.Windows.Forms.Label
    Friend WithEvents lblUdmTCom As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnNewVal As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblInfoStato As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValManiglia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValFungo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValLucchetto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLucchetto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblManiglia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFungo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnOFF As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblInfoManiglia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfoFungo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfoLucchetto As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
