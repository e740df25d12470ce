' Runs a debug session with field slaves over serial lines or TCP in Kernel, Modbus or IEC101
' framing, and localizes the main form's menus, icons and status bar. AvviaVelteRa resets shared
' arrays and flags and starts Polling on ThreadTx. Polling opens the link, then either steps the
' IEC101 phase machine in FasiIEC or reads each row through Leggi, applying writes requested
' through FlgWrite via Scrivi. ReadAddress and WriteAddress build, log and parse frames, and
' results flow back through module fields such as ReadData, ValueDATA and LabelStato. Setting
' FlgAnnulla ends Polling through an ApplicationException, and its Finally closes the link.
Option Explicit On
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.IO.Ports
Module Funzioni_Programma
    Dim CntTimeOutTX As Long
    ''' <summary>
    ''' Expected reply length, set by whichever routine builds the frame before InvioDati runs. For
    ''' Modbus and IEC101 the wait loops stop once this many characters arrive, and FasiIEC requires
    ''' an exact match. Over Modbus TCP it counts hex digits, two per byte.
    ''' </summary>
    Dim CharToWait As Integer 'caratteri da ricevere
    ''' <summary>
    ''' Failed IEC101 exchanges since the last reset. Successes do not clear it, so errors add up
    ''' across phases until FasiIEC sees more than 3 and restarts the sequence at phase 0. Polling
    ''' zeroes it when it starts.
    ''' </summary>
    Dim CntErr As Integer
    ''' <summary>
    ''' Last value returned by ReadAddress. Leggi leaves its result here, and Polling reads this
    ''' field after calling Leggi instead of using Leggi's return value.
    ''' </summary>
    Dim ReadData As String
    ''' <summary>
    ''' Modbus TCP transaction identifier, shared by reads and writes. It is sent as four hex digits
    ''' and wraps from 65535 back to 0.
    ''' </summary>
    Dim CntRequest As Integer

