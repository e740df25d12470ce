Imports System.IO.Ports
Imports System.Threading
Imports STLibrary
Imports System.ComponentModel
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit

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
