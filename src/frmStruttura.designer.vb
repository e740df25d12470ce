<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmStruttura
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStruttura))
        Me.PanelRichiesta = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblMessaggio_6 = New System.Windows.Forms.Label()
        Me.lblMessaggio_5 = New System.Windows.Forms.Label()
        Me.lblMessaggio_4 = New System.Windows.Forms.Label()
        Me.lblMessaggio_3 = New System.Windows.Forms.Label()
        Me.lblMessaggio_2 = New System.Windows.Forms.Label()
        Me.lblMessaggio_1 = New System.Windows.Forms.Label()
        Me.GroupBoxNumCanali = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblNumCanali_16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumCanali_09 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_16 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_10 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_15 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_11 = New System.Windows.Forms.ComboBox()
        Me.lblNumCanali_09 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumCanali_14 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_12 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_13 = New System.Windows.Forms.ComboBox()
        Me.lblNumCanali_08 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_07 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_06 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_05 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_04 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_03 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCanali_02 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumCanali_01 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_08 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_02 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_07 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_03 = New System.Windows.Forms.ComboBox()
        Me.lblNumCanali_01 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumCanali_06 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_04 = New System.Windows.Forms.ComboBox()
        Me.cmbNumCanali_05 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoSlave = New System.Windows.Forms.ComboBox()
        Me.lblTipoSlave = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbAddrFirstSlave = New System.Windows.Forms.ComboBox()
        Me.lblAddrFirstSlave = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumSlave = New System.Windows.Forms.ComboBox()
        Me.lblNumSlave = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        CType(Me.PanelRichiesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRichiesta.SuspendLayout()
        CType(Me.GroupBoxNumCanali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxNumCanali.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxNumCanali.Panel.SuspendLayout()
        Me.GroupBoxNumCanali.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelRichiesta
        '
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio_6)
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio_5)
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio_4)
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio_3)
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio_2)
        Me.PanelRichiesta.Controls.Add(Me.lblMessaggio_1)
        Me.PanelRichiesta.Controls.Add(Me.GroupBoxNumCanali)
        Me.PanelRichiesta.Controls.Add(Me.cmbTipoSlave)
        Me.PanelRichiesta.Controls.Add(Me.lblTipoSlave)
        Me.PanelRichiesta.Controls.Add(Me.cmbAddrFirstSlave)
        Me.PanelRichiesta.Controls.Add(Me.lblAddrFirstSlave)
        Me.PanelRichiesta.Controls.Add(Me.cmbNumSlave)
        Me.PanelRichiesta.Controls.Add(Me.lblNumSlave)
        Me.PanelRichiesta.Controls.Add(Me.btnAnnulla)
        Me.PanelRichiesta.Controls.Add(Me.btnOK)
        Me.PanelRichiesta.Controls.Add(Me.picSfondo)
        Me.PanelRichiesta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRichiesta.Location = New System.Drawing.Point(0, 0)
        Me.PanelRichiesta.Name = "PanelRichiesta"
        Me.PanelRichiesta.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelRichiesta.Size = New System.Drawing.Size(769, 250)
        Me.PanelRichiesta.TabIndex = 0
        '
        'lblMessaggio_6
        '
        Me.lblMessaggio_6.BackColor = System.Drawing.Color.GreenYellow
        Me.lblMessaggio_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio_6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio_6.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio_6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio_6.Location = New System.Drawing.Point(12, 223)
        Me.lblMessaggio_6.Name = "lblMessaggio_6"
        Me.lblMessaggio_6.Size = New System.Drawing.Size(295, 22)
        Me.lblMessaggio_6.TabIndex = 11
        Me.lblMessaggio_6.Text = "General Interrogation Interval = 30 sec."
        Me.lblMessaggio_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessaggio_5
        '
        Me.lblMessaggio_5.BackColor = System.Drawing.Color.GreenYellow
        Me.lblMessaggio_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio_5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio_5.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio_5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio_5.Location = New System.Drawing.Point(12, 201)
        Me.lblMessaggio_5.Name = "lblMessaggio_5"
        Me.lblMessaggio_5.Size = New System.Drawing.Size(295, 22)
        Me.lblMessaggio_5.TabIndex = 10
        Me.lblMessaggio_5.Text = "Common Addr. Size       = 1 Byte"
        Me.lblMessaggio_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessaggio_4
        '
        Me.lblMessaggio_4.BackColor = System.Drawing.Color.GreenYellow
        Me.lblMessaggio_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio_4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio_4.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio_4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio_4.Location = New System.Drawing.Point(12, 179)
        Me.lblMessaggio_4.Name = "lblMessaggio_4"
        Me.lblMessaggio_4.Size = New System.Drawing.Size(295, 22)
        Me.lblMessaggio_4.TabIndex = 9
        Me.lblMessaggio_4.Text = "IOA Size                = 2 Byte"
        Me.lblMessaggio_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessaggio_3
        '
        Me.lblMessaggio_3.BackColor = System.Drawing.Color.GreenYellow
        Me.lblMessaggio_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio_3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio_3.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio_3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio_3.Location = New System.Drawing.Point(12, 157)
        Me.lblMessaggio_3.Name = "lblMessaggio_3"
        Me.lblMessaggio_3.Size = New System.Drawing.Size(295, 22)
        Me.lblMessaggio_3.TabIndex = 8
        Me.lblMessaggio_3.Text = "COT Size                = 1 Byte"
        Me.lblMessaggio_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessaggio_2
        '
        Me.lblMessaggio_2.BackColor = System.Drawing.Color.GreenYellow
        Me.lblMessaggio_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio_2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio_2.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio_2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio_2.Location = New System.Drawing.Point(12, 135)
        Me.lblMessaggio_2.Name = "lblMessaggio_2"
        Me.lblMessaggio_2.Size = New System.Drawing.Size(295, 22)
        Me.lblMessaggio_2.TabIndex = 7
        Me.lblMessaggio_2.Text = "Link Address Size       = 1 Byte"
        Me.lblMessaggio_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessaggio_1
        '
        Me.lblMessaggio_1.BackColor = System.Drawing.Color.GreenYellow
        Me.lblMessaggio_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio_1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio_1.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio_1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio_1.Location = New System.Drawing.Point(12, 113)
        Me.lblMessaggio_1.Name = "lblMessaggio_1"
        Me.lblMessaggio_1.Size = New System.Drawing.Size(295, 22)
        Me.lblMessaggio_1.TabIndex = 6
        Me.lblMessaggio_1.Text = "Data Link Mode          = UNBALANCED"
        Me.lblMessaggio_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxNumCanali
        '
        Me.GroupBoxNumCanali.Location = New System.Drawing.Point(315, 16)
        Me.GroupBoxNumCanali.Name = "GroupBoxNumCanali"
        '
        'GroupBoxNumCanali.Panel
        '
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_16)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_15)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_14)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_13)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_12)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_11)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_10)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_09)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_16)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_10)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_15)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_11)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_09)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_14)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_12)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_13)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_08)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_07)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_06)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_05)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_04)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_03)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_02)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_01)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_08)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_02)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_07)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_03)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.lblNumCanali_01)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_06)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_04)
        Me.GroupBoxNumCanali.Panel.Controls.Add(Me.cmbNumCanali_05)
        Me.GroupBoxNumCanali.Size = New System.Drawing.Size(446, 172)
        Me.GroupBoxNumCanali.TabIndex = 12
        Me.GroupBoxNumCanali.Text = "Numero di Canali :"
        Me.GroupBoxNumCanali.Values.Heading = "Numero di Canali :"
        '
        'lblNumCanali_16
        '
        Me.lblNumCanali_16.AutoSize = False
        Me.lblNumCanali_16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_16.Location = New System.Drawing.Point(332, 110)
        Me.lblNumCanali_16.Name = "lblNumCanali_16"
        Me.lblNumCanali_16.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_16.TabIndex = 30
        Me.lblNumCanali_16.Values.Text = "Ch 16 :"
        '
        'lblNumCanali_15
        '
        Me.lblNumCanali_15.AutoSize = False
        Me.lblNumCanali_15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_15.Location = New System.Drawing.Point(332, 79)
        Me.lblNumCanali_15.Name = "lblNumCanali_15"
        Me.lblNumCanali_15.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_15.TabIndex = 28
        Me.lblNumCanali_15.Values.Text = "Ch 15 :"
        '
        'lblNumCanali_14
        '
        Me.lblNumCanali_14.AutoSize = False
        Me.lblNumCanali_14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_14.Location = New System.Drawing.Point(332, 48)
        Me.lblNumCanali_14.Name = "lblNumCanali_14"
        Me.lblNumCanali_14.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_14.TabIndex = 26
        Me.lblNumCanali_14.Values.Text = "Ch 14 :"
        '
        'lblNumCanali_13
        '
        Me.lblNumCanali_13.AutoSize = False
        Me.lblNumCanali_13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_13.Location = New System.Drawing.Point(332, 17)
        Me.lblNumCanali_13.Name = "lblNumCanali_13"
        Me.lblNumCanali_13.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_13.TabIndex = 24
        Me.lblNumCanali_13.Values.Text = "Ch 13 :"
        '
        'lblNumCanali_12
        '
        Me.lblNumCanali_12.AutoSize = False
        Me.lblNumCanali_12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_12.Location = New System.Drawing.Point(224, 110)
        Me.lblNumCanali_12.Name = "lblNumCanali_12"
        Me.lblNumCanali_12.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_12.TabIndex = 22
        Me.lblNumCanali_12.Values.Text = "Ch 12 :"
        '
        'lblNumCanali_11
        '
        Me.lblNumCanali_11.AutoSize = False
        Me.lblNumCanali_11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_11.Location = New System.Drawing.Point(224, 79)
        Me.lblNumCanali_11.Name = "lblNumCanali_11"
        Me.lblNumCanali_11.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_11.TabIndex = 20
        Me.lblNumCanali_11.Values.Text = "Ch 11 :"
        '
        'lblNumCanali_10
        '
        Me.lblNumCanali_10.AutoSize = False
        Me.lblNumCanali_10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_10.Location = New System.Drawing.Point(224, 48)
        Me.lblNumCanali_10.Name = "lblNumCanali_10"
        Me.lblNumCanali_10.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_10.TabIndex = 18
        Me.lblNumCanali_10.Values.Text = "Ch 10 :"
        '
        'cmbNumCanali_09
        '
        Me.cmbNumCanali_09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_09.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_09.FormattingEnabled = True
        Me.cmbNumCanali_09.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_09.Location = New System.Drawing.Point(274, 15)
        Me.cmbNumCanali_09.Name = "cmbNumCanali_09"
        Me.cmbNumCanali_09.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_09.TabIndex = 17
        '
        'cmbNumCanali_16
        '
        Me.cmbNumCanali_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_16.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_16.FormattingEnabled = True
        Me.cmbNumCanali_16.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_16.Location = New System.Drawing.Point(382, 108)
        Me.cmbNumCanali_16.Name = "cmbNumCanali_16"
        Me.cmbNumCanali_16.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_16.TabIndex = 31
        '
        'cmbNumCanali_10
        '
        Me.cmbNumCanali_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_10.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_10.FormattingEnabled = True
        Me.cmbNumCanali_10.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_10.Location = New System.Drawing.Point(274, 46)
        Me.cmbNumCanali_10.Name = "cmbNumCanali_10"
        Me.cmbNumCanali_10.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_10.TabIndex = 19
        '
        'cmbNumCanali_15
        '
        Me.cmbNumCanali_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_15.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_15.FormattingEnabled = True
        Me.cmbNumCanali_15.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_15.Location = New System.Drawing.Point(382, 77)
        Me.cmbNumCanali_15.Name = "cmbNumCanali_15"
        Me.cmbNumCanali_15.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_15.TabIndex = 29
        '
        'cmbNumCanali_11
        '
        Me.cmbNumCanali_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_11.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_11.FormattingEnabled = True
        Me.cmbNumCanali_11.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_11.Location = New System.Drawing.Point(274, 77)
        Me.cmbNumCanali_11.Name = "cmbNumCanali_11"
        Me.cmbNumCanali_11.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_11.TabIndex = 21
        '
        'lblNumCanali_09
        '
        Me.lblNumCanali_09.AutoSize = False
        Me.lblNumCanali_09.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_09.Location = New System.Drawing.Point(224, 17)
        Me.lblNumCanali_09.Name = "lblNumCanali_09"
        Me.lblNumCanali_09.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_09.TabIndex = 16
        Me.lblNumCanali_09.Values.Text = "Ch 9 :"
        '
        'cmbNumCanali_14
        '
        Me.cmbNumCanali_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_14.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_14.FormattingEnabled = True
        Me.cmbNumCanali_14.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_14.Location = New System.Drawing.Point(382, 46)
        Me.cmbNumCanali_14.Name = "cmbNumCanali_14"
        Me.cmbNumCanali_14.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_14.TabIndex = 27
        '
        'cmbNumCanali_12
        '
        Me.cmbNumCanali_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_12.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_12.FormattingEnabled = True
        Me.cmbNumCanali_12.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_12.Location = New System.Drawing.Point(274, 108)
        Me.cmbNumCanali_12.Name = "cmbNumCanali_12"
        Me.cmbNumCanali_12.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_12.TabIndex = 23
        '
        'cmbNumCanali_13
        '
        Me.cmbNumCanali_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_13.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_13.FormattingEnabled = True
        Me.cmbNumCanali_13.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_13.Location = New System.Drawing.Point(382, 15)
        Me.cmbNumCanali_13.Name = "cmbNumCanali_13"
        Me.cmbNumCanali_13.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_13.TabIndex = 25
        '
        'lblNumCanali_08
        '
        Me.lblNumCanali_08.AutoSize = False
        Me.lblNumCanali_08.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_08.Location = New System.Drawing.Point(116, 110)
        Me.lblNumCanali_08.Name = "lblNumCanali_08"
        Me.lblNumCanali_08.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_08.TabIndex = 14
        Me.lblNumCanali_08.Values.Text = "Ch 8 :"
        '
        'lblNumCanali_07
        '
        Me.lblNumCanali_07.AutoSize = False
        Me.lblNumCanali_07.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_07.Location = New System.Drawing.Point(116, 79)
        Me.lblNumCanali_07.Name = "lblNumCanali_07"
        Me.lblNumCanali_07.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_07.TabIndex = 12
        Me.lblNumCanali_07.Values.Text = "Ch 7 :"
        '
        'lblNumCanali_06
        '
        Me.lblNumCanali_06.AutoSize = False
        Me.lblNumCanali_06.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_06.Location = New System.Drawing.Point(116, 48)
        Me.lblNumCanali_06.Name = "lblNumCanali_06"
        Me.lblNumCanali_06.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_06.TabIndex = 10
        Me.lblNumCanali_06.Values.Text = "Ch 6 :"
        '
        'lblNumCanali_05
        '
        Me.lblNumCanali_05.AutoSize = False
        Me.lblNumCanali_05.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_05.Location = New System.Drawing.Point(116, 17)
        Me.lblNumCanali_05.Name = "lblNumCanali_05"
        Me.lblNumCanali_05.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_05.TabIndex = 8
        Me.lblNumCanali_05.Values.Text = "Ch 5 :"
        '
        'lblNumCanali_04
        '
        Me.lblNumCanali_04.AutoSize = False
        Me.lblNumCanali_04.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_04.Location = New System.Drawing.Point(8, 110)
        Me.lblNumCanali_04.Name = "lblNumCanali_04"
        Me.lblNumCanali_04.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_04.TabIndex = 6
        Me.lblNumCanali_04.Values.Text = "Ch 4 :"
        '
        'lblNumCanali_03
        '
        Me.lblNumCanali_03.AutoSize = False
        Me.lblNumCanali_03.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_03.Location = New System.Drawing.Point(8, 79)
        Me.lblNumCanali_03.Name = "lblNumCanali_03"
        Me.lblNumCanali_03.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_03.TabIndex = 4
        Me.lblNumCanali_03.Values.Text = "Ch 3 :"
        '
        'lblNumCanali_02
        '
        Me.lblNumCanali_02.AutoSize = False
        Me.lblNumCanali_02.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_02.Location = New System.Drawing.Point(8, 48)
        Me.lblNumCanali_02.Name = "lblNumCanali_02"
        Me.lblNumCanali_02.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_02.TabIndex = 2
        Me.lblNumCanali_02.Values.Text = "Ch 2 :"
        '
        'cmbNumCanali_01
        '
        Me.cmbNumCanali_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_01.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_01.FormattingEnabled = True
        Me.cmbNumCanali_01.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_01.Location = New System.Drawing.Point(58, 15)
        Me.cmbNumCanali_01.Name = "cmbNumCanali_01"
        Me.cmbNumCanali_01.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_01.TabIndex = 1
        '
        'cmbNumCanali_08
        '
        Me.cmbNumCanali_08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_08.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_08.FormattingEnabled = True
        Me.cmbNumCanali_08.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_08.Location = New System.Drawing.Point(166, 108)
        Me.cmbNumCanali_08.Name = "cmbNumCanali_08"
        Me.cmbNumCanali_08.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_08.TabIndex = 15
        '
        'cmbNumCanali_02
        '
        Me.cmbNumCanali_02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_02.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_02.FormattingEnabled = True
        Me.cmbNumCanali_02.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_02.Location = New System.Drawing.Point(58, 46)
        Me.cmbNumCanali_02.Name = "cmbNumCanali_02"
        Me.cmbNumCanali_02.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_02.TabIndex = 3
        '
        'cmbNumCanali_07
        '
        Me.cmbNumCanali_07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_07.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_07.FormattingEnabled = True
        Me.cmbNumCanali_07.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_07.Location = New System.Drawing.Point(166, 77)
        Me.cmbNumCanali_07.Name = "cmbNumCanali_07"
        Me.cmbNumCanali_07.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_07.TabIndex = 13
        '
        'cmbNumCanali_03
        '
        Me.cmbNumCanali_03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_03.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_03.FormattingEnabled = True
        Me.cmbNumCanali_03.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_03.Location = New System.Drawing.Point(58, 77)
        Me.cmbNumCanali_03.Name = "cmbNumCanali_03"
        Me.cmbNumCanali_03.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_03.TabIndex = 5
        '
        'lblNumCanali_01
        '
        Me.lblNumCanali_01.AutoSize = False
        Me.lblNumCanali_01.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumCanali_01.Location = New System.Drawing.Point(8, 17)
        Me.lblNumCanali_01.Name = "lblNumCanali_01"
        Me.lblNumCanali_01.Size = New System.Drawing.Size(50, 22)
        Me.lblNumCanali_01.TabIndex = 0
        Me.lblNumCanali_01.Values.Text = "Ch 1 :"
        '
        'cmbNumCanali_06
        '
        Me.cmbNumCanali_06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_06.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_06.FormattingEnabled = True
        Me.cmbNumCanali_06.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_06.Location = New System.Drawing.Point(166, 46)
        Me.cmbNumCanali_06.Name = "cmbNumCanali_06"
        Me.cmbNumCanali_06.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_06.TabIndex = 11
        '
        'cmbNumCanali_04
        '
        Me.cmbNumCanali_04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_04.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_04.FormattingEnabled = True
        Me.cmbNumCanali_04.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_04.Location = New System.Drawing.Point(58, 108)
        Me.cmbNumCanali_04.Name = "cmbNumCanali_04"
        Me.cmbNumCanali_04.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_04.TabIndex = 7
        '
        'cmbNumCanali_05
        '
        Me.cmbNumCanali_05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCanali_05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumCanali_05.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCanali_05.FormattingEnabled = True
        Me.cmbNumCanali_05.Items.AddRange(New Object() {"4", "8", "10", "12", "16", "20", "24", "32"})
        Me.cmbNumCanali_05.Location = New System.Drawing.Point(166, 15)
        Me.cmbNumCanali_05.Name = "cmbNumCanali_05"
        Me.cmbNumCanali_05.Size = New System.Drawing.Size(52, 26)
        Me.cmbNumCanali_05.TabIndex = 9
        '
        'cmbTipoSlave
        '
        Me.cmbTipoSlave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoSlave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTipoSlave.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoSlave.FormattingEnabled = True
        Me.cmbTipoSlave.Items.AddRange(New Object() {"ST0 - ST0HS", "ST0N", "ST1", "ST1N", "ST2", "ST2N"})
        Me.cmbTipoSlave.Location = New System.Drawing.Point(171, 17)
        Me.cmbTipoSlave.Name = "cmbTipoSlave"
        Me.cmbTipoSlave.Size = New System.Drawing.Size(136, 26)
        Me.cmbTipoSlave.TabIndex = 1
        '
        'lblTipoSlave
        '
        Me.lblTipoSlave.AutoSize = False
        Me.lblTipoSlave.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTipoSlave.Location = New System.Drawing.Point(12, 20)
        Me.lblTipoSlave.Name = "lblTipoSlave"
        Me.lblTipoSlave.Size = New System.Drawing.Size(153, 22)
        Me.lblTipoSlave.TabIndex = 0
        Me.lblTipoSlave.Values.Text = "Tipo di Slave :"
        '
        'cmbAddrFirstSlave
        '
        Me.cmbAddrFirstSlave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddrFirstSlave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAddrFirstSlave.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAddrFirstSlave.FormattingEnabled = True
        Me.cmbAddrFirstSlave.Location = New System.Drawing.Point(171, 79)
        Me.cmbAddrFirstSlave.Name = "cmbAddrFirstSlave"
        Me.cmbAddrFirstSlave.Size = New System.Drawing.Size(136, 26)
        Me.cmbAddrFirstSlave.TabIndex = 5
        '
        'lblAddrFirstSlave
        '
        Me.lblAddrFirstSlave.AutoSize = False
        Me.lblAddrFirstSlave.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblAddrFirstSlave.Location = New System.Drawing.Point(12, 82)
        Me.lblAddrFirstSlave.Name = "lblAddrFirstSlave"
        Me.lblAddrFirstSlave.Size = New System.Drawing.Size(153, 22)
        Me.lblAddrFirstSlave.TabIndex = 4
        Me.lblAddrFirstSlave.Values.Text = "Indirizzo Primo Slave :"
        '
        'cmbNumSlave
        '
        Me.cmbNumSlave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSlave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumSlave.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumSlave.FormattingEnabled = True
        Me.cmbNumSlave.Location = New System.Drawing.Point(171, 48)
        Me.cmbNumSlave.Name = "cmbNumSlave"
        Me.cmbNumSlave.Size = New System.Drawing.Size(136, 26)
        Me.cmbNumSlave.TabIndex = 3
        '
        'lblNumSlave
        '
        Me.lblNumSlave.AutoSize = False
        Me.lblNumSlave.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSlave.Location = New System.Drawing.Point(12, 51)
        Me.lblNumSlave.Name = "lblNumSlave"
        Me.lblNumSlave.Size = New System.Drawing.Size(153, 22)
        Me.lblNumSlave.TabIndex = 2
        Me.lblNumSlave.Values.Text = "Numero di Slave :"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(541, 194)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(142, 44)
        Me.btnAnnulla.TabIndex = 14
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(387, 194)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(142, 44)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(12, 113)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(295, 132)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 203
        Me.picSfondo.TabStop = False
        '
        'frmStruttura
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(769, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelRichiesta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStruttura"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x"
        CType(Me.PanelRichiesta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRichiesta.ResumeLayout(False)
        CType(Me.GroupBoxNumCanali.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxNumCanali.Panel.ResumeLayout(False)
        CType(Me.GroupBoxNumCanali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxNumCanali.ResumeLayout(False)
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelRichiesta As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblNumSlave As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumSlave As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_01 As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumCanali_01 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbAddrFirstSlave As System.Windows.Forms.ComboBox
    Friend WithEvents lblAddrFirstSlave As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbTipoSlave As System.Windows.Forms.ComboBox
    Friend WithEvents lblTipoSlave As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumCanali_03 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_02 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxNumCanali As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbNumCanali_08 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_07 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_06 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_04 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_05 As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumCanali_08 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_07 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_06 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_05 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_04 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_03 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_02 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblMessaggio_2 As System.Windows.Forms.Label
    Private WithEvents lblMessaggio_1 As System.Windows.Forms.Label
    Private WithEvents lblMessaggio_5 As System.Windows.Forms.Label
    Private WithEvents lblMessaggio_4 As System.Windows.Forms.Label
    Private WithEvents lblMessaggio_3 As System.Windows.Forms.Label
    Private WithEvents lblMessaggio_6 As System.Windows.Forms.Label
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblNumCanali_16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCanali_10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumCanali_09 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumCanali_09 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumCanali_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumCanali_13 As System.Windows.Forms.ComboBox
End Class
