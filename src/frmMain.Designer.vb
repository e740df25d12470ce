<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits KryptonForm

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are Windows Forms timers, so their Tick handlers run on the UI thread and may
    ''' update controls directly. A Tick that takes longer than the interval delays the next one
    ''' instead of overlapping it.
    ''' </summary>
    Friend WithEvents TimerTesti As System.Windows.Forms.Timer
    ''' <summary>
    ''' KryptonManager settings such as the global palette apply to every Krypton control in the
    ''' application, not just this form.
    ''' </summary>
    Friend WithEvents VelteRa_Manager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents TreeViewStruttura As System.Windows.Forms.TreeView
    Friend WithEvents PanelPrincipale As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ImageListIcone32x32 As System.Windows.Forms.ImageList
    Friend WithEvents GroupLeft As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents GroupRightBottom As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents SplitContainerMain As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents MenuStripMain As MenuStrip
    Friend WithEvents tsmFile As ToolStripMenuItem
    Friend WithEvents tsmEsci As ToolStripMenuItem
    Friend WithEvents tsmOpzioni As ToolStripMenuItem
    Friend WithEvents tsmTema As ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Blue As ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Silver As ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Black As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As ToolStripSeparator
    Friend WithEvents tsmTemaSparkleOrange As ToolStripMenuItem
    Friend WithEvents tsmTemaSparklePurple As ToolStripMenuItem
    Friend WithEvents tsmTemaSparkleBlue As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator55 As ToolStripSeparator
    Friend WithEvents tsmTemaProfessionalSystem As ToolStripMenuItem
    Friend WithEvents tsmTemaProfessionalOffice2003 As ToolStripMenuItem
    Friend WithEvents tsmLinguaPC As ToolStripMenuItem
    Friend WithEvents tsmItaliano As ToolStripMenuItem
    Friend WithEvents tsmInglese As ToolStripMenuItem
    Friend WithEvents tsmPolacco As ToolStripMenuItem
    Friend WithEvents tsmTedesco As ToolStripMenuItem
    Friend WithEvents tsmIcone As ToolStripMenuItem
    Friend WithEvents tscIcone As ToolStripComboBox
    Friend WithEvents tsmQuestion As ToolStripMenuItem
    Friend WithEvents tsmHelp As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As ToolStripSeparator
    Friend WithEvents tsmInfo As ToolStripMenuItem
    Friend WithEvents tssLabelStato As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As ToolStripStatusLabel
    Friend WithEvents tssLabelFlag As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel15 As ToolStripStatusLabel
    Friend WithEvents tssIcone As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tssTema As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tssLabelCOM As ToolStripStatusLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tsmVisualizza As ToolStripMenuItem
    Friend WithEvents tsmStruttura As ToolStripMenuItem
    Friend WithEvents tsmParametri As ToolStripMenuItem
    Friend WithEvents MainSplitContainerHorizontal As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents CheckButtonGuadagnoCurr As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonOffsetCurr As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonRMSCurr As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonParametri As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonInstCurr As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    ''' <summary>
    ''' A KryptonCheckSet links its member check buttons so that checking one unchecks the
    ''' others. Adding or removing a view button therefore also means updating the set's
    ''' membership.
    ''' </summary>
    Friend WithEvents CheckSet As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents btnStampa As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnResetCOM As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblUdmTemp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTemperature As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTemperature As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CheckButtonStatoFusibili As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents buttonSpecLog As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents buttonSpecTabella As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents dgvSlave As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ColAddr As DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As DataGridViewTextBoxColumn
    Friend WithEvents ColDimensione As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A button column raises no Click event of its own. Clicks arrive through the grid's cell
    ''' events, where a header click gives a RowIndex of -1 and must be ignored.
    ''' </summary>
    Friend WithEvents ColScriviValore As DataGridViewButtonColumn
    Friend WithEvents btnPause As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnClear As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TimerIEC As System.Windows.Forms.Timer
    Friend WithEvents lblInputs As System.Windows.Forms.Label
    Friend WithEvents lblValInputs As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every control here, this box may only be changed on the UI thread. Text coming from
    ''' another thread has to be marshalled with Invoke or BeginInvoke first.
    ''' </summary>
    Friend WithEvents rtbLogSeriale As System.Windows.Forms.RichTextBox
    Friend WithEvents TimerLog As System.Windows.Forms.Timer
    Friend WithEvents tsmCambiaParità As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAbilitazioneScrittura As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckButtonInfoScheda As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonUserMemory As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tsmSogliaCorrente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmSogliaTensione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeSplitContainerVertical As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents PictureBoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents dgvInputs As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmCalibrazioneCorrenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmGestioneTLG0404 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerTesti = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLog = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIEC = New System.Windows.Forms.Timer(Me.components)
        Me.VelteRa_Manager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListIcone32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.CheckSet = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip()
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSogliaCorrente = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSogliaTensione = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmCambiaParità = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmAbilitazioneScrittura = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmCalibrazioneCorrenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmGestioneTLG0404 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmEsci = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmVisualizza = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmStruttura = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmParametri = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOpzioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTema = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaOffice2010Blue = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaOffice2010Silver = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaOffice2010Black = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTemaSparkleOrange = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaSparklePurple = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaSparkleBlue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTemaProfessionalSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaProfessionalOffice2003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLinguaPC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItaliano = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInglese = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPolacco = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTedesco = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmIcone = New System.Windows.Forms.ToolStripMenuItem()
        Me.tscIcone = New System.Windows.Forms.ToolStripComboBox()
        Me.tsmQuestion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssLabelStato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelFlag = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssIcone = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssTema = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelCOM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelPrincipale = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnStampa = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnResetCOM = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblTemperature = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTemperature = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUdmTemp = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBoxLogo = New System.Windows.Forms.PictureBox()
        Me.MainSplitContainerHorizontal = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.GroupLeft = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.buttonSpecLeftRight = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.TreeSplitContainerVertical = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.TreeViewStruttura = New System.Windows.Forms.TreeView()
        Me.dgvInputs = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainSplitContainerVertical = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.GroupRightTop = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.CheckButtonInstCurr = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonRMSCurr = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonGuadagnoCurr = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonOffsetCurr = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonParametri = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonStatoFusibili = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonUserMemory = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonInfoScheda = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.lblInputs = New System.Windows.Forms.Label()
        Me.lblValInputs = New System.Windows.Forms.Label()
        Me.GroupRightBottom = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.buttonSpecUpDown = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.buttonSpecLog = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.buttonSpecTabella = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPause = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvSlave = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSimbolico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDimensione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColScriviValore = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.rtbLogSeriale = New System.Windows.Forms.RichTextBox()
        Me.MenuStripMain.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.PanelPrincipale.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerTesti, TimerLog, TimerIEC (TimerIEC counts the IEC101 refresh down in seconds)
        '
        Me.TimerTesti.Interval = 250
        Me.TimerLog.Interval = 50
        Me.TimerIEC.Interval = 1000
        '
        'ImageListIcone32x32
        '
        Me.ImageListIcone32x32.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListIcone32x32.ImageSize = New System.Drawing.Size(32, 32)
        '
        'MenuStripMain
        '
        Me.MenuStripMain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmVisualizza, Me.tsmOpzioni, Me.tsmQuestion})
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSogliaCorrente, Me.tsmSogliaTensione, Me.ToolStripSeparator3, Me.tsmCambiaParità, Me.ToolStripSeparator1, Me.tsmAbilitazioneScrittura, Me.ToolStripSeparator2, Me.tsmCalibrazioneCorrenti, Me.ToolStripSeparator4, Me.tsmGestioneTLG0404, Me.ToolStripSeparator5, Me.tsmEsci})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Text = "&File"
        Me.tsmSogliaCorrente.Name = "tsmSogliaCorrente"
        Me.tsmSogliaTensione.Name = "tsmSogliaTensione"
        Me.tsmCambiaParità.Name = "tsmCambiaParità"
        Me.tsmAbilitazioneScrittura.Name = "tsmAbilitazioneScrittura"
        Me.tsmCalibrazioneCorrenti.Name = "tsmCalibrazioneCorrenti"
        Me.tsmGestioneTLG0404.Name = "tsmGestioneTLG0404"
        Me.tsmEsci.Name = "tsmEsci"
        Me.tsmVisualizza.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmStruttura, Me.tsmParametri})
        Me.tsmVisualizza.Name = "tsmVisualizza"
        Me.tsmStruttura.Checked = True
        Me.tsmStruttura.Name = "tsmStruttura"
        Me.tsmParametri.Checked = True
        Me.tsmParametri.Name = "tsmParametri"
        Me.tsmOpzioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTema, Me.tsmLinguaPC, Me.tsmIcone})
        Me.tsmOpzioni.Name = "tsmOpzioni"
        Me.tsmTema.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTemaOffice2010Blue, Me.tsmTemaOffice2010Silver, Me.tsmTemaOffice2010Black, Me.ToolStripSeparator54, Me.tsmTemaSparkleOrange, Me.tsmTemaSparklePurple, Me.tsmTemaSparkleBlue, Me.ToolStripSeparator55, Me.tsmTemaProfessionalSystem, Me.tsmTemaProfessionalOffice2003})
        Me.tsmTema.Name = "tsmTema"
        Me.tsmTemaOffice2010Blue.Name = "tsmTemaOffice2010Blue"
        Me.tsmTemaOffice2010Silver.Name = "tsmTemaOffice2010Silver"
        Me.tsmTemaOffice2010Black.Name = "tsmTemaOffice2010Black"
        Me.tsmTemaSparkleOrange.Name = "tsmTemaSparkleOrange"
        Me.tsmTemaSparklePurple.Name = "tsmTemaSparklePurple"
        Me.tsmTemaSparkleBlue.Name = "tsmTemaSparkleBlue"
        Me.tsmTemaProfessionalSystem.Name = "tsmTemaProfessionalSystem"
        Me.tsmTemaProfessionalOffice2003.Name = "tsmTemaProfessionalOffice2003"
        Me.tsmLinguaPC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItaliano, Me.tsmInglese, Me.tsmPolacco, Me.tsmTedesco})
        Me.tsmLinguaPC.Name = "tsmLinguaPC"
        Me.tsmItaliano.Name = "tsmItaliano"
        Me.tsmItaliano.Tag = "0"
        Me.tsmInglese.Name = "tsmInglese"
        Me.tsmInglese.Tag = "1"
        Me.tsmPolacco.Name = "tsmPolacco"
        Me.tsmPolacco.Tag = "2"
        Me.tsmTedesco.Name = "tsmTedesco"
        Me.tsmTedesco.Tag = "3"
        Me.tsmIcone.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscIcone})
        Me.tsmIcone.Name = "tsmIcone"
        Me.tscIcone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscIcone.Name = "tscIcone"
        Me.tsmQuestion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHelp, Me.ToolStripSeparator45, Me.tsmInfo})
        Me.tsmQuestion.Name = "tsmQuestion"
        Me.tsmQuestion.Text = "&?"
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmInfo.Name = "tsmInfo"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelStato, Me.ToolStripStatusLabel13, Me.tssLabelFlag, Me.ToolStripStatusLabel15, Me.tssIcone, Me.ToolStripStatusLabel1, Me.tssTema, Me.ToolStripStatusLabel2, Me.tssLabelCOM})
        Me.StatusStrip.Name = "StatusStrip"
        Me.tssLabelStato.Name = "tssLabelStato"
        Me.tssLabelStato.Spring = True
        Me.tssLabelStato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel13.Text = "|"
        Me.tssLabelFlag.Name = "tssLabelFlag"
        Me.ToolStripStatusLabel15.Text = "|"
        Me.tssIcone.Name = "tssIcone"
        Me.ToolStripStatusLabel1.Text = "|"
        Me.tssTema.Name = "tssTema"
        Me.ToolStripStatusLabel2.Text = "|"
        Me.tssLabelCOM.Name = "tssLabelCOM"
        '
        'PanelPrincipale: the stop, print and reset buttons and the temperature box above the split view
        '
        Me.PanelPrincipale.Controls.Add(Me.MainSplitContainerHorizontal)
        Me.PanelPrincipale.Controls.Add(Me.btnAnnulla)
        Me.PanelPrincipale.Controls.Add(Me.btnStampa)
        Me.PanelPrincipale.Controls.Add(Me.btnResetCOM)
        Me.PanelPrincipale.Controls.Add(Me.lblTemperature)
        Me.PanelPrincipale.Controls.Add(Me.txtTemperature)
        Me.PanelPrincipale.Controls.Add(Me.lblUdmTemp)
        Me.PanelPrincipale.Controls.Add(Me.PictureBoxLogo)
        Me.PanelPrincipale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPrincipale.Name = "PanelPrincipale"
        Me.PanelPrincipale.Padding = New System.Windows.Forms.Padding(0, 56, 0, 0)
        Me.btnAnnulla.Location = New System.Drawing.Point(8, 6)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(150, 44)
        Me.btnAnnulla.Values.Text = "Stop [F4]"
        Me.btnStampa.Location = New System.Drawing.Point(166, 6)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(150, 44)
        Me.btnResetCOM.Location = New System.Drawing.Point(324, 6)
        Me.btnResetCOM.Name = "btnResetCOM"
        Me.btnResetCOM.Size = New System.Drawing.Size(150, 44)
        Me.btnResetCOM.Values.Text = "Reset COM [F2]"
        Me.btnResetCOM.Visible = False
        Me.lblTemperature.AutoSize = False
        Me.lblTemperature.Location = New System.Drawing.Point(490, 16)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(130, 24)
        Me.lblTemperature.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.txtTemperature.Location = New System.Drawing.Point(624, 16)
        Me.txtTemperature.MaxLength = 3
        Me.txtTemperature.Name = "txtTemperature"
        Me.txtTemperature.Size = New System.Drawing.Size(50, 24)
        Me.txtTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUdmTemp.Location = New System.Drawing.Point(678, 18)
        Me.lblUdmTemp.Name = "lblUdmTemp"
        Me.lblUdmTemp.Values.Text = "^C"
        Me.PictureBoxLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxLogo.Image = My.Resources.Connect32
        Me.PictureBoxLogo.Location = New System.Drawing.Point(1108, 6)
        Me.PictureBoxLogo.Name = "PictureBoxLogo"
        Me.PictureBoxLogo.Size = New System.Drawing.Size(44, 44)
        Me.PictureBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'MainSplitContainerHorizontal: structure on the left, readings on the right (shown while online)
        '
        Me.MainSplitContainerHorizontal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainerHorizontal.Name = "MainSplitContainerHorizontal"
        Me.MainSplitContainerHorizontal.Panel1.Controls.Add(Me.GroupLeft)
        Me.MainSplitContainerHorizontal.Panel2.Controls.Add(Me.MainSplitContainerVertical)
        Me.MainSplitContainerHorizontal.Size = New System.Drawing.Size(1160, 640)
        Me.MainSplitContainerHorizontal.SplitterDistance = 320
        Me.MainSplitContainerHorizontal.Panel1MinSize = 100
        Me.MainSplitContainerHorizontal.Visible = False
        '
        'GroupLeft
        '
        Me.GroupLeft.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.buttonSpecLeftRight})
        Me.GroupLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupLeft.Name = "GroupLeft"
        Me.GroupLeft.Panel.Controls.Add(Me.TreeSplitContainerVertical)
        Me.buttonSpecLeftRight.Text = "<>"
        Me.TreeSplitContainerVertical.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeSplitContainerVertical.Name = "TreeSplitContainerVertical"
        Me.TreeSplitContainerVertical.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TreeSplitContainerVertical.Panel1.Controls.Add(Me.TreeViewStruttura)
        Me.TreeSplitContainerVertical.Panel2.Controls.Add(Me.dgvInputs)
        Me.TreeSplitContainerVertical.Size = New System.Drawing.Size(320, 610)
        Me.TreeSplitContainerVertical.SplitterDistance = 500
        Me.TreeViewStruttura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewStruttura.HideSelection = False
        Me.TreeViewStruttura.ImageIndex = 0
        Me.TreeViewStruttura.ImageList = Me.ImageListIcone32x32
        Me.TreeViewStruttura.Name = "TreeViewStruttura"
        Me.TreeViewStruttura.SelectedImageIndex = 1
        '
        'dgvInputs: the line and inputs of each slave in multidrop
        '
        Me.dgvInputs.AllowUserToAddRows = False
        Me.dgvInputs.AllowUserToDeleteRows = False
        Me.dgvInputs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvInputs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.ColCOM, Me.DataGridViewTextBoxColumn2})
        Me.dgvInputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInputs.Name = "dgvInputs"
        Me.dgvInputs.ReadOnly = True
        Me.dgvInputs.RowHeadersVisible = False
        Me.dgvInputs.Visible = False
        Me.DataGridViewTextBoxColumn1.FillWeight = 50
        Me.ColCOM.FillWeight = 25
        Me.ColCOM.HeaderText = "COM"
        Me.DataGridViewTextBoxColumn2.FillWeight = 25
        '
        'MainSplitContainerVertical: view buttons above, grid and log below
        '
        Me.MainSplitContainerVertical.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainerVertical.Name = "MainSplitContainerVertical"
        Me.MainSplitContainerVertical.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.MainSplitContainerVertical.Panel1.Controls.Add(Me.GroupRightTop)
        Me.MainSplitContainerVertical.Panel2.Controls.Add(Me.GroupRightBottom)
        Me.MainSplitContainerVertical.Size = New System.Drawing.Size(836, 640)
        Me.MainSplitContainerVertical.SplitterDistance = 120
        Me.GroupRightTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupRightTop.Name = "GroupRightTop"
        Me.GroupRightTop.Panel.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckButtonInstCurr, Me.CheckButtonRMSCurr, Me.CheckButtonGuadagnoCurr, Me.CheckButtonUserMemory, Me.CheckButtonParametri, Me.CheckButtonOffsetCurr, Me.CheckButtonStatoFusibili, Me.CheckButtonInfoScheda, Me.lblInputs, Me.lblValInputs})
        Me.CheckButtonInstCurr.Location = New System.Drawing.Point(6, 6)
        Me.CheckButtonInstCurr.Name = "CheckButtonInstCurr"
        Me.CheckButtonInstCurr.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonRMSCurr.Location = New System.Drawing.Point(109, 6)
        Me.CheckButtonRMSCurr.Name = "CheckButtonRMSCurr"
        Me.CheckButtonRMSCurr.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonGuadagnoCurr.Location = New System.Drawing.Point(212, 6)
        Me.CheckButtonGuadagnoCurr.Name = "CheckButtonGuadagnoCurr"
        Me.CheckButtonGuadagnoCurr.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonUserMemory.Location = New System.Drawing.Point(315, 6)
        Me.CheckButtonUserMemory.Name = "CheckButtonUserMemory"
        Me.CheckButtonUserMemory.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonUserMemory.Text = "User Memory"
        Me.CheckButtonParametri.Location = New System.Drawing.Point(418, 6)
        Me.CheckButtonParametri.Name = "CheckButtonParametri"
        Me.CheckButtonParametri.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonOffsetCurr.Location = New System.Drawing.Point(521, 6)
        Me.CheckButtonOffsetCurr.Name = "CheckButtonOffsetCurr"
        Me.CheckButtonOffsetCurr.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonStatoFusibili.Location = New System.Drawing.Point(624, 6)
        Me.CheckButtonStatoFusibili.Name = "CheckButtonStatoFusibili"
        Me.CheckButtonStatoFusibili.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonInfoScheda.Location = New System.Drawing.Point(727, 6)
        Me.CheckButtonInfoScheda.Name = "CheckButtonInfoScheda"
        Me.CheckButtonInfoScheda.Size = New System.Drawing.Size(100, 40)
        Me.CheckButtonInfoScheda.Text = "Info"
        Me.CheckSet.CheckButtons.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonCheckButton() {Me.CheckButtonInstCurr, Me.CheckButtonRMSCurr, Me.CheckButtonGuadagnoCurr, Me.CheckButtonUserMemory, Me.CheckButtonParametri, Me.CheckButtonOffsetCurr, Me.CheckButtonStatoFusibili, Me.CheckButtonInfoScheda})
        Me.CheckSet.CheckedButton = Me.CheckButtonInstCurr
        Me.lblInputs.Location = New System.Drawing.Point(6, 50)
        Me.lblInputs.Name = "lblInputs"
        Me.lblInputs.Size = New System.Drawing.Size(110, 20)
        Me.lblInputs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblValInputs.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblValInputs.Location = New System.Drawing.Point(118, 50)
        Me.lblValInputs.Name = "lblValInputs"
        Me.lblValInputs.Size = New System.Drawing.Size(700, 20)
        Me.lblValInputs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupRightBottom: the readings table, or the frame log with its save, clear and pause buttons
        '
        Me.GroupRightBottom.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.buttonSpecUpDown, Me.buttonSpecLog, Me.buttonSpecTabella})
        Me.GroupRightBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupRightBottom.Name = "GroupRightBottom"
        Me.GroupRightBottom.Panel.Controls.Add(Me.btnSave)
        Me.GroupRightBottom.Panel.Controls.Add(Me.btnClear)
        Me.GroupRightBottom.Panel.Controls.Add(Me.btnPause)
        Me.GroupRightBottom.Panel.Controls.Add(Me.dgvSlave)
        Me.GroupRightBottom.Panel.Controls.Add(Me.rtbLogSeriale)
        Me.buttonSpecUpDown.Text = "^v"
        Me.buttonSpecLog.Text = "Log"
        Me.buttonSpecTabella.Text = "Tab"
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(448, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 32)
        Me.btnSave.Visible = False
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(572, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 32)
        Me.btnClear.Visible = False
        Me.btnPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPause.Location = New System.Drawing.Point(696, 4)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(120, 32)
        Me.btnPause.Values.Image = My.Resources.Pause
        Me.btnPause.Visible = False
        '
        'dgvSlave: name, value, unit, info and the write button of column 4
        '
        Me.dgvSlave.AllowUserToAddRows = False
        Me.dgvSlave.AllowUserToDeleteRows = False
        Me.dgvSlave.AllowUserToResizeRows = False
        Me.dgvSlave.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColAddr, Me.ColSimbolico, Me.ColTipo, Me.ColDimensione, Me.ColScriviValore})
        Me.dgvSlave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSlave.MultiSelect = False
        Me.dgvSlave.Name = "dgvSlave"
        Me.dgvSlave.ReadOnly = True
        Me.dgvSlave.RowHeadersVisible = False
        Me.dgvSlave.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ColAddr.Name = "ColAddr"
        Me.ColAddr.Width = 250
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.Width = 160
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.Width = 110
        Me.ColDimensione.Name = "ColDimensione"
        Me.ColDimensione.Width = 200
        Me.ColScriviValore.Name = "ColScriviValore"
        Me.ColScriviValore.Width = 140
        Me.rtbLogSeriale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLogSeriale.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.rtbLogSeriale.Name = "rtbLogSeriale"
        Me.rtbLogSeriale.ReadOnly = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 740)
        Me.Controls.Add(Me.PanelPrincipale)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStripMain)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStripMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.PanelPrincipale.ResumeLayout(False)
        Me.PanelPrincipale.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


#End Region

    ''' <summary>
    ''' Both fields are 0 until something assigns them, so any code that restores a splitter
    ''' size from them must handle 0.
    ''' </summary>
    Private _heightUpDown As Integer
    Private _widthLeftRight As Integer

#Region " Protected Overridable Sub Dispose(ByVal disposing As Boolean) "
    ''' <summary>
    ''' Rilascia le risorse utilizzate
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The finalizer path passes disposing as False. Managed objects such as the designer's
        ' components must only be released when Dispose was called explicitly, because during
        ' finalization they may already be collected.
        If disposing Then
            ' components stays Nothing unless something assigns it. This check keeps Dispose
            ' from throwing on a form that never created a container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, after this form's own components, so KryptonForm
        ' still releases its own resources even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub
#End Region

End Class