#Region "GESTIONE CARATTERISTICHE PROGRAMMA"
    ''' <summary>
    ''' Loads the text table for the language in My.Settings.LinguaPC, then writes the texts into
    ''' frmMain's buttons, menus, grid headers and tree. Menu texts get a leading "&amp;", which
    ''' WinForms uses to mark the first letter as the access key. A text index missing from the file
    ''' raises KeyNotFoundException, which the Catch reports; labels set before that point keep
    ''' their new texts.
    ''' </summary>
    Public Sub AggiornaLingua(ByVal FlgAvvio As Boolean)
        ' While FlgOnLoad is set, Polling sends no requests. The Finally, or a missing file, clears it.
        FlgOnLoad = True
        Dim PathStringa As String
        ' Any value other than the three listed, including TEDESCO, selects the German file.
        Select Case My.Settings.LinguaPC
            Case IDLINGUA.ITALIANO
                PathStringa = WorkDirectory & DIRECTORY_ITA
            Case IDLINGUA.INGLESE
                PathStringa = WorkDirectory & DIRECTORY_ING
            Case IDLINGUA.POLACCO
                PathStringa = WorkDirectory & DIRECTORY_POL
            Case Else
                PathStringa = WorkDirectory & DIRECTORY_TED
        End Select

        ' A missing file leaves ResourcesLang and every label unchanged.
        If Not File.Exists(PathStringa) Then
            MessageBox.Show("The file '" & PathStringa & "' does not exists! ", "File Not Found!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOnLoad = False
            Exit Sub
        End If

        ' Encoding.Default decodes the file with the system's default code page.
        Dim srLanguage As StreamReader = New StreamReader(PathStringa, Encoding.Default)
        Try
            Dim TestoRiga As String
            Dim CntTestoServizi As Integer
            Dim CntLine As Integer
            Dim CntRidondante As Integer

            CntLine = 0
            CntRidondante = 0
            CntTestoServizi = 0

            ' The polling thread goes on reading the old texts until the new ones are complete.
            Dim NuoveRisorse As New Dictionary(Of Integer, String)

            NuoveRisorse.Clear()
            Do While Not srLanguage.EndOfStream
                TestoRiga = srLanguage.ReadLine
                ' Blank lines are skipped and take no index, so a text's key is the number of
                ' non-empty lines before it. Example: lines "A", "", "B" give keys 0 = "A" and 1 =
                ' "B".
                If TestoRiga.Length > 0 Then
                    NuoveRisorse(CntTestoServizi) = TestoRiga
                    CntTestoServizi += 1
                End If
            Loop
            ' Replacing the whole dictionary in one assignment means readers see either the full
            ' old table or the full new one.
            ResourcesLang = NuoveRisorse

            With My.Forms.frmMain
                ' Unlike the path choice, only the four listed values set a flag image; any other
                ' value leaves the previous one.
                Select Case My.Settings.LinguaPC
                    Case IDLINGUA.ITALIANO
                        .tssLabelFlag.Image = My.Resources.ITA
                    Case IDLINGUA.INGLESE
                        .tssLabelFlag.Image = My.Resources.ING
                    Case IDLINGUA.POLACCO
                        .tssLabelFlag.Image = My.Resources.POL
                    Case IDLINGUA.TEDESCO
                        .tssLabelFlag.Image = My.Resources.TED
                End Select
                ' Texts are picked by fixed index, so every language file must keep the same line
                ' order for the same labels.
                .buttonSpecTabella.Text = ResourcesLang.Item(100)
                .buttonSpecLog.Text = ResourcesLang.Item(99)
                .btnSave.Text = ResourcesLang.Item(101)
                .btnClear.Text = ResourcesLang.Item(102)
                .btnPause.Text = ResourcesLang.Item(103)
                'Menù inizializzazione COM
                .tsmSogliaCorrente.Text = "&" & ResourcesLang.Item(117)
                .tsmSogliaTensione.Text = "&" & ResourcesLang.Item(119)
                .tsmCambiaParità.Text = "&" & ResourcesLang.Item(108)
                .tsmAbilitazioneScrittura.Text = "&" & ResourcesLang.Item(114)
                .tsmCalibrazioneCorrenti.Text = "&" & ResourcesLang.Item(128)
                .tsmGestioneTLG0404.Text = "&" & ResourcesLang.Item(64)
                .tsmEsci.Text = "&" & ResourcesLang.Item(0)
                'Menu Visualizza
                .tsmVisualizza.Text = "&" & ResourcesLang.Item(74)
                .tsmStruttura.Text = "&" & ResourcesLang.Item(73)
                .tsmParametri.Text = "&" & ResourcesLang.Item(57)
                'Menu Opzioni
                .tsmTema.Text = "&" & ResourcesLang.Item(1)
                .tsmTemaOffice2010Blue.Text = "&" & ResourcesLang.Item(2)
                .tsmTemaOffice2010Silver.Text = "&" & ResourcesLang.Item(3)
                .tsmTemaOffice2010Black.Text = "&" & ResourcesLang.Item(4)
                .tsmTemaSparkleOrange.Text = "&" & ResourcesLang.Item(5)
                .tsmTemaSparklePurple.Text = "&" & ResourcesLang.Item(6)
                .tsmTemaSparkleBlue.Text = "&" & ResourcesLang.Item(7)
                .tsmTemaProfessionalSystem.Text = "&" & ResourcesLang.Item(8)
                .tsmTemaProfessionalOffice2003.Text = "&" & ResourcesLang.Item(9)
                .tsmLinguaPC.Text = "&" & ResourcesLang.Item(10)
                .tsmItaliano.Text = "&" & ResourcesLang.Item(11)
                .tsmInglese.Text = "&" & ResourcesLang.Item(12)
                .tsmPolacco.Text = "&" & ResourcesLang.Item(13)
                .tsmTedesco.Text = "&" & ResourcesLang.Item(14)
                .tsmIcone.Text = "&" & ResourcesLang.Item(16)
                .tscIcone.Items.Clear()
                .tscIcone.Items.Add(ResourcesLang.Item(17))
                .tscIcone.Items.Add(ResourcesLang.Item(18))
                ' This runs after the two items are added, so My.Settings.Icone must be 0 or 1;
                ' any other index throws, and the Catch reports it.
                .tscIcone.SelectedIndex = My.Settings.Icone
                .tsmHelp.Text = "&" & ResourcesLang.Item(19)
                .tsmInfo.Text = "&" & ResourcesLang.Item(20)
                .tsmOpzioni.Text = "&" & ResourcesLang.Item(21)

                .GroupLeft.ValuesPrimary.Heading = ResourcesLang.Item(73)
                .btnStampa.Text = ResourcesLang.Item(95)
                .lblTemperature.Text = ResourcesLang.Item(93) & " :"
                .CheckButtonRMSCurr.Text = ResourcesLang.Item(77)
                .CheckButtonStatoFusibili.Text = ResourcesLang.Item(98)
                .CheckButtonInstCurr.Text = ResourcesLang.Item(76)
                .CheckButtonGuadagnoCurr.Text = ResourcesLang.Item(78)
                .CheckButtonOffsetCurr.Text = "Offset"
                .CheckButtonParametri.Text = ResourcesLang.Item(72)

                ' Columns are addressed by position, so the grid must keep at least five columns
                ' in this order.
                .dgvSlave.Columns(0).HeaderText = ResourcesLang.Item(82)
                .dgvSlave.Columns(1).HeaderText = ResourcesLang.Item(81)
                .dgvSlave.Columns(2).HeaderText = ResourcesLang.Item(80)
                .dgvSlave.Columns(3).HeaderText = "Info"
                .dgvSlave.Columns(4).HeaderText = ResourcesLang.Item(83)

                .dgvInputs.Columns(0).HeaderText = ResourcesLang.Item(54)
                ' Column 1 of dgvInputs keeps the header it already has.
                .dgvInputs.Columns(2).HeaderText = ResourcesLang.Item(94)

                ' Runs after ResourcesLang holds the new table, so anything it reads from the
                ' table sees the new language.
                .AggiornaAlberoSelezione()
            End With
            srLanguage.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang.Item(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The reader is closed on both paths, and the Finally then clears FlgOnLoad whatever
            ' happened.
            srLanguage.Close()
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Image.FromFile for AggiornaIcone's paths: their backslashes become this system's separator,
    ''' so the icons load on Mono (where the path reaches libgdiplus as it is) as on Windows. It returns
    ''' a copy, so the file is not left locked.
    ''' </summary>
    Private Class Image
        Public Shared Function FromFile(ByVal Percorso As String) As System.Drawing.Image
            Using Immagine As System.Drawing.Image = System.Drawing.Image.FromFile(Percorso.Replace("\"c, Path.DirectorySeparatorChar))
                Return New Bitmap(Immagine)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Reloads every menu icon from the Icone_32 or Icone_16 folder under WorkDirectory and sets
    ''' the menu scaling to 32 or 16 pixels to match. Any DimIcone other than ICONE_GRANDI picks the
    ''' small set. Image here is the nested class above, which shadows System.Drawing.Image inside
    ''' this module. If a file is missing, the exception stops the sequence: icons already assigned
    ''' show the new size, and later ones keep the old.
    ''' </summary>
    Public Sub AggiornaIcone(ByVal DimIcone As Integer)
        Try
            With frmMain
                Dim DimStr As String
                DimStr = String.Empty

                If DimIcone = ICONE_GRANDI Then
                    .MenuStripMain.ImageScalingSize = New Size(32, 32)
                    DimStr = "\Icone_32"
                Else
                    .MenuStripMain.ImageScalingSize = New Size(16, 16)
                    DimStr = "\Icone_16"
                End If
                'Menu File
                .tsmFile.Image = Image.FromFile(WorkDirectory & DimStr & "\File.png")
                .tsmSogliaCorrente.Image = Image.FromFile(WorkDirectory & DimStr & "\Menu_A.png")
                .tsmSogliaTensione.Image = Image.FromFile(WorkDirectory & DimStr & "\Menu_B.png")
                .tsmCambiaParità.Image = Image.FromFile(WorkDirectory & DimStr & "\Menu_C.png")
                .tsmCalibrazioneCorrenti.Image = Image.FromFile(WorkDirectory & DimStr & "\Menu_D.png")
                .tsmAbilitazioneScrittura.Image = Image.FromFile(WorkDirectory & DimStr & "\Menu_E.png")
                .tsmGestioneTLG0404.Image = Image.FromFile(WorkDirectory & DimStr & "\DLC.png")
                .tsmEsci.Image = Image.FromFile(WorkDirectory & DimStr & "\Esci.png")
                'Menù Visualizza
                .tsmVisualizza.Image = Image.FromFile(WorkDirectory & DimStr & "\View.png")
                .tsmStruttura.Image = Image.FromFile(WorkDirectory & DimStr & "\Struttura.png")
                .tsmParametri.Image = Image.FromFile(WorkDirectory & DimStr & "\Parametri.png")
                .tsmOpzioni.Image = Image.FromFile(WorkDirectory & DimStr & "\Opzioni.png")
                'Menu Opzioni
                .tsmTema.Image = Image.FromFile(WorkDirectory & DimStr & "\Temi.png")
                .tsmTemaOffice2010Blue.Image = Image.FromFile(WorkDirectory & DimStr & "\Blue.png")
                .tsmTemaOffice2010Silver.Image = Image.FromFile(WorkDirectory & DimStr & "\Silver.png")
                .tsmTemaOffice2010Black.Image = Image.FromFile(WorkDirectory & DimStr & "\Black.png")
                .tsmTemaSparkleOrange.Image = Image.FromFile(WorkDirectory & DimStr & "\DarkOran.png")
                .tsmTemaSparklePurple.Image = Image.FromFile(WorkDirectory & DimStr & "\DarkPurp.png")
                .tsmTemaSparkleBlue.Image = Image.FromFile(WorkDirectory & DimStr & "\DarkBlue.png")
                .tsmTemaProfessionalSystem.Image = Image.FromFile(WorkDirectory & DimStr & "\System.png")
                .tsmTemaProfessionalOffice2003.Image = Image.FromFile(WorkDirectory & DimStr & "\Profes.png")
                .tsmLinguaPC.Image = Image.FromFile(WorkDirectory & DimStr & "\LinguaPC.png")
                .tsmItaliano.Image = Image.FromFile(WorkDirectory & DimStr & "\Italiano.png")
                .tsmInglese.Image = Image.FromFile(WorkDirectory & DimStr & "\Inglese.png")
                .tsmPolacco.Image = Image.FromFile(WorkDirectory & DimStr & "\Polacco.png")
                .tsmTedesco.Image = Image.FromFile(WorkDirectory & DimStr & "\Tedesco.png")
                .tsmIcone.Image = Image.FromFile(WorkDirectory & DimStr & "\Icone.png")
                ' Help.png serves both tsmQuestion and tsmHelp.
                .tsmQuestion.Image = Image.FromFile(WorkDirectory & DimStr & "\Help.png")
                .tsmHelp.Image = Image.FromFile(WorkDirectory & DimStr & "\Help.png")
                .tsmInfo.Image = Image.FromFile(WorkDirectory & DimStr & "\Info.png")
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang.Item(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the active link, the icon size and the theme in the status bar, using the current
    ''' language table. It reads only My.Settings and ResourcesLang, so it reflects whatever
    ''' settings are saved when it is called.
    ''' </summary>
    Public Sub AggiornaStatusStripMain()
        Try
            With frmMain
                If My.Settings.Ser_Rem Then
                    ' Serial: the saved port index is zero-based, so PortaComPC_1 = 2 shows "COM
                    ' 3", the same +1 that SettingPort applies to the port name. Baud rate and
                    ' parity come from lookup arrays indexed by the saved settings. The "8, 1"
                    ' text matches the eight data bits and one stop bit that SettingPort fixes.
                    .tssLabelCOM.Text = ResourcesLang.Item(15) & " = COM " & CStr(My.Settings.PortaComPC_1 + 1) & ", " & ArrayBaudRateOnLine(My.Settings.BaudRate_1) & ", " & ArrayParitaOnLine(My.Settings.Parità_1) & ", 8, 1"
                    .tssLabelCOM.Image = My.Resources.Porta_COM
                Else
                    ' TCP: the address is joined from the four saved octets, followed by the port.
                    .tssLabelCOM.Text = ResourcesLang.Item(24) & " = " & My.Settings.Ip_Addr_0 & "." & My.Settings.Ip_Addr_1 & "." & My.Settings.Ip_Addr_2 & "." & My.Settings.Ip_Addr_3 & " : " & My.Settings.Port
                    .tssLabelCOM.Image = My.Resources.Remote
                End If

                .tssIcone.Text = ResourcesLang.Item(16) & " : " & If(My.Settings.Icone = ICONE_GRANDI, ResourcesLang.Item(17), ResourcesLang.Item(18))

                Select Case My.Settings.Tema
                    Case TEMI.BLUE
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(2)
                    Case TEMI.SILVER
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(3)
                    Case TEMI.BLACK
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(4)
                    Case TEMI.SPARKLEORANGE
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(5)
                    Case TEMI.SPARKLEPURPLE
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(6)
                    Case TEMI.SPARKLEBLUE
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(7)
                    Case TEMI.SYSTEM
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(8)
                    ' The Else covers the Office 2003 theme and any value not listed above.
                    Case Else
                        .tssTema.Text = ResourcesLang.Item(1) & " : " & ResourcesLang.Item(9)
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "AVVIO DEBUG"
    ''' <summary>
    ''' Prepares a new debug session and starts it. The shared arrays are sized and cleared, and the
    ''' form's menus and panels are set for the chosen link and protocol. The control flags are
    ''' reset, and only then is Polling started on ThreadTx, because Polling tests FlgStartDebug,
    ''' FlgClose and FlgAnnulla as soon as it runs.
    ''' </summary>
    Public Sub AvviaVelteRa()

        ' Polling starts on slave 0 (NumSlaveSel = 0 below), so its channel count, just set by the
        ' structure dialog, sizes the arrays; the tree is rebuilt below before it is shown.
        RealNumChans = Num_Canali(0)

        ' ReDim Preserve keeps old values, so each array is blanked right after resizing to drop
        ' data from an earlier session.
        ReDim Preserve ValueDATA(NUM_VALORI - 1)
        For i = 0 To ValueDATA.Count - 1
            ValueDATA(i) = String.Empty
        Next

        ' One slot per IEC101 variable. FasiIEC phase 7 and ResetDataIEC index exactly 10 +
        ' ArrayNumChans(RealNumChans) entries, so this size must match them. Example: if
        ' ArrayNumChans(RealNumChans) is 8, the array has 18 entries, 0 to 17.
        ReDim Preserve ValueDATA_IEC((10 + ArrayNumChans(RealNumChans)) - 1) 'N° variabili trasmesse con 0404
        For i = 0 To ValueDATA_IEC.Count - 1
            ValueDATA_IEC(i) = String.Empty
        Next

        ' The upper bound is Num_Slave, so there are Num_Slave + 1 entries, matching Polling's
        ' loop from 0 to Num_Slave. Example: Num_Slave = 3 gives entries 0 to 3. COM_Slave = 0
        ' puts every slave on ComRS232_1 at the start.
        ReDim Preserve COM_Slave(My.Settings.Num_Slave)
        ReDim Preserve Inputs_Multidrop(My.Settings.Num_Slave)
        For i = 0 To COM_Slave.Count - 1
            COM_Slave(i) = 0
            Inputs_Multidrop(i) = String.Empty
        Next

        frmMain.AggiornaAlberoSelezione()
        frmMain.PulisciLog() 'Cancello campi visualizzati
        frmMain.AggiornaElencoDebug() 'Aggiorna elenco seriale di debug

        AggiornaStatusStripMain() 'Aggiorno informazioni sullo StatusStrip

        ' The expression reduces to Ser_Rem AndAlso Not IEC101. The threshold, parity and
        ' write-enable items, with their separators, are shown and enabled only on a serial link
        ' running Kernel or Modbus.
        frmMain.tsmSogliaCorrente.Enabled = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.tsmSogliaCorrente.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.tsmSogliaTensione.Enabled = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.tsmSogliaTensione.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.ToolStripSeparator3.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))

        frmMain.tsmCambiaParità.Enabled = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.tsmCambiaParità.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.ToolStripSeparator1.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))

        frmMain.tsmAbilitazioneScrittura.Enabled = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.tsmAbilitazioneScrittura.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))
        frmMain.ToolStripSeparator2.Visible = Not (Not My.Settings.Ser_Rem OrElse (My.Settings.Protocollo = PROT.IEC101))

        ' Multidrop gets the port-reset button and a movable splitter at 350 pixels; a single line
        ' gets a fixed splitter at 500.
        frmMain.btnResetCOM.Visible = FlgMultidrop

        frmMain.TreeSplitContainerVertical.IsSplitterFixed = Not FlgMultidrop
        frmMain.TreeSplitContainerVertical.SplitterDistance = If(FlgMultidrop, 350, 500)

        ' Session state: phase 0 starts the IEC101 sequence from the beginning, FlgWrite = 0
        ' selects plain reading in Polling, and NumSlaveSel = 0 addresses the first slave.
        FlgResetCOM = False
        FlgStartDebug = True 'Partenza Thread Tx debug
        NumSlaveSel = 0
        Fase_IEC = 0
        CntSec = 0
        FlgWrite = 0
        TimeReceivedIEC = String.Empty

        frmMain.btnPause.Text = ResourcesLang.Item(103)
        frmMain.btnPause.Values.Image = My.Resources.Pause
        FlgPause = False

        frmMain.btnAnnulla.Enabled = True 'Bottone Stop
        frmMain.MainSplitContainerHorizontal.Visible = True 'Abilito Split MDI principale
        frmMain.txtTemperature.Text = My.Settings.Temperature

        frmMain.buttonSpecLog.Checked = ButtonCheckState.Checked

        frmMain.buttonSpecTabella.Checked = ButtonCheckState.Unchecked

        frmMain.CheckButtonInstCurr.Checked = True 'Stampo valore Disponibile
        ' The fuse-state view is disabled for ST1 slaves.
        frmMain.CheckButtonStatoFusibili.Enabled = Not My.Settings.Type_Slave = TYPE.ST1

        frmMain.dgvSlave.BringToFront()

        FlgOK = False 'Inizializzo a falso FlgOK per Timer Login

        FlgClose = False 'Inizializzo a falso FlgClose per Timer Login

        FlgAnnulla = False
        'Avvio thread di scansione
        ThreadTx = New Threading.Thread(AddressOf Polling)
        ' The flags above must be set before Start, because Polling's While loop ends at once if
        ' FlgStartDebug is False or FlgClose is True.
        ThreadTx.Start()

        ' Both timers start after the thread. Further down, TimerIEC runs only for IEC101, which
        ' also labels the inputs with text 105 instead of 94.
        frmMain.TimerTesti.Enabled = True
        frmMain.TimerLog.Enabled = True

        'Inizializzo valori etichetta INPUTS e timer di scansione di eventi spontanei
        If My.Settings.Protocollo = PROT.IEC101 Then
            frmMain.lblInputs.Text = ResourcesLang.Item(105) & " :"
            frmMain.TimerIEC.Enabled = True
        Else
            frmMain.lblInputs.Text = ResourcesLang.Item(94) & " :"
            frmMain.TimerIEC.Enabled = False
        End If
    End Sub
