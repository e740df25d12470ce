<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpostazioni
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpostazioni))
        Me.PanelImpostazioni = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxSerRem = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblUdmTimeScan = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTimeScan = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTimeScan = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxCOM_Secondaria = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblCOM_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbCOM_2 = New System.Windows.Forms.ComboBox()
        Me.cmbParita_2 = New System.Windows.Forms.ComboBox()
        Me.lblBaudRate_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblParita_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbBaudRate_2 = New System.Windows.Forms.ComboBox()
        Me.GroupBoxCOM_Primaria = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblCOM_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblBaudRate_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbBaudRate_1 = New System.Windows.Forms.ComboBox()
        Me.cmbCOM_1 = New System.Windows.Forms.ComboBox()
        Me.lblParita_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbParita_1 = New System.Windows.Forms.ComboBox()
        Me.cmbProtocollo = New System.Windows.Forms.ComboBox()
        Me.lblProtocollo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIpAddr3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIpAddr2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIpAddr1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIpAddr0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPortaCOM = New System.Windows.Forms.Label()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.rbRemoto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbSeriale = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.LabelPorta = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelDot1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelDot3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelDot2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.GroupBoxConfigEmail = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtSMTP_Port = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSMTP_Port = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSMTP_Server = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSMTP_Server = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSubject = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkSMTPAuthenticationRequired = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblSMTP_Username = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSMTP_Password = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblFromEmail = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSMTP_Password = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtFromEmail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSMTP_Username = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelImpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelImpostazioni.SuspendLayout()
        CType(Me.GroupBoxSerRem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxSerRem.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSerRem.Panel.SuspendLayout()
        Me.GroupBoxSerRem.SuspendLayout()
        CType(Me.GroupBoxCOM_Secondaria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCOM_Secondaria.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCOM_Secondaria.Panel.SuspendLayout()
        Me.GroupBoxCOM_Secondaria.SuspendLayout()
        CType(Me.GroupBoxCOM_Primaria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCOM_Primaria.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCOM_Primaria.Panel.SuspendLayout()
        Me.GroupBoxCOM_Primaria.SuspendLayout()
        CType(Me.GroupBoxConfigEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxConfigEmail.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConfigEmail.Panel.SuspendLayout()
        Me.GroupBoxConfigEmail.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelImpostazioni
        '
        Me.PanelImpostazioni.Controls.Add(Me.GroupBoxSerRem)
        Me.PanelImpostazioni.Controls.Add(Me.lblInfo)
        Me.PanelImpostazioni.Controls.Add(Me.GroupBoxConfigEmail)
        Me.PanelImpostazioni.Controls.Add(Me.btnAnnulla)
        Me.PanelImpostazioni.Controls.Add(Me.btnOK)
        Me.PanelImpostazioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelImpostazioni.Location = New System.Drawing.Point(0, 0)
        Me.PanelImpostazioni.Name = "PanelImpostazioni"
        Me.PanelImpostazioni.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelImpostazioni.Size = New System.Drawing.Size(803, 311)
        Me.PanelImpostazioni.TabIndex = 0
        '
        'GroupBoxSerRem
        '
        Me.GroupBoxSerRem.Location = New System.Drawing.Point(12, 3)
        Me.GroupBoxSerRem.Name = "GroupBoxSerRem"
        '
        'GroupBoxSerRem.Panel
        '
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.lblUdmTimeScan)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.lblTimeScan)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.txtTimeScan)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.GroupBoxCOM_Secondaria)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.GroupBoxCOM_Primaria)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.cmbProtocollo)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.lblProtocollo)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.txtPort)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.txtIpAddr3)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.txtIpAddr2)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.txtIpAddr1)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.txtIpAddr0)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.lblPortaCOM)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.lblIPAddress)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.rbRemoto)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.rbSeriale)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.LabelPorta)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.LabelDot1)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.LabelDot3)
        Me.GroupBoxSerRem.Panel.Controls.Add(Me.LabelDot2)
        Me.GroupBoxSerRem.Size = New System.Drawing.Size(780, 224)
        Me.GroupBoxSerRem.TabIndex = 0
        Me.GroupBoxSerRem.Text = "Comunicazione"
        Me.GroupBoxSerRem.Values.Heading = "Comunicazione"
        Me.GroupBoxSerRem.Values.Image = CType(resources.GetObject("GroupBoxSerRem.Values.Image"), System.Drawing.Image)
        '
        'lblUdmTimeScan
        '
        Me.lblUdmTimeScan.AutoSize = False
        Me.lblUdmTimeScan.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUdmTimeScan.Location = New System.Drawing.Point(204, 47)
        Me.lblUdmTimeScan.Name = "lblUdmTimeScan"
        Me.lblUdmTimeScan.Size = New System.Drawing.Size(70, 25)
        Me.lblUdmTimeScan.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdmTimeScan.TabIndex = 4
        Me.lblUdmTimeScan.Values.Text = "msec"
        '
        'lblTimeScan
        '
        Me.lblTimeScan.AutoSize = False
        Me.lblTimeScan.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimeScan.Location = New System.Drawing.Point(4, 47)
        Me.lblTimeScan.Name = "lblTimeScan"
        Me.lblTimeScan.Size = New System.Drawing.Size(144, 25)
        Me.lblTimeScan.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimeScan.TabIndex = 2
        Me.lblTimeScan.Values.Text = "Intervallo di Scansione :"
        '
        'txtTimeScan
        '
        Me.txtTimeScan.AlwaysActive = False
        Me.txtTimeScan.Location = New System.Drawing.Point(154, 46)
        Me.txtTimeScan.Name = "txtTimeScan"
        Me.txtTimeScan.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtTimeScan.Size = New System.Drawing.Size(44, 26)
        Me.txtTimeScan.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTimeScan.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtTimeScan.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtTimeScan.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtTimeScan.StateCommon.Border.Rounding = 4
        Me.txtTimeScan.StateCommon.Border.Width = 2
        Me.txtTimeScan.TabIndex = 3
        Me.txtTimeScan.Text = "200"
        Me.txtTimeScan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxCOM_Secondaria
        '
        Me.GroupBoxCOM_Secondaria.Location = New System.Drawing.Point(533, 7)
        Me.GroupBoxCOM_Secondaria.Name = "GroupBoxCOM_Secondaria"
        '
        'GroupBoxCOM_Secondaria.Panel
        '
        Me.GroupBoxCOM_Secondaria.Panel.Controls.Add(Me.lblCOM_2)
        Me.GroupBoxCOM_Secondaria.Panel.Controls.Add(Me.cmbCOM_2)
        Me.GroupBoxCOM_Secondaria.Panel.Controls.Add(Me.cmbParita_2)
        Me.GroupBoxCOM_Secondaria.Panel.Controls.Add(Me.lblBaudRate_2)
        Me.GroupBoxCOM_Secondaria.Panel.Controls.Add(Me.lblParita_2)
        Me.GroupBoxCOM_Secondaria.Panel.Controls.Add(Me.cmbBaudRate_2)
        Me.GroupBoxCOM_Secondaria.Size = New System.Drawing.Size(235, 122)
        Me.GroupBoxCOM_Secondaria.TabIndex = 10
        Me.GroupBoxCOM_Secondaria.Text = "COM Secondaria"
        Me.GroupBoxCOM_Secondaria.Values.Heading = "COM Secondaria"
        '
        'lblCOM_2
        '
        Me.lblCOM_2.AutoSize = False
        Me.lblCOM_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM_2.Location = New System.Drawing.Point(8, 9)
        Me.lblCOM_2.Name = "lblCOM_2"
        Me.lblCOM_2.Size = New System.Drawing.Size(101, 21)
        Me.lblCOM_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM_2.TabIndex = 0
        Me.lblCOM_2.Values.Text = "COM :"
        '
        'cmbCOM_2
        '
        Me.cmbCOM_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOM_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbCOM_2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOM_2.FormattingEnabled = True
        Me.cmbCOM_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbCOM_2.Location = New System.Drawing.Point(121, 6)
        Me.cmbCOM_2.Name = "cmbCOM_2"
        Me.cmbCOM_2.Size = New System.Drawing.Size(101, 26)
        Me.cmbCOM_2.TabIndex = 1
        '
        'cmbParita_2
        '
        Me.cmbParita_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParita_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbParita_2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParita_2.FormattingEnabled = True
        Me.cmbParita_2.Items.AddRange(New Object() {"NO_PARITY", "EVEN_PARITY", "ODD_PARITY"})
        Me.cmbParita_2.Location = New System.Drawing.Point(121, 66)
        Me.cmbParita_2.Name = "cmbParita_2"
        Me.cmbParita_2.Size = New System.Drawing.Size(101, 26)
        Me.cmbParita_2.TabIndex = 5
        '
        'lblBaudRate_2
        '
        Me.lblBaudRate_2.AutoSize = False
        Me.lblBaudRate_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblBaudRate_2.Location = New System.Drawing.Point(8, 39)
        Me.lblBaudRate_2.Name = "lblBaudRate_2"
        Me.lblBaudRate_2.Size = New System.Drawing.Size(101, 21)
        Me.lblBaudRate_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBaudRate_2.TabIndex = 2
        Me.lblBaudRate_2.Values.Text = "Baud Rate :"
        '
        'lblParita_2
        '
        Me.lblParita_2.AutoSize = False
        Me.lblParita_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblParita_2.Location = New System.Drawing.Point(8, 69)
        Me.lblParita_2.Name = "lblParita_2"
        Me.lblParita_2.Size = New System.Drawing.Size(101, 21)
        Me.lblParita_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParita_2.TabIndex = 4
        Me.lblParita_2.Values.Text = "Parità :"
        '
        'cmbBaudRate_2
        '
        Me.cmbBaudRate_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbBaudRate_2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaudRate_2.FormattingEnabled = True
        Me.cmbBaudRate_2.Items.AddRange(New Object() {"9600", "19200", "38400", "115200"})
        Me.cmbBaudRate_2.Location = New System.Drawing.Point(121, 36)
        Me.cmbBaudRate_2.Name = "cmbBaudRate_2"
        Me.cmbBaudRate_2.Size = New System.Drawing.Size(101, 26)
        Me.cmbBaudRate_2.TabIndex = 3
        '
        'GroupBoxCOM_Primaria
        '
        Me.GroupBoxCOM_Primaria.Location = New System.Drawing.Point(292, 7)
        Me.GroupBoxCOM_Primaria.Name = "GroupBoxCOM_Primaria"
        '
        'GroupBoxCOM_Primaria.Panel
        '
        Me.GroupBoxCOM_Primaria.Panel.Controls.Add(Me.lblCOM_1)
        Me.GroupBoxCOM_Primaria.Panel.Controls.Add(Me.lblBaudRate_1)
        Me.GroupBoxCOM_Primaria.Panel.Controls.Add(Me.cmbBaudRate_1)
        Me.GroupBoxCOM_Primaria.Panel.Controls.Add(Me.cmbCOM_1)
        Me.GroupBoxCOM_Primaria.Panel.Controls.Add(Me.lblParita_1)
        Me.GroupBoxCOM_Primaria.Panel.Controls.Add(Me.cmbParita_1)
        Me.GroupBoxCOM_Primaria.Size = New System.Drawing.Size(235, 122)
        Me.GroupBoxCOM_Primaria.TabIndex = 9
        Me.GroupBoxCOM_Primaria.Text = "COM Primaria"
        Me.GroupBoxCOM_Primaria.Values.Heading = "COM Primaria"
        '
        'lblCOM_1
        '
        Me.lblCOM_1.AutoSize = False
        Me.lblCOM_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM_1.Location = New System.Drawing.Point(8, 9)
        Me.lblCOM_1.Name = "lblCOM_1"
        Me.lblCOM_1.Size = New System.Drawing.Size(101, 21)
        Me.lblCOM_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM_1.TabIndex = 0
        Me.lblCOM_1.Values.Text = "COM :"
        '
        'lblBaudRate_1
        '
        Me.lblBaudRate_1.AutoSize = False
        Me.lblBaudRate_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblBaudRate_1.Location = New System.Drawing.Point(8, 39)
        Me.lblBaudRate_1.Name = "lblBaudRate_1"
        Me.lblBaudRate_1.Size = New System.Drawing.Size(101, 21)
        Me.lblBaudRate_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBaudRate_1.TabIndex = 2
        Me.lblBaudRate_1.Values.Text = "Baud Rate :"
        '
        'cmbBaudRate_1
        '
        Me.cmbBaudRate_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbBaudRate_1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaudRate_1.FormattingEnabled = True
        Me.cmbBaudRate_1.Items.AddRange(New Object() {"9600", "19200", "38400", "115200"})
        Me.cmbBaudRate_1.Location = New System.Drawing.Point(121, 36)
        Me.cmbBaudRate_1.Name = "cmbBaudRate_1"
        Me.cmbBaudRate_1.Size = New System.Drawing.Size(101, 26)
        Me.cmbBaudRate_1.TabIndex = 3
        '
        'cmbCOM_1
        '
        Me.cmbCOM_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOM_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbCOM_1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOM_1.FormattingEnabled = True
        Me.cmbCOM_1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbCOM_1.Location = New System.Drawing.Point(121, 6)
        Me.cmbCOM_1.Name = "cmbCOM_1"
        Me.cmbCOM_1.Size = New System.Drawing.Size(101, 26)
        Me.cmbCOM_1.TabIndex = 1
        '
        'lblParita_1
        '
        Me.lblParita_1.AutoSize = False
        Me.lblParita_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblParita_1.Location = New System.Drawing.Point(8, 69)
        Me.lblParita_1.Name = "lblParita_1"
        Me.lblParita_1.Size = New System.Drawing.Size(101, 21)
        Me.lblParita_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParita_1.TabIndex = 4
        Me.lblParita_1.Values.Text = "Parità :"
        '
        'cmbParita_1
        '
        Me.cmbParita_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParita_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbParita_1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParita_1.FormattingEnabled = True
        Me.cmbParita_1.Items.AddRange(New Object() {"NO_PARITY", "EVEN_PARITY", "ODD_PARITY"})
        Me.cmbParita_1.Location = New System.Drawing.Point(121, 66)
        Me.cmbParita_1.Name = "cmbParita_1"
        Me.cmbParita_1.Size = New System.Drawing.Size(101, 26)
        Me.cmbParita_1.TabIndex = 5
        '
        'cmbProtocollo
        '
        Me.cmbProtocollo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtocollo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProtocollo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProtocollo.FormattingEnabled = True
        Me.cmbProtocollo.Items.AddRange(New Object() {"KERNEL", "MODBUS", "IEC 60870-5-101"})
        Me.cmbProtocollo.Location = New System.Drawing.Point(111, 7)
        Me.cmbProtocollo.Name = "cmbProtocollo"
        Me.cmbProtocollo.Size = New System.Drawing.Size(161, 26)
        Me.cmbProtocollo.TabIndex = 1
        '
        'lblProtocollo
        '
        Me.lblProtocollo.AutoSize = False
        Me.lblProtocollo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblProtocollo.Location = New System.Drawing.Point(4, 8)
        Me.lblProtocollo.Name = "lblProtocollo"
        Me.lblProtocollo.Size = New System.Drawing.Size(101, 25)
        Me.lblProtocollo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblProtocollo.TabIndex = 0
        Me.lblProtocollo.Values.Text = "Protocollo :"
        '
        'txtPort
        '
        Me.txtPort.AlwaysActive = False
        Me.txtPort.Location = New System.Drawing.Point(606, 141)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtPort.Size = New System.Drawing.Size(151, 26)
        Me.txtPort.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPort.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtPort.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtPort.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtPort.StateCommon.Border.Rounding = 4
        Me.txtPort.StateCommon.Border.Width = 2
        Me.txtPort.TabIndex = 19
        Me.txtPort.Text = "2101"
        Me.txtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIpAddr3
        '
        Me.txtIpAddr3.AlwaysActive = False
        Me.txtIpAddr3.Location = New System.Drawing.Point(462, 141)
        Me.txtIpAddr3.Name = "txtIpAddr3"
        Me.txtIpAddr3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtIpAddr3.Size = New System.Drawing.Size(44, 26)
        Me.txtIpAddr3.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIpAddr3.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr3.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr3.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtIpAddr3.StateCommon.Border.Rounding = 4
        Me.txtIpAddr3.StateCommon.Border.Width = 2
        Me.txtIpAddr3.TabIndex = 17
        Me.txtIpAddr3.Text = "120"
        Me.txtIpAddr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIpAddr2
        '
        Me.txtIpAddr2.AlwaysActive = False
        Me.txtIpAddr2.Location = New System.Drawing.Point(406, 141)
        Me.txtIpAddr2.Name = "txtIpAddr2"
        Me.txtIpAddr2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtIpAddr2.Size = New System.Drawing.Size(44, 26)
        Me.txtIpAddr2.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIpAddr2.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr2.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr2.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtIpAddr2.StateCommon.Border.Rounding = 4
        Me.txtIpAddr2.StateCommon.Border.Width = 2
        Me.txtIpAddr2.TabIndex = 15
        Me.txtIpAddr2.Text = "1"
        Me.txtIpAddr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIpAddr1
        '
        Me.txtIpAddr1.AlwaysActive = False
        Me.txtIpAddr1.Location = New System.Drawing.Point(349, 141)
        Me.txtIpAddr1.Name = "txtIpAddr1"
        Me.txtIpAddr1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtIpAddr1.Size = New System.Drawing.Size(44, 26)
        Me.txtIpAddr1.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIpAddr1.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr1.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtIpAddr1.StateCommon.Border.Rounding = 4
        Me.txtIpAddr1.StateCommon.Border.Width = 2
        Me.txtIpAddr1.TabIndex = 13
        Me.txtIpAddr1.Text = "168"
        Me.txtIpAddr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIpAddr0
        '
        Me.txtIpAddr0.AlwaysActive = False
        Me.txtIpAddr0.Location = New System.Drawing.Point(292, 141)
        Me.txtIpAddr0.Name = "txtIpAddr0"
        Me.txtIpAddr0.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtIpAddr0.Size = New System.Drawing.Size(44, 26)
        Me.txtIpAddr0.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIpAddr0.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr0.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtIpAddr0.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtIpAddr0.StateCommon.Border.Rounding = 4
        Me.txtIpAddr0.StateCommon.Border.Width = 2
        Me.txtIpAddr0.TabIndex = 11
        Me.txtIpAddr0.Text = "192"
        Me.txtIpAddr0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPortaCOM
        '
        Me.lblPortaCOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPortaCOM.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPortaCOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPortaCOM.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortaCOM.ForeColor = System.Drawing.Color.Black
        Me.lblPortaCOM.Image = My.Resources.Resources.Porta_COM
        Me.lblPortaCOM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPortaCOM.Location = New System.Drawing.Point(111, 85)
        Me.lblPortaCOM.Name = "lblPortaCOM"
        Me.lblPortaCOM.Size = New System.Drawing.Size(163, 37)
        Me.lblPortaCOM.TabIndex = 6
        Me.lblPortaCOM.Text = "Porta COM"
        Me.lblPortaCOM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIPAddress
        '
        Me.lblIPAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIPAddress.BackColor = System.Drawing.Color.Gainsboro
        Me.lblIPAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIPAddress.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.ForeColor = System.Drawing.Color.Black
        Me.lblIPAddress.Image = My.Resources.Resources.Remote
        Me.lblIPAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIPAddress.Location = New System.Drawing.Point(111, 135)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(163, 37)
        Me.lblIPAddress.TabIndex = 8
        Me.lblIPAddress.Text = "Indirizzo IP"
        Me.lblIPAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbRemoto
        '
        Me.rbRemoto.AutoSize = False
        Me.rbRemoto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRemoto.Location = New System.Drawing.Point(17, 136)
        Me.rbRemoto.Name = "rbRemoto"
        Me.rbRemoto.Size = New System.Drawing.Size(87, 37)
        Me.rbRemoto.TabIndex = 7
        Me.rbRemoto.Values.Text = "Remoto"
        '
        'rbSeriale
        '
        Me.rbSeriale.AutoSize = False
        Me.rbSeriale.Checked = True
        Me.rbSeriale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbSeriale.Location = New System.Drawing.Point(18, 85)
        Me.rbSeriale.Name = "rbSeriale"
        Me.rbSeriale.Size = New System.Drawing.Size(87, 37)
        Me.rbSeriale.TabIndex = 5
        Me.rbSeriale.Values.Text = "Seriale"
        '
        'LabelPorta
        '
        Me.LabelPorta.AutoSize = False
        Me.LabelPorta.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.LabelPorta.Location = New System.Drawing.Point(543, 144)
        Me.LabelPorta.Name = "LabelPorta"
        Me.LabelPorta.Size = New System.Drawing.Size(57, 21)
        Me.LabelPorta.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelPorta.TabIndex = 18
        Me.LabelPorta.Values.Text = "Porta :"
        '
        'LabelDot1
        '
        Me.LabelDot1.AutoSize = False
        Me.LabelDot1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.LabelDot1.Location = New System.Drawing.Point(336, 144)
        Me.LabelDot1.Name = "LabelDot1"
        Me.LabelDot1.Size = New System.Drawing.Size(13, 21)
        Me.LabelDot1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelDot1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelDot1.TabIndex = 12
        Me.LabelDot1.Values.Text = "."
        '
        'LabelDot3
        '
        Me.LabelDot3.AutoSize = False
        Me.LabelDot3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.LabelDot3.Location = New System.Drawing.Point(450, 144)
        Me.LabelDot3.Name = "LabelDot3"
        Me.LabelDot3.Size = New System.Drawing.Size(13, 21)
        Me.LabelDot3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelDot3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelDot3.TabIndex = 16
        Me.LabelDot3.Values.Text = "."
        '
        'LabelDot2
        '
        Me.LabelDot2.AutoSize = False
        Me.LabelDot2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.LabelDot2.Location = New System.Drawing.Point(393, 144)
        Me.LabelDot2.Name = "LabelDot2"
        Me.LabelDot2.Size = New System.Drawing.Size(13, 21)
        Me.LabelDot2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelDot2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.LabelDot2.TabIndex = 14
        Me.LabelDot2.Values.Text = "."
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Image = My.Resources.Resources.Info32
        Me.lblInfo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblInfo.Location = New System.Drawing.Point(20, 242)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(322, 53)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = "La Porta COM Secondaria è utilizzata solamente nella modalità MULTIDROP (Fibra Ot" & _
    "tica)"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxConfigEmail
        '
        Me.GroupBoxConfigEmail.Location = New System.Drawing.Point(12, 315)
        Me.GroupBoxConfigEmail.Name = "GroupBoxConfigEmail"
        '
        'GroupBoxConfigEmail.Panel
        '
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSMTP_Port)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSMTP_Port)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSMTP_Server)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSMTP_Server)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSubject)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSubject)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.chkSMTPAuthenticationRequired)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSMTP_Username)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSMTP_Password)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblFromEmail)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSMTP_Password)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtFromEmail)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSMTP_Username)
        Me.GroupBoxConfigEmail.Size = New System.Drawing.Size(529, 212)
        Me.GroupBoxConfigEmail.TabIndex = 1
        Me.GroupBoxConfigEmail.Text = "Configurazione Email"
        Me.GroupBoxConfigEmail.Values.Heading = "Configurazione Email"
        Me.GroupBoxConfigEmail.Values.Image = CType(resources.GetObject("GroupBoxConfigEmail.Values.Image"), System.Drawing.Image)
        Me.GroupBoxConfigEmail.Visible = False
        '
        'txtSMTP_Port
        '
        Me.txtSMTP_Port.AlwaysActive = False
        Me.txtSMTP_Port.Location = New System.Drawing.Point(143, 8)
        Me.txtSMTP_Port.Name = "txtSMTP_Port"
        Me.txtSMTP_Port.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.txtSMTP_Port.Size = New System.Drawing.Size(149, 26)
        Me.txtSMTP_Port.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSMTP_Port.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtSMTP_Port.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.txtSMTP_Port.StateCommon.Border.GraphicsHint = ComponentFactory.Krypton.Toolkit.PaletteGraphicsHint.AntiAlias
        Me.txtSMTP_Port.StateCommon.Border.Rounding = 4
        Me.txtSMTP_Port.StateCommon.Border.Width = 2
        Me.txtSMTP_Port.TabIndex = 22
        Me.txtSMTP_Port.Text = "25"
        Me.txtSMTP_Port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSMTP_Port
        '
        Me.lblSMTP_Port.AutoSize = False
        Me.lblSMTP_Port.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMTP_Port.Location = New System.Drawing.Point(19, 11)
        Me.lblSMTP_Port.Name = "lblSMTP_Port"
        Me.lblSMTP_Port.Size = New System.Drawing.Size(118, 21)
        Me.lblSMTP_Port.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTP_Port.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTP_Port.TabIndex = 0
        Me.lblSMTP_Port.Values.Text = "SMTP Port : "
        '
        'lblSMTP_Server
        '
        Me.lblSMTP_Server.AutoSize = False
        Me.lblSMTP_Server.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMTP_Server.Location = New System.Drawing.Point(19, 37)
        Me.lblSMTP_Server.Name = "lblSMTP_Server"
        Me.lblSMTP_Server.Size = New System.Drawing.Size(118, 21)
        Me.lblSMTP_Server.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTP_Server.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTP_Server.TabIndex = 3
        Me.lblSMTP_Server.Values.Text = "SMTP Server : "
        '
        'txtSMTP_Server
        '
        Me.txtSMTP_Server.Location = New System.Drawing.Point(143, 38)
        Me.txtSMTP_Server.MaxLength = 50
        Me.txtSMTP_Server.Name = "txtSMTP_Server"
        Me.txtSMTP_Server.Size = New System.Drawing.Size(352, 20)
        Me.txtSMTP_Server.TabIndex = 4
        Me.txtSMTP_Server.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = False
        Me.lblSubject.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSubject.Location = New System.Drawing.Point(19, 143)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(118, 21)
        Me.lblSubject.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubject.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubject.TabIndex = 11
        Me.lblSubject.Values.Text = "Oggetto : "
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(143, 143)
        Me.txtSubject.MaxLength = 50
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(352, 20)
        Me.txtSubject.TabIndex = 12
        Me.txtSubject.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSMTPAuthenticationRequired
        '
        Me.chkSMTPAuthenticationRequired.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkSMTPAuthenticationRequired.Location = New System.Drawing.Point(298, 11)
        Me.chkSMTPAuthenticationRequired.Name = "chkSMTPAuthenticationRequired"
        Me.chkSMTPAuthenticationRequired.Size = New System.Drawing.Size(197, 20)
        Me.chkSMTPAuthenticationRequired.TabIndex = 2
        Me.chkSMTPAuthenticationRequired.Text = "SMTP : Autenticazione Richiesta"
        Me.chkSMTPAuthenticationRequired.Values.Text = "SMTP : Autenticazione Richiesta"
        '
        'lblSMTP_Username
        '
        Me.lblSMTP_Username.AutoSize = False
        Me.lblSMTP_Username.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMTP_Username.Location = New System.Drawing.Point(19, 64)
        Me.lblSMTP_Username.Name = "lblSMTP_Username"
        Me.lblSMTP_Username.Size = New System.Drawing.Size(118, 21)
        Me.lblSMTP_Username.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTP_Username.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTP_Username.TabIndex = 5
        Me.lblSMTP_Username.Values.Text = "SMTP Username : "
        '
        'lblSMTP_Password
        '
        Me.lblSMTP_Password.AutoSize = False
        Me.lblSMTP_Password.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMTP_Password.Location = New System.Drawing.Point(19, 90)
        Me.lblSMTP_Password.Name = "lblSMTP_Password"
        Me.lblSMTP_Password.Size = New System.Drawing.Size(118, 21)
        Me.lblSMTP_Password.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTP_Password.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTP_Password.TabIndex = 7
        Me.lblSMTP_Password.Values.Text = "SMTP Password : "
        '
        'lblFromEmail
        '
        Me.lblFromEmail.AutoSize = False
        Me.lblFromEmail.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFromEmail.Location = New System.Drawing.Point(19, 117)
        Me.lblFromEmail.Name = "lblFromEmail"
        Me.lblFromEmail.Size = New System.Drawing.Size(118, 21)
        Me.lblFromEmail.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFromEmail.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFromEmail.TabIndex = 9
        Me.lblFromEmail.Values.Text = "Email [DA] : "
        '
        'txtSMTP_Password
        '
        Me.txtSMTP_Password.Location = New System.Drawing.Point(143, 90)
        Me.txtSMTP_Password.MaxLength = 50
        Me.txtSMTP_Password.Name = "txtSMTP_Password"
        Me.txtSMTP_Password.Size = New System.Drawing.Size(352, 20)
        Me.txtSMTP_Password.TabIndex = 8
        Me.txtSMTP_Password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFromEmail
        '
        Me.txtFromEmail.Location = New System.Drawing.Point(143, 117)
        Me.txtFromEmail.MaxLength = 50
        Me.txtFromEmail.Name = "txtFromEmail"
        Me.txtFromEmail.Size = New System.Drawing.Size(352, 20)
        Me.txtFromEmail.TabIndex = 10
        Me.txtFromEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSMTP_Username
        '
        Me.txtSMTP_Username.Location = New System.Drawing.Point(143, 64)
        Me.txtSMTP_Username.MaxLength = 50
        Me.txtSMTP_Username.Name = "txtSMTP_Username"
        Me.txtSMTP_Username.Size = New System.Drawing.Size(352, 20)
        Me.txtSMTP_Username.TabIndex = 6
        Me.txtSMTP_Username.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(568, 242)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(214, 53)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(348, 242)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(214, 53)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmImpostazioni
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(803, 311)
        Me.Controls.Add(Me.PanelImpostazioni)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpostazioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni"
        CType(Me.PanelImpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelImpostazioni.ResumeLayout(False)
        CType(Me.GroupBoxSerRem.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSerRem.Panel.ResumeLayout(False)
        Me.GroupBoxSerRem.Panel.PerformLayout()
        CType(Me.GroupBoxSerRem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSerRem.ResumeLayout(False)
        CType(Me.GroupBoxCOM_Secondaria.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCOM_Secondaria.Panel.ResumeLayout(False)
        CType(Me.GroupBoxCOM_Secondaria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCOM_Secondaria.ResumeLayout(False)
        CType(Me.GroupBoxCOM_Primaria.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCOM_Primaria.Panel.ResumeLayout(False)
        CType(Me.GroupBoxCOM_Primaria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCOM_Primaria.ResumeLayout(False)
        CType(Me.GroupBoxConfigEmail.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfigEmail.Panel.ResumeLayout(False)
        Me.GroupBoxConfigEmail.Panel.PerformLayout()
        CType(Me.GroupBoxConfigEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfigEmail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelImpostazioni As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LabelPorta As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelDot3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelDot2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelDot1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbRemoto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSeriale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GroupBoxConfigEmail As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkSMTPAuthenticationRequired As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSMTP_Username As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSMTP_Password As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFromEmail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSMTP_Password As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFromEmail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSMTP_Username As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxSerRem As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblSubject As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSMTP_Server As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSMTP_Server As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCOM_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbCOM_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudRate_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblPortaCOM As System.Windows.Forms.Label
    Friend WithEvents lblSMTP_Port As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents txtIpAddr0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents txtIpAddr1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents txtIpAddr3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents txtIpAddr2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents txtPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents txtSMTP_Port As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbProtocollo As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtocollo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbParita_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblParita_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxCOM_Secondaria As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblCOM_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbCOM_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParita_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblParita_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbBaudRate_2 As System.Windows.Forms.ComboBox
    Private WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCOM_Primaria As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblUdmTimeScan As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimeScan As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents txtTimeScan As ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