#End Region

#Region "Funzione COM"
    ''' <summary>
    ''' Body of ThreadTx. It opens the link, then repeats passes until FlgStartDebug is cleared or
    ''' FlgClose is set. An IEC101 pass runs one FasiIEC phase every TimeScan milliseconds. A Kernel
    ''' or Modbus pass walks the rows, reading each, or performs the write, calibration or TLG0404
    ''' exchange that FlgWrite asks for. Any exception ends the thread, sets FlgClose and clears
    ''' FlgOK, and the Finally closes the port or socket.
    ''' </summary>
    Public Sub Polling()
        Dim BlockSlave As Boolean = False
        Dim TimeScadutoTX As Long = 30500
        CntTimeOutTX = Now.Ticks
        CntErr = 0
        Try
            LabelStato = ResourcesLang.Item(55)
            ' This sits inside the Try, so a port or connection that cannot open is reported
            ' through the general handler and still reaches Chiusura.
            Inizializzazione()

            While FlgStartDebug AndAlso Not FlgClose
                If FlgPause Then
                    LabelStato = ResourcesLang.Item(106) 'In Pausa
                End If

                If My.Settings.Protocollo = PROT.IEC101 Then 'GESTIONE FASI SERIALI IEC101
                    ' While paused, the phase machine stands still, but the loop still sleeps
                    ' TimeScan on each pass.
                    If Not FlgPause Then
                        FasiIEC()
                    End If
                    ' Phase 0, where the sequence starts or restarts, shows text 107 with the
                    ' phase number; any later phase shows the connected text.
                    If Fase_IEC > 0 Then
                        LabelStato = ResourcesLang.Item(61) & " " & ResourcesLang.Item(49) & " : IEC101" 'Inizializzazione IEC101
                    Else
                        LabelStato = ResourcesLang.Item(107) & " [" & Fase_IEC.ToString & "]"
                    End If
                    If FlgAnnulla Then
                        Throw New ApplicationException(ResourcesLang.Item(65))
                    End If
                    Threading.Thread.Sleep(My.Settings.TimeScan)
                Else
                    If FlgMultidrop Then 'Configurazione MODBUS MULTIDROP
                        ' After a reset request, every slave is moved back to ComRS232_1 before
                        ' this pass reads anything.
                        If FlgResetCOM Then 'Reset di tutti gli slave multidrop in caso di errore
                            For i = 0 To COM_Slave.Count - 1
                                COM_Slave(i) = 0 'Inizializzo tutti gli slave a COM1
                            Next
                            FlgResetCOM = False
                        End If

                        ' Only the port of the selected slave is opened here; in multidrop,
                        ' Inizializzazione leaves both ports closed.
                        If COM_Slave(NumSlaveSel) = 0 Then 'Lo slave da interrogare è sulla COM1
                            If Not ComRS232_1.IsOpen Then
                                ComRS232_1.Open()
                            End If
                        Else
                            If Not ComRS232_2.IsOpen Then
                                ComRS232_2.Open()
                            End If
                        End If
                    End If
                    'Configurazione MODBUS e KERNEL
                    For c = 0 To NumData
                        ' Rows run from 0 to NumData inclusive. Row NumData is the board-info
                        ' address in CheckDataAddr and, in multidrop, triggers a read of every
                        ' slave. While a language reload, a pause or a close is pending, an
                        ' iteration does no I/O and no sleep; only the FlgAnnulla check at its end
                        ' runs.
                        If Not FlgOnLoad AndAlso Not FlgPause AndAlso Not FlgClose Then
                            Threading.Thread.Sleep(My.Settings.TimeScan) 'Rallento scansione a tempo impostato su parametri
                            ' Leaving the For here makes the next While pass start again from row
                            ' 0.
                            If FlgRestartCont Then 'Ripeto il ciclo fin dall'inizio sullo stesso oggetto
                                FlgRestartCont = False
                                Exit For
                            End If

                            If FlgWrite = 1 Then 'true dopo click modifica porta seriale (interrompe ciclo di scansione)
                                FlgWrite = 0
                                ' With FlgAutoCal False, IdWrite goes through CheckDataAddr unless
                                ' it is one of Scrivi's four fixed addresses. A failed write has
                                ' already set FlgClose in Scrivi, and Exit Sub still runs the
                                ' Finally, so the link is closed.
                                If Not Scrivi(IdWrite, WriteVal, COM_Slave(NumSlaveSel), False, NumSlaveSel) Then
                                    Exit Sub
                                End If

                                ' After a parity change the new value is saved and polling ends,
                                ' so the next start opens the port with it. WriteVal is one-based
                                ' here: WriteVal = 2 saves Parità_1 = 1, which SettingPort maps to
                                ' Even parity.
                                If FlgRestart Then
                                    FlgRestart = False
                                    My.Settings.Parità_1 = WriteVal - 1
                                    My.Settings.Save()
                                    Fase_Messaggio = ResourcesLang.Item(59)
                                    Fase_Titolo = ResourcesLang.Item(108)
                                    Throw New ApplicationException(ResourcesLang.Item(65))
                                End If
                            ElseIf FlgWrite = 2 Then
                                ' For each slave from CalDa_SMU to CalA_SMU, calibration writes
                                ' the enable value, then the offset and the gain for each channel
                                ' from CalDa_CH to CalA_CH. NumSlaveSel is borrowed as the loop
                                ' slave and restored on every exit path.
                                AutoCalNumSlaveSel = NumSlaveSel
                                For SlaveCal = CalDa_SMU To CalA_SMU
                                    NumSlaveSel = SlaveCal
                                    IdWrite = WRITE_ENA
                                    WriteVal = 21845
                                    If Not Scrivi(IdWrite, WriteVal, COM_Slave(NumSlaveSel), True, NumSlaveSel) Then
                                        NumSlaveSel = AutoCalNumSlaveSel
                                        Exit Sub
                                    End If
                                    Threading.Thread.Sleep(My.Settings.TimeScan)
                                    For CntCalCh = CalDa_CH To CalA_CH
                                        If My.Settings.Protocollo = PROT.KERNEL Then
                                            IdWrite = If(My.Settings.Type_Slave <> TYPE.ST1, 880, 544) 'Scrive offset canale inizio
                                        Else
                                            IdWrite = 40002
                                        End If
                                        ' Register = base + channel. Example: channel 2 gives
                                        ' offset register 882 and gain register 930 for Kernel on
                                        ' a non-ST1 slave, and 40004 and 40054 for Modbus.
                                        IdWrite = IdWrite + CntCalCh
                                        WriteVal = CalOffset
                                        If Not Scrivi(IdWrite, WriteVal, COM_Slave(NumSlaveSel), True, NumSlaveSel) Then
                                            NumSlaveSel = AutoCalNumSlaveSel
                                            Exit Sub
                                        End If
                                        Threading.Thread.Sleep(My.Settings.TimeScan)

                                        If My.Settings.Protocollo = PROT.KERNEL Then
                                            IdWrite = If(My.Settings.Type_Slave <> TYPE.ST1, 928, 592) 'Scrive guadagno canale inizio
                                        Else
                                            IdWrite = 40052
                                        End If
                                        IdWrite = IdWrite + CntCalCh
                                        WriteVal = CalGain
                                        If Not Scrivi(IdWrite, WriteVal, COM_Slave(NumSlaveSel), True, NumSlaveSel) Then
                                            NumSlaveSel = AutoCalNumSlaveSel
                                            Exit Sub
                                        End If
                                        Threading.Thread.Sleep(My.Settings.TimeScan)
                                    Next
                                Next
                                NumSlaveSel = AutoCalNumSlaveSel
                                ' 3 matches none of the branches, so later iterations fall through
                                ' to plain reading while FlgWrite keeps that value.
                                FlgWrite = 3
                            ElseIf FlgWrite = 4 Then
                                Try
                                    Dim RtnVal As String
                                    RtnVal = String.Empty
                                    ' Passing Address_TLG_0404 - Addr_Slave as the slave index
                                    ' makes ReadAddress's frame address Addr_Slave + index equal
                                    ' Address_TLG_0404, so the TLG0404 unit is addressed directly
                                    ' on slave 0's port. Each hex reply becomes a decimal string.
                                    ' A "Read Error" reply fails Convert.ToInt64, and the Catch
                                    ' then marks all four fields.
                                    ReadData = ReadAddress(Loc_Inp_TLG_0404(0), "WORD_WIDE", COM_Slave(0), CInt(Address_TLG_0404 - My.Settings.Addr_Slave))
                                    RtnVal = Convert.ToInt64(ReadData, 16).ToString
                                    Inp_TLG_0404(0) = RtnVal
                                    ReadData = ReadAddress(Loc_Inp_TLG_0404(1), "WORD_WIDE", COM_Slave(0), CInt(Address_TLG_0404 - My.Settings.Addr_Slave))
                                    RtnVal = Convert.ToInt64(ReadData, 16).ToString
                                    Inp_TLG_0404(1) = RtnVal
                                    ReadData = ReadAddress(Loc_Out_TLG_0404(1), "WORD_WIDE", COM_Slave(0), CInt(Address_TLG_0404 - My.Settings.Addr_Slave))
                                    RtnVal = Convert.ToInt64(ReadData, 16).ToString
                                    Out_TLG_0404(1) = RtnVal
                                Catch ex As Exception
                                    Inp_TLG_0404(0) = "Read Error"
                                    Inp_TLG_0404(1) = "Read Error"
                                    Out_TLG_0404(0) = "Read Error"
                                    Out_TLG_0404(1) = "Read Error"
                                End Try
                            ElseIf FlgWrite = 5 Then 'Test TLG0404
                                ' Up to ten rounds, numbered 1 to 10 in Tentativo: write, wait
                                ' three seconds, read input 0. WriteAddress reports success
                                ' whenever FlgWrite is 5 or 6, so the outcome rests only on the
                                ' read-back. For WriteVal 44032 the test passes when input 0 reads
                                ' 0; for any other value, when it reads 1. There is no local
                                ' Catch, so an unparsable read-back reaches Polling's general
                                ' handler and ends the session.
                                Dim StrRtn As String
                                StrRtn = String.Empty
                                Dim ValorRitorno As Boolean = False
                                For RitornoCiclo As Integer = 0 To 9
                                    Tentativo = RitornoCiclo + 1
                                    If Not Scrivi(IdWrite, WriteVal, COM_Slave(0), True, CInt(Address_TLG_0404 - My.Settings.Addr_Slave)) Then
                                        FlgWrite = 4
                                    End If
                                    Threading.Thread.Sleep(3000) 'Attendo tre secondi prima della lettura
                                    ReadData = ReadAddress(Loc_Inp_TLG_0404(0), "WORD_WIDE", COM_Slave(0), CInt(Address_TLG_0404 - My.Settings.Addr_Slave))
                                    StrRtn = Convert.ToInt64(ReadData, 16).ToString
                                    Inp_TLG_0404(0) = StrRtn
                                    If WriteVal = 44032 Then 'Attesa ritorno scrittura commutata senza comando Reset
                                        If Inp_TLG_0404(0) = 0 Then
                                            ValorRitorno = True
                                            Exit For
                                        End If
                                    Else 'Ritorno scrittura a valore 1 dopo Reset
                                        If Inp_TLG_0404(0) = 1 Then
                                            ValorRitorno = True
                                            Exit For
                                        End If
                                    End If
                                Next

                                If ValorRitorno Then 'Test riuscito
                                    Fase_Messaggio = ResourcesLang.Item(59)
                                Else 'Errore Test
                                    Fase_Messaggio = ResourcesLang.Item(70)
                                End If
                                ' Whatever the result, mode 4 resumes, so the TLG0404 values keep
                                ' refreshing.
                                FlgWrite = 4
                            ElseIf FlgWrite = 6 Then 'Scrittura TLG0404
                                ' The result is not checked; in this mode WriteAddress reports
                                ' success anyway.
                                Scrivi(IdWrite, WriteVal, COM_Slave(0), True, CInt(Address_TLG_0404 - My.Settings.Addr_Slave))
                                FlgWrite = 4
                            Else
                                'Altrimenti faccio lettura normale della linea dell'oggetto
                                'Se MULTIDROP sull'ultima linea leggo tutti gli slave chiudendo e riaprendo le porte
                                ReadData = String.Empty
                                ' On the last row in multidrop, every slave is read in turn, 200
                                ' ms apart, with only its own port open, and each reply goes to
                                ' Inputs_Multidrop. ReadData then holds the last slave's reply,
                                ' which is what row NumData stores in ValueDATA below if the row
                                ' fits.
                                If FlgMultidrop AndAlso (c = NumData) Then
                                    If ComRS232_1.IsOpen Then
                                        ComRS232_1.Close()
                                    End If
                                    If ComRS232_2.IsOpen Then
                                        ComRS232_2.Close()
                                    End If
                                    For i = 0 To My.Settings.Num_Slave
                                        Threading.Thread.Sleep(200)
                                        If COM_Slave(i) = 0 Then
                                            If Not ComRS232_1.IsOpen Then
                                                ComRS232_1.Open()
                                            End If
                                        Else
                                            If Not ComRS232_2.IsOpen Then
                                                ComRS232_2.Open()
                                            End If
                                        End If
                                        Leggi(c, i)
                                        Inputs_Multidrop(i) = ReadData
                                        If ComRS232_1.IsOpen Then
                                            ComRS232_1.Close()
                                        End If
                                        If ComRS232_2.IsOpen Then
                                            ComRS232_2.Close()
                                        End If
                                        If FlgAnnulla Then
                                            Throw New ApplicationException(ResourcesLang.Item(65))
                                        End If
                                    Next
                                Else
                                    'Faccio lettura standard
                                    Leggi(c, NumSlaveSel) 'Lettura dati
                                End If

                                ' Rows beyond ValueDATA's size are read but not stored. The reply
                                ' is converted from hex to a decimal string; for example, "00FF"
                                ' gives "255". A "Read Error" reply fails the conversion and is
                                ' stored as "Read Error".
                                If (c < ValueDATA.Count) Then 'Ho ricevuto dati in modo corretto
                                    Try
                                        Dim StrRtn As String
                                        StrRtn = Convert.ToInt64(ReadData, 16).ToString
                                        If (c < ValueDATA.Count) Then
                                            ValueDATA(c) = StrRtn
                                        End If
                                    Catch ex As Exception
                                        If (c < ValueDATA.Count) Then
                                            ValueDATA(c) = "Read Error"
                                        End If
                                    End Try
                                End If
                            End If
                        End If
                        If FlgAnnulla Then
                            Throw New ApplicationException(ResourcesLang.Item(65))
                        End If
                    Next

                    ' Both multidrop ports are closed at the end of every pass, and the next pass
                    ' reopens the one it needs.
                    If FlgMultidrop Then
                        If ComRS232_1.IsOpen Then
                            ComRS232_1.Close()
                        End If
                        If ComRS232_2.IsOpen Then
                            ComRS232_2.Close()
                        End If
                    End If
                End If
            End While

        Catch ex As ApplicationException
            ' Every ApplicationException raised under Polling ends here with text 65 and the title
            ' Offline.
            Fase_Messaggio = ResourcesLang.Item(65) 'Operazione annullata
            Fase_Titolo = "Offline"
            FlgOK = False
            FlgClose = True
        Catch ex As Exception
            Fase_Messaggio = ex.Message
            Fase_Titolo = ResourcesLang.Item(22)
            FlgOK = False
            FlgClose = True
        Finally
            ' Runs on every exit, including the Exit Sub paths after a failed write.
            Chiusura()
        End Try
    End Sub

    ''' <summary>
    ''' Maps a row index to a register address. Row NumData returns the board-info address at once.
    ''' Other rows start at FirstData_KER + i or FirstData_MOD + i and are then shifted for the view
    ''' named by CheckedButtonName. A view not listed keeps the standard address, and so do rows
    ''' below the channel count in the offset and gain views.
    ''' </summary>
    Private Function CheckDataAddr(ByVal i As Integer) As Integer
        'Definizione indirizzo in base al numero associato al canale
        If My.Settings.Protocollo = PROT.KERNEL Then
            If i = NumData Then
                CheckDataAddr = If(My.Settings.Type_Slave <> TYPE.ST1, 3, 49) 'Indirizzo Info scheda
                Exit Function
            Else
                CheckDataAddr = FirstData_KER + i 'Assegnazione indirizzo STD
            End If
        Else
            If i = NumData Then
                CheckDataAddr = 30001
                Exit Function
            Else
                CheckDataAddr = FirstData_MOD + i 'Indirizzo STD
            End If
        End If

        Dim OffsetCurr, GainCurrent As Integer
        Select Case CheckedButtonName
            Case "CheckButtonOffsetCurr"
                If i >= ArrayNumChans(RealNumChans) Then
                    OffsetCurr = 0
                    If My.Settings.Protocollo = PROT.KERNEL Then
                        OffsetCurr = If(My.Settings.Type_Slave <> TYPE.ST1, 910, 574)
                    Else
                        OffsetCurr = 40038
                    End If
                    ' Current rows map to OffsetCurr + (i - channel count), skipping the register
                    ' at OffsetCurr + 3. Example with 8 channels on a Kernel non-ST1 slave: i = 10
                    ' gives 912, and i = 11 gives 914 instead of 913.
                    CheckDataAddr = OffsetCurr + i - ArrayNumChans(RealNumChans)
                    If CheckDataAddr >= OffsetCurr + 3 Then
                        CheckDataAddr = CheckDataAddr + 1
                    End If
                End If
            Case "CheckButtonGuadagnoCurr"
                If i >= ArrayNumChans(RealNumChans) Then 'Se sono nel giro dei CT calcolo indirizzo GAIN CURRENT
                    GainCurrent = 0
                    If My.Settings.Protocollo = PROT.KERNEL Then
                        GainCurrent = If(My.Settings.Type_Slave <> TYPE.ST1, 960, 624)
                    Else
                        GainCurrent = 40090
                    End If
                    ' The same scheme, skipping GainCurrent + 1: the first current row gets
                    ' GainCurrent, and the next gets GainCurrent + 2.
                    CheckDataAddr = GainCurrent + i - ArrayNumChans(RealNumChans)
                    If CheckDataAddr >= GainCurrent + 1 Then
                        CheckDataAddr = CheckDataAddr + 1
                    End If
                End If
            Case "CheckButtonParametri"
                ' Rows 8 to 10 have fixed addresses. The Kernel values 770, 774 and 775 are the
                ' ones WriteAddress maps 40036, 40047 and 40048 to.
                If i = 8 Then
                    CheckDataAddr = If(My.Settings.Protocollo = PROT.KERNEL, 770, PARITY)
                ElseIf i = 9 Then
                    CheckDataAddr = If(My.Settings.Protocollo = PROT.KERNEL, 774, CURRENT_THRESHOLD)
                ElseIf i = 10 Then
                    CheckDataAddr = If(My.Settings.Protocollo = PROT.KERNEL, 775, VOLTAGE_THRESHOLD)
                Else
                    ' Other rows skip one register after row 0 and, except on ST1, a second one
                    ' after row 4. Example: non-ST1 row 5 reads FirstData + 7.
                    If i > 0 Then
                        CheckDataAddr = CheckDataAddr + 1
                    End If
                    If (My.Settings.Type_Slave <> TYPE.ST1) Then
                        If i > 4 Then
                            CheckDataAddr = CheckDataAddr + 1
                        End If
                    End If
                End If
            Case "CheckButtonInfoScheda"
                ' Rows above 4 skip five registers, so row 5 reads FirstData + 10.
                If i > 4 Then
                    CheckDataAddr = CheckDataAddr + 5
                End If
        End Select
    End Function

    ''' <summary>
    ''' Reads one row for one slave, with up to three attempts 200 ms apart, and leaves the value in
    ''' ReadData. LabelStato shows the connected text or the retry text. The address is recomputed
    ''' on each attempt. The return type is not declared, so the result is an Object holding True or
    ''' False; Polling ignores it and reads ReadData.
    ''' </summary>
    Private Function Leggi(ByVal i As Integer, ByVal SlaveSelected As Integer)
        Dim EseguitoCorrettamente As Boolean = False
        Dim CntErrRW As Integer = 0

        For CntErrRW = 0 To 2
            If FlgAnnulla Then
                Throw New ApplicationException(ResourcesLang.Item(65))
            End If

            DataAddress = CheckDataAddr(i) 'Aggiorno indirizzo STD

            ReadData = ReadAddress(DataAddress, "WORD_WIDE", COM_Slave(SlaveSelected), SlaveSelected) 'Leggo dato
            If ReadData <> "Read Error" Then
                If My.Settings.Protocollo = PROT.KERNEL Then
                    LabelStato = ResourcesLang.Item(61) & " " & ResourcesLang.Item(49) & " : KERNEL"
                ElseIf My.Settings.Protocollo = PROT.MODBUS Then 'Linea MODBUS
                    LabelStato = ResourcesLang.Item(61) & " " & ResourcesLang.Item(49) & " : MODBUS"
                Else
                    LabelStato = ResourcesLang.Item(61) & " " & ResourcesLang.Item(49) & " : IEC101"
                End If

                Exit For 'Uscita prima di errore per lettura eseguita correttamente
            Else
                If FlgMultidrop Then
                    LabelStato = ResourcesLang.Item(55) & " MULTIDROP : " & ResourcesLang.Item(54) & " n. " & (SlaveSelected + 1).ToString
                Else
                    LabelStato = ResourcesLang.Item(55)
                End If
                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang.Item(65))
                End If
                Threading.Thread.Sleep(200)
                'Ripeto la lettura dello stesso dato dopo errore
            End If
        Next

        ' After a For that runs to completion, the counter is one past its end, so CntErrRW = 3
        ' means all three attempts failed; an early Exit For leaves it at 0 to 2. In multidrop,
        ' the failing slave is then moved to the other port, which is opened for the next read.
        If ((CntErrRW >= 3) And Not FlgAnnulla) Then
            If FlgMultidrop Then 'Ricambio slave con errore su una delle due linee
                If ComRS232_1.IsOpen Then
                    ComRS232_1.Close()
                End If
                If ComRS232_2.IsOpen Then
                    ComRS232_2.Close()
                End If
                Threading.Thread.Sleep(400)
                If COM_Slave(SlaveSelected) = 0 Then
                    COM_Slave(SlaveSelected) = 1
                    If Not ComRS232_2.IsOpen Then
                        ComRS232_2.Open()
                    End If
                Else
                    COM_Slave(SlaveSelected) = 0
                    If Not ComRS232_1.IsOpen Then
                        ComRS232_1.Open()
                    End If
                End If
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' i is a row index passed through CheckDataAddr, unless FlgAutoCal is set or i is one of the
    ''' four fixed addresses, which are used as given. When all four attempts fail and no cancel
    ''' is pending, it sets FlgClose, which ends Polling's loop, and returns False.
    ''' </summary>
    Public Function Scrivi(ByVal i As Integer, ByVal Val As String, ByVal COM_Used As Byte, ByVal FlgAutoCal As Boolean, ByVal SlaveSelected As Integer) As Boolean
        Dim CntErrRW As Integer = 0

        ' Up to four attempts back to back, with no pause; CntErrRW ends at 4 only when none
        ' succeeded. Val is passed to WriteAddress's Long parameter, so it must hold a numeric
        ' string.
        For CntErrRW = 0 To 3
            If FlgAutoCal Then
                DataAddress = i
            Else
                Select Case i
                    Case PARITY, WRITE_ENA, CURRENT_THRESHOLD, VOLTAGE_THRESHOLD
                        DataAddress = i
                    Case Else
                        DataAddress = CheckDataAddr(i) 'Aggiorno indirizzo STD secondo comando
                End Select
            End If

            If (WriteAddress(DataAddress, "WORD_WIDE", Val, COM_Used, SlaveSelected) <> "Write Error") Then 'Scrivo dato
                Exit For 'Uscita prima di errore per scrittura eseguita correttamente
            End If
        Next

        If ((CntErrRW > 3) And Not FlgAnnulla) Then
            Fase_Messaggio = ResourcesLang.Item(70)
            Fase_Titolo = ResourcesLang.Item(22)
            FlgOK = False
            FlgClose = True
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the link for Polling. On serial, ComRS232_1 is always configured. In multidrop,
    ''' ComRS232_2 is configured too and both stay closed for Polling to open per slave; a single
    ''' line opens ComRS232_1 here. DatiCOM records the resulting port settings. On TCP it connects
    ''' through ConnessioneRemota, whose failures propagate to Polling.
    ''' </summary>
    Private Sub Inizializzazione()
        If My.Settings.Ser_Rem Then
            ComRS232_1 = SettingPort(My.Settings.PortaComPC_1, ArrayBaudRateOnLine(My.Settings.BaudRate_1), My.Settings.Parità_1)
            If FlgMultidrop Then
                ComRS232_2 = SettingPort(My.Settings.PortaComPC_2, ArrayBaudRateOnLine(My.Settings.BaudRate_2), My.Settings.Parità_2)
            Else
                If Not ComRS232_1.IsOpen Then ComRS232_1.Open()
            End If

            DatiCOM = ComRS232_1.PortName & " : " & ComRS232_1.BaudRate.ToString & " , " & ComRS232_1.Parity.ToString & " , " & ComRS232_1.DataBits.ToString & " , " & ComRS232_1.StopBits.ToString
            If FlgMultidrop Then
                DatiCOM = DatiCOM & " - " & ComRS232_2.PortName & " : " & ComRS232_2.BaudRate.ToString & " , " & ComRS232_2.Parity.ToString & " , " & ComRS232_2.DataBits.ToString & " , " & ComRS232_2.StopBits.ToString
            End If

        Else
            ConnessioneRemota()
        End If
    End Sub

    ''' <summary>
    ''' Reads one register (WORD_WIDE) or two from a slave and returns the value as hex digits, or
    ''' "Read Error". The frame address is Addr_Slave + SlaveSelected in two hex digits. The request
    ''' is logged before InvioDati: for Modbus the log step also fills ElencoByte, the bytes
    ''' actually sent, while Kernel sends StrTX as text. Any exception, including a failed send,
    ''' gives "Read Error".
    ''' </summary>
    Public Function ReadAddress(ByVal Address As String, ByVal Dimension As String, ByVal COM_Used As Byte, ByVal SlaveSelected As Integer) As String
        Dim ReadValue As String
        Dim StrTX As String = String.Empty

        Try
            Dim AddrHex, StartModbus, Request, FuncCode As String

            AddrHex = Hex(My.Settings.Addr_Slave + SlaveSelected).PadLeft(2, "0")
            If My.Settings.Protocollo = PROT.KERNEL Then 'Protocollo KERNEL
                ' Kernel read body: two hex digits of slave address, "d", four hex digits of
                ' register, then "01" for one word or "02" for two. Example: slave 1, register 3
                ' gives "01d000301", sent as Chr(STX) "01d000301E9" Chr(ETX).
                StrTX = AddrHex & "d" & Hex(Address).PadLeft(4, "0") & If(Dimension = "WORD_WIDE", "01", "02")
                'aggiungo pacchetto in E.S.C.
                StrTX = Chr(STX) & StrTX & CalcolaCheck(StrTX) & Chr(ETX)

                ScriviRigaLogKernel(True, StrTX)
            Else
                If My.Settings.Ser_Rem Then 'Seriale
                    'Lettura (comando 03 per indirizzi che iniziano con 4, altrimenti 04)
                    If Address.Substring(0, 1) = "4" Then
                        FuncCode = "03"
                    Else
                        FuncCode = "04"
                    End If

                    ' The register field is the whole number in hex, not an offset from a base.
                    ' Example: Addr_Slave 1, slave index 0 and address "30001" give "01" & "04" &
                    ' "7531" & "0001", followed by the CRC.
                    StartModbus = AddrHex & FuncCode & Hex(Address).PadLeft(4, "0") & If(Dimension = "WORD_WIDE", "0001", "0002")
                    Request = StartModbus & CheckSumModbus(StartModbus)

                    ' An RTU reply holds address, function, byte count, the data (2 or 4 bytes)
                    ' and a two-byte CRC: 7 or 9 bytes.
                    CharToWait = If(Dimension = "WORD_WIDE", 7, 9)
                Else 'Remoto
                    FuncCode = "03" 'Funzione READ H Variabili
                    StartModbus = AddrHex & FuncCode & Hex(Address).PadLeft(4, "0") & If(Dimension = "WORD_WIDE", "0001", "0002")
                    Dim TMP_Cnt As String = Hex(CntRequest).PadLeft(4, "0")
                    ' Modbus TCP puts the transaction id, protocol id 0000 and length 0006 before
                    ' the six-byte body, with no CRC.
                    Request = TMP_Cnt & "00000006" & StartModbus
                    If CntRequest >= 65535 Then
                        CntRequest = 0
                    Else
                        CntRequest = CntRequest + 1
                    End If

                    ' AttesaStringaRemoto keeps each TCP byte as two hex digits, so these are
                    ' digit counts. A 7-byte header plus function, byte count and 2 data bytes is
                    ' 11 bytes, or 22 digits; with 4 data bytes it is 13 bytes, or 26 digits.
                    CharToWait = If(Dimension = "WORD_WIDE", 22, 26)
                End If

                ScriviRigaLogModbus(True, Request)
            End If

            ReadValue = InvioDati(StrTX, COM_Used)

            Dim StartPack, CntStart As Integer
            If My.Settings.Protocollo = PROT.KERNEL Then 'Protocollo KERNEL
                ScriviRigaLogKernel(False, ReadValue)
                StartPack = ReadValue.IndexOf(Chr(STX))
                CntStart = 0
            Else
                ScriviRigaLogModbus(False, ReadValue)
                ' A Modbus reply is judged only by length: fewer characters than CharToWait is a
                ' read error. A Kernel reply must contain Chr(STX), so an index of -1 fails.
                StartPack = ReadValue.Length
                CntStart = CharToWait
            End If

            If (StartPack < CntStart) Then
                ReadValue = "Read Error"
            Else
                If My.Settings.Protocollo = PROT.KERNEL Then 'Protocollo KERNEL
                    If Dimension = "WORD_WIDE" Then 'WORD_WIDE
                        ' The data follow Chr(STX): 4 characters for one word, 8 for two.
                        ReadValue = If(ReadValue.Length >= 8, ReadValue.Substring(StartPack + 1, 4), "Read Error")
                    Else 'DOUBLE
                        ReadValue = If(ReadValue.Length >= 12, ReadValue.Substring(StartPack + 1, 8), "Read Error")
                    End If
                Else 'PROTOCOLLO MODBUS
                    If Not My.Settings.Ser_Rem Then 'TCP
                        ' The data start after 9 bytes (header, function and byte count), which is
                        ' digit 18.
                        ReadValue = If(ReadValue.Length >= CharToWait, ReadValue.Substring(18, If(Dimension = "WORD_WIDE", 4, 8)), "Read Error")
                    Else 'RTU
                        ' RTU replies arrive as characters. Each is turned back into two hex
                        ' digits, and the data start after address, function and byte count, at
                        ' digit 6.
                        StrTX = String.Empty
                        For NumRead As Integer = 0 To ReadValue.Length - 1
                            StrTX = StrTX & Hex(Asc(ReadValue.Substring(NumRead, 1))).PadLeft(2, "0")
                        Next
                        ReadValue = If(ReadValue.Length >= CharToWait, StrTX.Substring(6, If(Dimension = "WORD_WIDE", 4, 8)), "Read Error")
                    End If
                End If
            End If

            ' The value must parse as hex. Anything else, such as an exception text returned by a
            ' wait routine in place of a reply, becomes "Read Error".
            Try
                Dim hextobin As Integer
                hextobin = Convert.ToInt32(ReadValue, 16)
            Catch ex As Exception
                ReadValue = "Read Error" ' If Letture errate
            End Try

        Catch ex As Exception
            ReadValue = "Read Error"
        End Try

        Return ReadValue

    End Function

    ''' <summary>
    ''' Writes WRValue to one register and returns "Write OK" or an error text. The value is sent as
    ''' 4 hex digits for WORD_WIDE, otherwise 8. Kernel succeeds when the reply contains Chr(ACK).
    ''' Modbus always sends function 06 and succeeds when the reply echoes 06 and the register. As
    ''' in ReadAddress, the Modbus log step fills ElencoByte before InvioDati sends it.
    ''' </summary>
    Public Function WriteAddress(ByVal Address As String, ByVal Dimension As String, ByVal WRValue As Long, ByVal COM_Used As Byte, ByVal SlaveSelected As Integer) As String
        'Dati tipi LONG/INT
        'TipoLungINT = 4
        'TipoLungLONG = 8

        Dim RxValue As String
        Dim StrDatiTX As String = String.Empty

        Try
            Dim CampoDati As String
            Dim CifreDati As Integer

            CifreDati = If(Dimension = "WORD_WIDE", 4, 8)

            CampoDati = Hex(WRValue).PadLeft(CifreDati, "0")

            Dim AddrHex, StartModbus, Request As String
            AddrHex = Hex(My.Settings.Addr_Slave + SlaveSelected).PadLeft(2, "0")
            ' Kernel: four Modbus-style addresses are first translated to Kernel's own numbers.
            ' The frame then uses upper-case "D", unlike the read's "d", and puts Chr(EOT) after
            ' the data, before the checksum.
            If My.Settings.Protocollo = PROT.KERNEL Then 'Protocollo KERNEL
                'Conversione indirizzi MODBUS in indirizzi KERNEL
                If Address = "40036" Then Address = "770"
                If Address = "40100" Then Address = "9"
                If Address = "40047" Then Address = "774"
                If Address = "40048" Then Address = "775"
                'scrittura memoria programma
                StrDatiTX = AddrHex & "D" & Hex(Address).PadLeft(4, "0") & CampoDati & Chr(EOT)
                StrDatiTX = Chr(STX) & StrDatiTX & CalcolaCheck(StrDatiTX) & Chr(ETX)

                ScriviRigaLogKernel(True, StrDatiTX)
            Else
                'Scrittura singolo registro (funzione 06)
                Dim FuncCodeW As String
                FuncCodeW = "06" 'Funzione WRITE H Variabili
                If My.Settings.Ser_Rem Then
                    'Pacchetto per seriale
                    StartModbus = AddrHex & FuncCodeW & Hex(Address).PadLeft(4, "0") & CampoDati
                    Request = StartModbus & CheckSumModbus(StartModbus)

                    ' A function 06 RTU reply echoes address, function, register, value and CRC: 8
                    ' bytes.
                    CharToWait = If(Dimension = "WORD_WIDE", 8, 9)
                Else
                    StartModbus = AddrHex & FuncCodeW & Hex(Address).PadLeft(4, "0") & CampoDati

                    Dim TMP_Cnt As String = Hex(CntRequest).PadLeft(4, "0")
                    Request = TMP_Cnt & "00000006" & StartModbus
                    If CntRequest >= 65535 Then
                        CntRequest = 0
                    Else
                        CntRequest = CntRequest + 1
                    End If

                    ' 12 bytes of echo, kept as 24 hex digits.
                    CharToWait = 24
                End If

                ScriviRigaLogModbus(True, Request)
            End If

            RxValue = InvioDati(StrDatiTX, COM_Used)

            Dim StartPack, CntStart As Integer
            If My.Settings.Protocollo = PROT.KERNEL Then 'Protocollo KERNEL
                ScriviRigaLogKernel(False, RxValue)
                StartPack = RxValue.IndexOf(Chr(STX))
                CntStart = 0
            Else
                ScriviRigaLogModbus(False, RxValue)
                StartPack = RxValue.Length
                CntStart = CharToWait
            End If

            If (StartPack < CntStart) Then
                RxValue = "Write Error"
            ElseIf My.Settings.Protocollo = PROT.KERNEL Then
                'ritorno scrittura (valido anche per lettura)
                RxValue = If(RxValue.Contains(Chr(ACK)), "Write OK", "Write Error")
            Else
                If Not My.Settings.Ser_Rem Then 'TCP
                    ' After the 7-byte header, at digit 14, the check takes function and register;
                    ' RTU takes them after the address byte, at digit 2.
                    RxValue = If(RxValue.Length >= CharToWait, RxValue.Substring(14, If(Dimension = "WORD_WIDE", 6, 8)), "Read Error")
                Else 'RTU
                    StrDatiTX = String.Empty
                    For NumRead As Integer = 0 To RxValue.Length - 1
                        StrDatiTX = StrDatiTX & Hex(Asc(RxValue.Substring(NumRead, 1))).PadLeft(2, "0")
                    Next
                    RxValue = If(RxValue.Length >= CharToWait, StrDatiTX.Substring(2, If(Dimension = "WORD_WIDE", 6, 8)), "Write Error")
                End If

                ' Example: Address 40002 expects the echo "069C42".
                RxValue = If(RxValue = "06" & Hex(Address).PadLeft(4, "0"), "Write OK", "Write Error")
            End If
        Catch ex As Exception
            RxValue = "Write Error"
        End Try

        ' In the TLG0404 modes 5 and 6, every write reports success, whatever came back.
        If (FlgWrite = 5) OrElse (FlgWrite = 6) Then
            RxValue = "Write OK"
        End If

        Return RxValue

    End Function

    ''' <summary>
    ''' Sends one request and returns the raw reply text. On TCP, Kernel sends Pacchetto as ASCII,
    ''' while Modbus and IEC101 send ElencoByte, so those callers must fill ElencoByte first. On
    ''' serial, COM_Used 0 selects ComRS232_1 and any other value ComRS232_2. The input buffer is
    ''' emptied before the write so that leftover bytes are not taken as part of the reply.
    ''' </summary>
    Public Function InvioDati(ByVal Pacchetto As String, ByVal COM_Used As Byte) As String
        If (My.Settings.Ser_Rem = False) Then
            If My.Settings.Protocollo = PROT.KERNEL Then 'invio ASCII su TCP solo per protocollo KERNEL!!!
                Dim outStream As Byte() = System.Text.Encoding.ASCII.GetBytes(Pacchetto)
                ServerStream.Write(outStream, 0, outStream.Length)
            Else 'MODBUS TCP
                ServerStream.Write(ElencoByte, 0, ElencoByte.Length)
            End If

            ServerStream.Flush()

            ' TCP waits up to 10 s and serial up to 1.5 s. Both stop early on Chr(ETX) for Kernel,
            ' or once CharToWait characters have arrived otherwise.
            Return AttesaStringaRemoto(Chr(ETX), True, 10000, String.Empty)
        Else

            If COM_Used = 0 Then
                ComRS232_1.DiscardInBuffer() 'Scarico buffer in lettura
                ComRS232_1.ReadTimeout = READ_TIMEOUT_SER 'TimeOut in lettura 1,5 secondi
                ComRS232_1.WriteTimeout = WRITE_TIMEOUT_SER
                If My.Settings.Protocollo = PROT.KERNEL Then
                    ComRS232_1.Write(Pacchetto)
                Else
                    ComRS232_1.Write(ElencoByte, 0, ElencoByte.Length)
                End If
            Else
                ComRS232_2.DiscardInBuffer() 'Scarico buffer in lettura
                ComRS232_2.ReadTimeout = READ_TIMEOUT_SER 'TimeOut in lettura 1,5 secondi
                ComRS232_2.WriteTimeout = WRITE_TIMEOUT_SER
                If My.Settings.Protocollo = PROT.KERNEL Then
                    ComRS232_2.Write(Pacchetto)
                Else
                    ComRS232_2.Write(ElencoByte, 0, ElencoByte.Length)
                End If
            End If

            Return AttesaRS232Stringa(Chr(ETX), True, READ_TIMEOUT_SER, COM_Used)
        End If

    End Function

    ''' <summary>
    ''' Collects characters with ReadExisting in a busy loop. It stops when the Kernel end character
    ''' appears, when CharToWait characters have arrived, or after TimeOutAttesa milliseconds; a
    ''' tick is 100 ns, so 1500 ms is 15,000,000 ticks. Exceptions, including the cancel raised
    ''' here, are swallowed. With FlgMessage True the reply becomes the exception text, which
    ''' callers then reject as malformed.
    ''' </summary>
    Public Function AttesaRS232Stringa(ByVal CheckRisp As String, ByVal FlgMessage As Boolean, ByVal TimeOutAttesa As Integer, ByVal COM_Used As Byte) As String
        'Attende la risposta sulla seriale fino al carattere di fine o al numero di caratteri previsto
        Dim tmp As String = String.Empty
        Dim PattFound As Boolean
        Dim StartTime As Long = Now.Ticks

        Try
            If COM_Used = 0 Then
                ComRS232_1.Encoding = System.Text.Encoding.Default
            Else
                ComRS232_2.Encoding = System.Text.Encoding.Default
            End If
            PattFound = False
            Do
                If COM_Used = 0 Then
                    tmp = tmp & ComRS232_1.ReadExisting()
                Else
                    tmp = tmp & ComRS232_2.ReadExisting()
                End If

                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang.Item(65))
                End If

                If My.Settings.Protocollo = PROT.KERNEL Then
                    PattFound = tmp.Contains(CheckRisp)
                Else
                    PattFound = tmp.Length >= CharToWait
                End If

            Loop While (((Now.Ticks - StartTime) < (TimeOutAttesa * 10000)) AndAlso (Not PattFound))

        Catch ex As Exception
            If FlgMessage Then
                tmp = ex.Message
            End If
        End Try

        Return tmp

    End Function

    ''' <summary>
    ''' TCP counterpart of AttesaRS232Stringa, with the same end tests, timeout and exception
    ''' handling. It drains ServerStream one byte at a time while DataAvailable and spins until data
    ''' arrive. When Messagge is not empty, LabelStato shows it plainly during the first second.
    ''' After that it appends the elapsed seconds, for example "... 3 sec.", unless the message
    ''' already contains "...".
    ''' </summary>
    Public Function AttesaStringaRemoto(ByVal CheckRisp As String, ByVal FlgMessage As Boolean, ByVal TimeOutAttesa As Integer, ByVal Messagge As String) As String
        'Attende la risposta su TCP fino al carattere di fine o al numero di caratteri previsto
        Dim tmp As String = String.Empty
        Dim PattFound As Boolean
        Dim StartTime As Long = Now.Ticks
        ServerStream.ReadTimeout = 10000

        Try
            PattFound = False
            Do
                If (Messagge <> String.Empty) Then
                    If (((Now.Ticks - StartTime) \ 10000000) = 0) Then
                        LabelStato = Messagge
                    Else
                        Dim aggiunta As String
                        If Not Messagge.Contains("...") Then
                            aggiunta = "... " & ((Now.Ticks - StartTime) \ 10000000).ToString & " sec."
                        Else
                            aggiunta = String.Empty
                        End If
                        LabelStato = Messagge & aggiunta
                    End If
                End If

                Do While ServerStream.DataAvailable
                    Dim TmpRead As Integer = ServerStream.ReadByte
                    If My.Settings.Protocollo = PROT.KERNEL Then
                        ' Kernel bytes are kept as characters so the Chr(ETX) search works. IEC101
                        ' bytes are decoded as AttesaRS232Stringa decodes them, for FasiIEC. Modbus
                        ' bytes are kept as two hex digits each, which is why TCP reply lengths
                        ' are doubled.
                        tmp = tmp & ChrW(TmpRead)
                    ElseIf My.Settings.Protocollo = PROT.IEC101 Then
                        tmp = tmp & Encoding.Default.GetString({CByte(TmpRead)})
                    Else
                        tmp = tmp & Hex(TmpRead).PadLeft(2, "0")
                    End If
                Loop

                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang.Item(65))
                End If

                If My.Settings.Protocollo = PROT.KERNEL Then
                    PattFound = tmp.Contains(CheckRisp)
                Else
                    PattFound = tmp.Length >= CharToWait
                End If

            Loop While (((Now.Ticks - StartTime) < (TimeOutAttesa * 10000)) AndAlso (Not PattFound))

        Catch ex As Exception
            If FlgMessage Then
                tmp = ex.Message
            End If
        End Try

        Return tmp

    End Function

    ''' <summary>
    ''' Closes whichever link Inizializzazione opened, chosen by the same Ser_Rem setting.
    ''' </summary>
    Private Sub Chiusura()
        If My.Settings.Ser_Rem Then
            Termina()
        Else
            Disconnetti()
        End If
    End Sub

#Region "Funzioni per il protocollo IEC101"
    ''' <summary>
    ''' Runs one step of the IEC101 exchange. It builds the frame for Fase_IEC in ElencoByte and
    ''' sets CharToWait, logs the frame, sends it on ComRS232_1 or TCP, then logs and checks the
    ''' reply. A reply with the expected bytes advances the phase; anything else increments CntErr.
    ''' Phases run 0 to 18 and then return to 3, and phases 3 and 4 alternate until CntSec is zero
    ''' at phase 4.
    ''' </summary>
    Private Sub FasiIEC()
        Try
            Dim SlaveNum As Byte
            ' CByte throws if the sum exceeds 255, and the Catch counts that as an error.
            SlaveNum = CByte(My.Settings.Addr_Slave + NumSlaveSel)
            Select Case Fase_IEC
                Case 0
                    FixedLenMsg(SlaveNum, 64, 5)
                Case 1
                    FixedLenMsg(SlaveNum, 105, 5)
                Case 2, 6, 8, 12
                    FixedLenMsg(SlaveNum, 123, 15)
                Case 3, 7, 9
                    FixedLenMsg(SlaveNum, 91, 5)
                    If Fase_IEC = 7 Then
                        ' Example: if ArrayNumChans(RealNumChans) is 8, the reply must be (10 + 8)
                        ' * 5 + 12 = 102 characters.
                        CharToWait = (10 + ArrayNumChans(RealNumChans)) * 5 + 6 + 6 '5 dati per variabile+risposte ACK_shot 6 e 6
                    End If
                Case 4, 10
                    FixedLenMsg(SlaveNum, 122, 5)
                Case 5
                    ActivationMsg(SlaveNum, 100, 20)
                Case 11
                    ActivationMsg(SlaveNum, 101, 5)
                Case 13
                    FixedLenMsg(SlaveNum, 91, 15)
                Case 14, 18
                    FixedLenMsg(SlaveNum, 123, 5)
                    If Fase_IEC = 18 Then
                        CharToWait = 21
                    End If
                Case 15
                    FixedLenMsg(SlaveNum, 90, 5)
                Case 16
                    ReDim Preserve ElencoByte(20)
                    ElencoByte(0) = IEC_HEAD 'Start messaggio lunghezza variabile
                    ElencoByte(1) = 15 'Lunghezza primo campo 15
                    ElencoByte(2) = 15 'Lunghezza secondo campo 15
                    ElencoByte(3) = IEC_HEAD
                    ElencoByte(4) = 115
                    ElencoByte(5) = SlaveNum 'Indirizzo slave
                    ElencoByte(6) = 103
                    ElencoByte(7) = 1
                    ElencoByte(8) = 6
                    ElencoByte(9) = 255
                    ElencoByte(10) = 0 'Indirizzo gruppo pari a zero messaggio broadcast
                    ElencoByte(11) = 0 'Indirizzo gruppo pari a zero messaggio broadcast
                    ' The time field is milliseconds built from whole seconds only, low byte
                    ' first. Example: second 45 gives 45000, so the low byte is 200 and the high
                    ' byte 175. The year is sent as an offset from 2000.
                    ElencoByte(12) = CByte(TimeOfDay.Second * 1000 Mod 256) 'secondi convertiti in millisecondi
                    ElencoByte(13) = CByte(TimeOfDay.Second * 1000 \ 256)
                    ElencoByte(14) = CByte(TimeOfDay.Minute)
                    ElencoByte(15) = CByte(TimeOfDay.Hour)
                    ElencoByte(16) = CByte(Date.Today.Day)
                    ElencoByte(17) = CByte(Date.Today.Month)
                    ElencoByte(18) = CByte(Date.Today.Year - 2000)
                    ' CheckSumIEC(4) sums bytes 4 to 18 (Count - 3), leaving out the checksum and
                    ' stop bytes, so ElencoByte must already have its final size of 21. The two
                    ' length bytes, 15, equal the count of that span.
                    ElencoByte(19) = CheckSumIEC(4)
                    ElencoByte(20) = IEC_STOP
                    CharToWait = 4 + 1
                Case 17
                    FixedLenMsg(SlaveNum, 91, 21)
            End Select

            ReDim Preserve LogSeriale(IdLineLog) 'Preparo campo LogSeriale
            LogSeriale(IdLineLog) = "T >> "
            For i = 0 To ElencoByte.Count - 1
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & Hex(ElencoByte(i)).PadLeft(2, "0")
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & " "
            Next
            IdLineLog = IdLineLog + 1

            Dim Risposta As String
            ' An empty Pacchetto works because IEC101 always sends ElencoByte; COM_Used 0 keeps
            ' IEC101 on ComRS232_1.
            Risposta = InvioDati(String.Empty, 0) 'Manda byte presenti nella variabile globale ElencoByte

            'Log ricezione dati
            ReDim Preserve LogSeriale(IdLineLog) 'Preparo campo LogSeriale
            LogSeriale(IdLineLog) = "R << "
            For i = 0 To Risposta.Length - 1
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & Hex(Asc(Risposta.Substring(i, 1))).PadLeft(2, "0")
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & " "
            Next
            IdLineLog = IdLineLog + 1

            ' The reply checks compare unpadded hex of single characters, so "0" means byte 0, "B"
            ' means byte 0B and "46" means byte 46 hex. The length must equal CharToWait exactly,
            ' not just reach it.
            Select Case Fase_IEC
                Case 0, 5, 11, 16
                    If Risposta.Length = CharToWait Then
                        If Hex(Asc(Risposta.Substring(1, 1))) = "0" Then
                            Fase_IEC = Fase_IEC + 1
                        Else
                            CntErr = CntErr + 1
                        End If
                    Else
                        CntErr = CntErr + 1
                    End If
                Case 1
                    If Risposta.Length = CharToWait Then
                        If Hex(Asc(Risposta.Substring(1, 1))) = "B" Then
                            Fase_IEC = Fase_IEC + 1
                        Else
                            CntErr = CntErr + 1
                        End If
                    Else
                        CntErr = CntErr + 1
                    End If
                Case 2
                    If Risposta.Length = CharToWait Then
                        If Hex(Asc(Risposta.Substring(4, 1))) = "8" Then
                            If Hex(Asc(Risposta.Substring(6, 1))) = "46" Then
                                If Hex(Asc(Risposta.Substring(8, 1))) = "4" Then
                                    Fase_IEC = Fase_IEC + 1
                                Else
                                    CntErr = CntErr + 1
                                End If
                            Else
                                CntErr = CntErr + 1
                            End If
                        Else
                            CntErr = CntErr + 1
                        End If
                    Else
                        CntErr = CntErr + 1
                    End If
                Case 3, 4, 9, 10, 14, 15
                    If Risposta.Length = CharToWait Then
                        If Hex(Asc(Risposta.Substring(1, 1))) = "9" Then
                            ' From phase 4, when CntSec is zero the sequence goes on to phase 5
                            ' and CntSec becomes 30; otherwise it goes back to phase 3.
                            ' AvviaVelteRa clears CntSec, so the first pass always reaches phase 5.
                            If Fase_IEC = 4 Then
                                If CntSec = 0 Then
                                    Fase_IEC = 5
                                    CntSec = 30
                                Else
                                    Fase_IEC = 3
                                End If
                            Else
                                Fase_IEC = Fase_IEC + 1
                            End If
                        Else
                            CntErr = CntErr + 1
                        End If
                    Else
                        CntErr = CntErr + 1
                    End If
                Case 6, 12, 17
                    If Risposta.Length = CharToWait Then
                        If Hex(Asc(Risposta.Substring(4, 1))) = "8" Then
                            If ((Fase_IEC = 6) AndAlso (Hex(Asc(Risposta.Substring(6, 1))) = "64")) OrElse ((Fase_IEC = 12) AndAlso (Hex(Asc(Risposta.Substring(6, 1))) = "65")) OrElse ((Fase_IEC = 17) AndAlso (Hex(Asc(Risposta.Substring(6, 1))) = "67")) Then
                                If Hex(Asc(Risposta.Substring(8, 1))) = "7" Then
                                    Fase_IEC = Fase_IEC + 1
                                Else
                                    CntErr = CntErr + 1
                                End If
                            Else
                                CntErr = CntErr + 1
                            End If
                        Else
                            CntErr = CntErr + 1
                        End If
                    Else
                        CntErr = CntErr + 1
                    End If
                Case 7
                    If Risposta.Length = CharToWait Then
                        For rk = 0 To (10 + ArrayNumChans(RealNumChans)) - 1
                            ' Variable k sits at byte 12 + 5k, low byte first. Example: bytes 34
                            ' and 12 hex give 1234 hex, stored as "4660". ValueDATA_IEC must hold
                            ' 10 + ArrayNumChans(RealNumChans) entries, as AvviaVelteRa sizes it.
                            ValueDATA_IEC(rk) = Asc(Risposta.Substring(13 + (5 * rk), 1)) * 256 + Asc(Risposta.Substring(12 + (5 * rk), 1))
                        Next
                        Fase_IEC = Fase_IEC + 1
                    Else
                        ' A wrong-length reply marks every IEC value as an error before the
                        ' failure is counted.
                        ResetDataIEC()
                        CntErr = CntErr + 1
                    End If
                Case 8, 13, 18
                    If Risposta.Length = CharToWait Then
                        If Hex(Asc(Risposta.Substring(4, 1))) = "8" Then
                            If ((Fase_IEC = 8) AndAlso (Hex(Asc(Risposta.Substring(6, 1))) = "64")) OrElse ((Fase_IEC = 13) AndAlso (Hex(Asc(Risposta.Substring(6, 1))) = "65")) OrElse ((Fase_IEC = 18) AndAlso (Hex(Asc(Risposta.Substring(6, 1))) = "67")) Then
                                If Hex(Asc(Risposta.Substring(8, 1))) = "A" Then
                                    ' Phase 18 decodes the slave clock from the layout phase 16
                                    ' sends: byte 15 is the hour, byte 14 the minute, and bytes 12
                                    ' and 13 the milliseconds divided by 1000, followed by day,
                                    ' month and year + 2000, as "HH:MM:SS DD/MM/YYYY". Example:
                                    ' bytes 200 and 175 give 45000 ms, shown as 45.
                                    If Fase_IEC = 18 Then
                                        Dim TmpChar As Integer
                                        TmpChar = Asc(Risposta.Substring(15, 1)) 'Ora minuti e secondi
                                        TimeReceivedIEC = TmpChar.ToString.PadLeft(2, "0") & ":"
                                        TmpChar = Asc(Risposta.Substring(14, 1))
                                        TimeReceivedIEC = TimeReceivedIEC & TmpChar.ToString.PadLeft(2, "0") & ":"
                                        TmpChar = (Asc(Risposta.Substring(13, 1)) * 256 + Asc(Risposta.Substring(12, 1))) \ 1000
                                        TimeReceivedIEC = TimeReceivedIEC & TmpChar.ToString.PadLeft(2, "0") & " "

                                        TmpChar = Asc(Risposta.Substring(16, 1))
                                        TimeReceivedIEC = TimeReceivedIEC & TmpChar.ToString.PadLeft(2, "0") & "/"
                                        TmpChar = Asc(Risposta.Substring(17, 1))
                                        TimeReceivedIEC = TimeReceivedIEC & TmpChar.ToString.PadLeft(2, "0") & "/"
                                        TmpChar = Asc(Risposta.Substring(18, 1)) + 2000
                                        TimeReceivedIEC = TimeReceivedIEC & TmpChar.ToString
                                        Fase_IEC = 3 'torna alla richiesta dati classe 2
                                    Else
                                        Fase_IEC = Fase_IEC + 1
                                    End If
                                Else
                                    CntErr = CntErr + 1
                                End If
                            Else
                                CntErr = CntErr + 1
                            End If
                        Else
                            CntErr = CntErr + 1
                        End If
                    Else
                        CntErr = CntErr + 1
                    End If
            End Select
        Catch ex As Exception
            ' Any exception, such as a reply too short for an index read above, counts as one
            ' failure and marks the values.
            CntErr = CntErr + 1 'Aumento contatore di errori
            ResetDataIEC()
        Finally
            ' The fourth failure, consecutive or not, restarts the sequence at phase 0.
            If (CntErr > 3) Then
                CntErr = 0
                Fase_IEC = 0
                ResetDataIEC() 'Pulizia variabili di stato
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the five-byte fixed frame: start, function, address, checksum, stop. CheckSumIEC(1)
    ''' sums bytes 1 and 2 only, so function 64 with address 1 gives 65. The expected reply length
    ''' is stored for both the wait and the check.
    ''' </summary>
    Public Sub FixedLenMsg(ByVal NodeAddr As Byte, ByVal FunctionCode As Byte, ByVal Ctw As Byte)
        ReDim Preserve ElencoByte(4)
        ElencoByte(0) = IEC_START
        ElencoByte(1) = FunctionCode
        ElencoByte(2) = NodeAddr
        ElencoByte(3) = CheckSumIEC(1)
        ElencoByte(4) = IEC_STOP

        CharToWait = Ctw
    End Sub

    ''' <summary>
    ''' Builds a fifteen-byte variable frame for NodeAddr carrying ActCommand and Qualifier. The
    ''' checksum covers bytes 4 to 12, nine bytes, which is the count written in bytes 1 and 2.
    ''' Every such request expects a five-character reply.
    ''' </summary>
    Public Sub ActivationMsg(ByVal NodeAddr As Byte, ByVal ActCommand As Byte, ByVal Qualifier As Byte)
        ReDim Preserve ElencoByte(14)
        ElencoByte(0) = IEC_HEAD 'Start messaggio lunghezza variabile
        ElencoByte(1) = 9 'Lunghezza primo campo 9
        ElencoByte(2) = 9 'Lunghezza secondo campo 9
        ElencoByte(3) = IEC_HEAD
        ElencoByte(4) = 83
        ElencoByte(5) = NodeAddr
        ElencoByte(6) = ActCommand
        ElencoByte(7) = 1
        ElencoByte(8) = 6
        ElencoByte(9) = 255
        ElencoByte(10) = 0 'Indirizzo gruppo pari a zero messaggio broadcast
        ElencoByte(11) = 0 'Indirizzo gruppo pari a zero messaggio broadcast
        ElencoByte(12) = Qualifier
        ElencoByte(13) = CheckSumIEC(4)
        ElencoByte(14) = IEC_STOP
        CharToWait = 4 + 1
    End Sub

    ''' <summary>
    ''' Marks every IEC value as "IEC Error". It indexes the same 10 + ArrayNumChans(RealNumChans)
    ''' entries that AvviaVelteRa allocates.
    ''' </summary>
    Public Sub ResetDataIEC()
        For i = 0 To (10 + ArrayNumChans(RealNumChans)) - 1
            ValueDATA_IEC(i) = "IEC Error"
        Next
    End Sub

    ''' <summary>
    ''' Appends one log line, "T &gt;&gt; " for sent or "R &lt;&lt; " for received, with each
    ''' character as two hex digits and a space. LogSeriale grows by one entry per call, and
    ''' IdLineLog, shared with FasiIEC, points one past the last line.
    ''' </summary>
    Private Sub ScriviRigaLogKernel(ByVal FlgTx As Boolean, ByVal Pacchetto As String)
        Dim j As Integer
        ReDim Preserve LogSeriale(IdLineLog) 'Preparo campo LogSeriale
        LogSeriale(IdLineLog) = If(FlgTx, "T >> ", "R << ")
        For j = 0 To Pacchetto.Length - 1
            LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & Hex(Asc(Pacchetto.Substring(j, 1))).PadLeft(2, "0")
            LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & " "
        Next
        IdLineLog = IdLineLog + 1
    End Sub

    ''' <summary>
    ''' Same log format, but a sent request arrives as hex text, and each pair becomes a byte of
    ''' ElencoByte, which InvioDati then sends for Modbus. The ReDim on every pair leaves ElencoByte
    ''' exactly as long as the request, so no bytes of a longer earlier frame remain. Received text
    ''' is logged character by character.
    ''' </summary>
    Private Sub ScriviRigaLogModbus(ByVal FlgTx As Boolean, ByVal Pacchetto As String)
        ReDim Preserve LogSeriale(IdLineLog) 'Preparo campo LogSeriale
        LogSeriale(IdLineLog) = If(FlgTx, "T >> ", "R << ")
        If FlgTx Then
            For j = 0 To (Pacchetto.Length / 2) - 1
                ReDim Preserve ElencoByte(j)
                ElencoByte(j) = Convert.ToByte(Pacchetto.Substring(j * 2, 2), 16)
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & Hex(ElencoByte(j)).PadLeft(2, "0")
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & " "
            Next
        Else
            For j = 0 To Pacchetto.Length - 1
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & Hex(Asc(Pacchetto.Substring(j, 1))).PadLeft(2, "0")
                LogSeriale(IdLineLog) = LogSeriale(IdLineLog) & " "
            Next
        End If
        IdLineLog = IdLineLog + 1
    End Sub
#End Region
#End Region

#Region "GESTIONE PORTA COM E TERMINAZIONE PROGRAMMA"
    ''' <summary>
    ''' Returns a new, closed SerialPort set to 8 data bits, one stop bit, no handshake, and DTR and
    ''' RTS off. The zero-based SetCOM becomes the name, 0 giving COM1. Parity 0 is None, 1 is Even,
    ''' and any other value is Odd. InvioDati replaces the write timeout with WRITE_TIMEOUT_SER
    ''' before each write.
    ''' </summary>
    Public Function SettingPort(ByVal SetCOM As Integer, ByVal SetBaud As Integer, ByVal SetParity As Integer) As SerialPort
        Dim TmpPort As New SerialPort
        If (TmpPort.IsOpen) Then TmpPort.Close()
        TmpPort.PortName = "COM" & (SetCOM + 1).ToString
        TmpPort.BaudRate = SetBaud
        If (SetParity = 0) Then
            TmpPort.Parity = Ports.Parity.None
        ElseIf (SetParity = 1) Then
            TmpPort.Parity = Ports.Parity.Even
        Else
            TmpPort.Parity = Ports.Parity.Odd
        End If
        TmpPort.Handshake = Ports.Handshake.None
        TmpPort.WriteTimeout = 1000
        TmpPort.DataBits = 8
        TmpPort.StopBits = Ports.StopBits.One
        TmpPort.DtrEnable = False
        TmpPort.RtsEnable = False

        Return TmpPort

    End Function

    ''' <summary>
    ''' Closes both serial ports if present and sets each field to Nothing. Any error while closing
    ''' is ignored.
    ''' </summary>
    Public Sub Termina()
        'Chiudere porta seriale
        Try
            If (ComRS232_1 IsNot Nothing) Then
                ComRS232_1.Handshake = Ports.Handshake.None
                ComRS232_1.Close()
                ComRS232_1 = Nothing
            End If
            If (ComRS232_2 IsNot Nothing) Then
                ComRS232_2.Handshake = Ports.Handshake.None
                ComRS232_2.Close()
                ComRS232_2 = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "CALCOLO CHECKSUM"
    ''' <summary>
    ''' Kernel checksum: the sum of the character codes mod 256, as two upper-case hex digits.
    ''' Example: "AB" gives 65 + 66 = 131, returned as "83". A text of one character or none gives
    ''' "00".
    ''' </summary>
    Public Function CalcolaCheck(ByVal LineCheck As String) As String
        'Controllo la checksum del codice
        Dim res As String
        Dim cc As Integer
        Dim Checksum As Integer = 0

        If (LineCheck.Length > 1) Then
            For sCnt As Integer = 0 To LineCheck.Length - 1
                cc = Asc(LineCheck.Substring(sCnt, 1)) 'recupero il carattere della linea da processare
                Checksum += cc
            Next
            Checksum = Checksum Mod 256
            res = Convert.ToString(Checksum, 16) 'converto in esadecimale
            res = res.PadLeft(2, "0") 'Se il valore della checksum è su una sola cifra lo padding a 0
            CalcolaCheck = (res.ToUpper)
        Else
            CalcolaCheck = "00"
        End If
    End Function

    ''' <summary>
    ''' CRC-16 for Modbus RTU, starting at FFFF with the reflected polynomial A001, over exactly the
    ''' first six bytes (12 hex digits) of Tx_Modbus, the length of every request built in this
    ''' module. The result is low byte first, so a CRC of 1234 hex is returned as "3412".
    ''' </summary>
    Public Function CheckSumModbus(ByVal Tx_Modbus As String) As String
        'Funzione che calcola il CRC MODBUS nella seguente maniera
        ' 1) xor dato con il CRC
        ' 2) rshift del risultato
        ' 3) ripeto ciclo fino a che non esaurisco dati
        Dim crcFull As Integer = &HFFFF
        Dim poly As Integer = &HA001
        Dim crc As String

        For i As Integer = 0 To 5
            crcFull = crcFull Xor Convert.ToInt32(Tx_Modbus.Substring(i * 2, 2), 16) 'xor con il byte da controllare
            For j As Integer = 1 To 8
                If (crcFull And 1) Then
                    crcFull = RShift(crcFull) Xor poly
                Else
                    crcFull = RShift(crcFull)
                End If
            Next
        Next

        crc = Hex(crcFull).PadLeft(4, "0")
        CheckSumModbus = (Right(crc, 2) & Left(crc, 2))

    End Function

    ''' <summary>
    ''' Sums ElencoByte from StartPack to the third-last byte, leaving out the checksum and stop
    ''' bytes, modulo 256. ElencoByte must already have its final length.
    ''' </summary>
    Public Function CheckSumIEC(ByVal StartPack As Byte) As Byte
        Dim Checksum As Integer = 0

        For sCnt As Integer = StartPack To ElencoByte.Count - 3
            Checksum += ElencoByte(sCnt)
        Next
        CheckSumIEC = CByte(Checksum Mod 256)
    End Function

    ''' <summary>
    ''' Shifts right by one, rebuilding the value from bits 1 to 15, so bit 0 and anything above bit
    ''' 15 are dropped. Example: 6 gives 3, and A001 hex gives 5000 hex. The CRC value stays within
    ''' 16 bits, so nothing is lost there.
    ''' </summary>
    Public Function RShift(ByVal Check As Object)
        'Shift all the bits to the right one place.
        Dim Out As Integer = 0
        For i As Integer = 1 To 15
            If Check And (2 ^ i) Then Out = Out + 2 ^ (i - 1)
        Next i
        Return Out
    End Function

#End Region
#Region "FUNZIONI CONNESSIONI"
    ''' <summary>
    ''' Opens a new TcpClient to the saved IPv4 address and port and keeps its stream in
    ''' ServerStream for InvioDati and AttesaStringaRemoto. Connect throws on failure, and with no
    ''' handler here the error reaches the caller.
    ''' </summary>
    Public Sub ConnessioneRemota()
        ClientSocket = New TcpClient()
        ServerAddress = My.Settings.Ip_Addr_0 & "." & My.Settings.Ip_Addr_1 & "." & My.Settings.Ip_Addr_2 & "." & My.Settings.Ip_Addr_3
        PortNumber = My.Settings.Port
        LabelStato = ResourcesLang.Item(51) & " " & ServerAddress & " : " & PortNumber

        ClientSocket.Connect(ServerAddress, PortNumber)
        ServerStream = ClientSocket.GetStream()

    End Sub

    ''' <summary>
    ''' Closes the client only if one exists, then clears it, so a second call does nothing.
    ''' </summary>
    Public Sub Disconnetti()
        If ClientSocket IsNot Nothing Then
            LabelStato = ResourcesLang.Item(50) & " " & ServerAddress & " : " & PortNumber
            ClientSocket.Close()
            ClientSocket = Nothing
        End If
    End Sub

#End Region

End Module
