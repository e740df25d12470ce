Imports System.IO

Partial Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        WorkDirectory = Application.StartupPath
        If Not Directory.Exists(WorkDirectory) Then
            ' End stops the whole process at once, before any settings are loaded.
            MessageBox.Show("The Directory '" & WorkDirectory & "' doesn't exists!", "Directory Not Found!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End
        End If

        ' While this flag is True, txtTemperature_TextChanged saves nothing, so values set during
        ' load are not written back to the settings.
        FlgOnLoad = True

        ' carica la configurazione
        My.Settings.Reload()

        ' assegna l'icona del form 
        Me.Icon = My.Resources.VelteRa

        ' aggiorna lo stato degli oggetti menu' della lingua selezionata
        ' in base alle impostazioni specificate
        tsmItaliano.Checked = My.Settings.LinguaPC = IDLINGUA.ITALIANO
        tsmInglese.Checked = My.Settings.LinguaPC = IDLINGUA.INGLESE
        tsmPolacco.Checked = My.Settings.LinguaPC = IDLINGUA.POLACCO
        tsmTedesco.Checked = My.Settings.LinguaPC = IDLINGUA.TEDESCO

        ' se i temi sono stati abilitati nel file app.manifest
        ' puo' essere invocata la seguente funzione per cambiare
        ' il tema della grafica in modo da emulare il ribbon Office 2010 e altri
        Select Case My.Settings.Tema
            Case TEMI.BLUE
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                AggiornaSelezioneTema(True, False, False, False, False, False, False, False, TEMI.BLUE)
            Case TEMI.BLACK
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Black
                AggiornaSelezioneTema(False, False, True, False, False, False, False, False, TEMI.BLACK)
            Case TEMI.SPARKLEORANGE
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
                AggiornaSelezioneTema(False, False, False, True, False, False, False, False, TEMI.SPARKLEORANGE)
            Case TEMI.SPARKLEPURPLE
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.SparklePurple
                AggiornaSelezioneTema(False, False, False, False, True, False, False, False, TEMI.SPARKLEPURPLE)
            Case TEMI.SPARKLEBLUE
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
                AggiornaSelezioneTema(False, False, False, False, False, True, False, False, TEMI.SPARKLEBLUE)
            Case TEMI.SYSTEM
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
                AggiornaSelezioneTema(False, False, False, False, False, False, True, False, TEMI.SYSTEM)
            Case TEMI.PROFESSIONAL
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
                AggiornaSelezioneTema(False, False, False, False, False, False, False, True, TEMI.PROFESSIONAL)
            ' Tema 1 and any unknown value both land here. AggiornaSelezioneTema then saves 1, so
            ' an out-of-range setting is rewritten as Silver.
            Case Else
                VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
                AggiornaSelezioneTema(False, True, False, False, False, False, False, False, TEMI.SILVER)
        End Select

        ' aggiorna la lingua dell'interfaccia in base alla preferenza utente
        AggiornaLingua(True)
        ' carica la configurazione
        My.Settings.Reload()

        ' imposta la selezione della icona del menu' in base alla preferenza utente
        tscIcone.SelectedIndex = My.Settings.Icone

        ' nasconde il form splash 
        frmSplashScreen.Close()

        ' aggiorna lo stato della status strip
        AggiornaStatusStripMain()

        ' imposta il titolo del form main per visualizzare la versione
        Me.Text = String.Format(ResourcesLang(23) & " - Vers. {0}", My.Application.Info.Version.ToString())

        ' pulisce le variabili di input/output per le caselle di input numerico
        Messaggio = String.Empty
        ' Titolo and Messaggio carry the title and prompt text into the input dialog.
        Titolo = String.Empty

        ' pulisce il log
        PulisciLog()

        ' aggiorna form
        Me.Refresh()

        ' imposta i gestori degli eventi
        SetupEventHandlers()

        ' avvia il polling
        FlgAvvioPolling = True

        ' This dialog is modal, so Load waits here. FlgAvvioPolling stays True through it and
        ' through the tree rebuild, so the first AfterSelect does not fill the grid with the
        ' placeholder text.
        frmOffline.ShowDialog()

        ' abilita o disattiva il pulsante per il controllo degli stati hw della slave
        CheckButtonStatoFusibili.Enabled = My.Settings.Type_Slave <> TYPE.ST1


        ' Building the tree selects the first slave node, which raises AfterSelect and sets
        ' NumSlaveSel and RealNumChans.
        AggiornaAlberoSelezione()

        FlgAvvioPolling = False
        FlgOnLoad = False

    End Sub

    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Shortcuts with Alt or Shift are ignored entirely.
        If e.Alt OrElse e.Shift Then Exit Sub

        If e.Control Then
            ' combinazioni di tasti con il tasto CTRL
            Select Case e.KeyCode

                Case Keys.F2
                    CheckButtonInstCurr.Checked = True

                Case Keys.F3
                    CheckButtonRMSCurr.Checked = True

                Case Keys.F4
                    CheckButtonGuadagnoCurr.Checked = True

                Case Keys.F5
                    CheckButtonUserMemory.Checked = True

                Case Keys.F6
                    CheckButtonParametri.Checked = True

                Case Keys.F7
                    CheckButtonOffsetCurr.Checked = True

                Case Keys.F8
                    ' The button is disabled for Type_Slave 2, so Ctrl+F8 does nothing then.
                    If CheckButtonStatoFusibili.Enabled Then CheckButtonStatoFusibili.Checked = True

                Case Keys.F9
                    CheckButtonInfoScheda.Checked = True

            End Select
        Else
            ' combinazioni di tasti funzione
            Select Case e.KeyCode

                ' These keys call the click handlers directly, so they act whether or not the
                ' button is shown or enabled at that moment.
                Case Keys.F2
                    btnResetCOM_Click(sender, e)

                Case Keys.F3
                    btnStampa_Click(sender, e)

                Case Keys.F4
                    btnAnnulla_Click(sender, e)

                Case Keys.F5
                    btnSave_Click(sender, e)

                Case Keys.F6
                    btnClear_Click(sender, e)

                Case Keys.F7
                    btnPause_Click(sender, e)

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Abort raises ThreadAbortException inside the polling thread. It is only called if the thread
    ''' was ever created.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' qui possiamo controllare il thread di polling e forzare
        ' la sua terminazione

        If Not (ThreadTx Is Nothing) Then ThreadTx.Abort()

    End Sub

    ''' <summary>
    ''' Exactly one flag should be True. IdTema must match the numbers in the Select in Load (0 to
    ''' 7, with 1 for Silver), because it is saved right away and read back there on the next start.
    ''' </summary>
    Private Sub AggiornaSelezioneTema(ByVal FlgOffice2010Blue As Boolean, ByVal FlgOffice2010Silver As Boolean, _
                                      ByVal FlgOffice2010Black As Boolean, ByVal FlgSparkleOrange As Boolean, _
                                      ByVal FlgSparklePurple As Boolean, ByVal FlgSparkleBlue As Boolean, _
                                      ByVal FlgProfessionalSystem As Boolean, ByVal FlgProfessionalOffice2003 As Boolean, _
                                      ByVal IdTema As Integer)

        tsmTemaOffice2010Blue.Checked = FlgOffice2010Blue
        tsmTemaOffice2010Silver.Checked = FlgOffice2010Silver
        tsmTemaOffice2010Black.Checked = FlgOffice2010Black
        tsmTemaSparkleOrange.Checked = FlgSparkleOrange
        tsmTemaSparklePurple.Checked = FlgSparklePurple
        tsmTemaSparkleBlue.Checked = FlgSparkleBlue
        tsmTemaProfessionalSystem.Checked = FlgProfessionalSystem
        tsmTemaProfessionalOffice2003.Checked = FlgProfessionalOffice2003

        ' salva la preferenza
        My.Settings.Tema = IdTema
        My.Settings.Save()

    End Sub

    Private Sub tsmTemaOffice2010Blue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaOffice2010Blue.Click
        ' A click on the theme that is already checked does nothing, so the palette is not
        ' reapplied and the setting is not saved again.
        If Not tsmTemaOffice2010Blue.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
            AggiornaSelezioneTema(True, False, False, False, False, False, False, False, TEMI.BLUE)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaOffice2010Silver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaOffice2010Silver.Click
        If Not tsmTemaOffice2010Silver.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
            AggiornaSelezioneTema(False, True, False, False, False, False, False, False, TEMI.SILVER)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaOffice2010Black_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaOffice2010Black.Click
        If Not tsmTemaOffice2010Black.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Black
            AggiornaSelezioneTema(False, False, True, False, False, False, False, False, TEMI.BLACK)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaSparkleOrange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaSparkleOrange.Click
        If Not tsmTemaSparkleOrange.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
            AggiornaSelezioneTema(False, False, False, True, False, False, False, False, TEMI.SPARKLEORANGE)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaSparklePurple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaSparklePurple.Click
        If Not tsmTemaSparklePurple.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.SparklePurple
            AggiornaSelezioneTema(False, False, False, False, True, False, False, False, TEMI.SPARKLEPURPLE)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaSparkleBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaSparkleBlue.Click
        If Not tsmTemaSparkleBlue.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
            AggiornaSelezioneTema(False, False, False, False, False, True, False, False, TEMI.SPARKLEBLUE)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaProfessionalSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaProfessionalSystem.Click
        If Not tsmTemaProfessionalSystem.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
            AggiornaSelezioneTema(False, False, False, False, False, False, True, False, TEMI.SYSTEM)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaProfessionalOffice2003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemaProfessionalOffice2003.Click
        If Not tsmTemaProfessionalOffice2003.Checked Then
            VelteRa_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
            AggiornaSelezioneTema(False, False, False, False, False, False, False, True, TEMI.PROFESSIONAL)
            AggiornaStatusStripMain()
        End If
    End Sub

    '' gestisce il pulsante per 'pin' o 'unpin' della barra inferiore
    '' per fare ciò' manipola lo splitter contenitore tra le
    '' parti superiore e inferiore
    Private Sub buttonSpecUpDown_Click(sender As Object, e As EventArgs) Handles buttonSpecUpDown.Click
        ' sospende temporaneamente il layout
        MainSplitContainerVertical.SuspendLayout()
        ' FixedPanel.None marks the expanded state. Each branch switches the state, so the next
        ' click undoes it.
        If MainSplitContainerVertical.FixedPanel = FixedPanel.None Then
            ' vuole spostare il gruppo verso il basso
            MainSplitContainerVertical.FixedPanel = FixedPanel.Panel2
            MainSplitContainerVertical.IsSplitterFixed = True

            ' recupera l'ultima altezza memorizzata
            _heightUpDown = MainSplitContainerVertical.Panel2.Height

            ' calcola le dimensioni che sono richieste
            Dim needHeight As Integer = GroupRightBottom.PreferredSize.Height

            ' imposta il pannello inferiore in modo che non possa
            ' essere ridotto ad una dimensione troppo piccola
            MainSplitContainerVertical.Panel2MinSize = needHeight

            ' richiede le dimensioni per splitter
            MainSplitContainerVertical.SplitterDistance = MainSplitContainerVertical.Height
            ' The menu check mirrors whether the lower panel is expanded.
            tsmParametri.Checked = False

        Else
            ' vuole ridurre il gruppo dalla posizione inferiore
            MainSplitContainerVertical.FixedPanel = FixedPanel.None
            MainSplitContainerVertical.IsSplitterFixed = False

            ' imposta il pannello inferiore in modo che non possa
            ' essere ridotto ad una dimensione troppo piccola
            MainSplitContainerVertical.Panel2MinSize = 30

            ' imposta l'altezza ripristinando l'altezza salvata recentemente
            MainSplitContainerVertical.SplitterDistance = MainSplitContainerVertical.Height - _heightUpDown - MainSplitContainerVertical.SplitterWidth - 50
            tsmParametri.Checked = True
        End If

        ' riprende il layout temporaneamente sospeso
        MainSplitContainerVertical.ResumeLayout()

    End Sub

    '' gestisce il pulsante di 'pin' o 'unpin' della barra laterale sinistra
    '' per fare ciò' manipola lo splitter contenitore tra la parte superiore e quella inferiore
    Private Sub buttonSpecLeftRight_Click(sender As Object, e As EventArgs) Handles buttonSpecLeftRight.Click
        ' sospende temporaneamente il layout
        MainSplitContainerHorizontal.SuspendLayout()
        If MainSplitContainerHorizontal.FixedPanel = FixedPanel.None Then
            ' vuole spostare il pannello verso sinistra
            MainSplitContainerHorizontal.FixedPanel = FixedPanel.Panel1

            MainSplitContainerHorizontal.IsSplitterFixed = True

            ' salva la larghezza
            _widthLeftRight = GroupLeft.Width

            ' imposta il pannello destro in modo che non possa
            ' essere ridotto troppo
            Dim widthCaption As Integer = 31
            ' 31 pixels leaves room for the header once it is turned to the right side.
            MainSplitContainerHorizontal.Panel1MinSize = widthCaption

            ' calcola le dimensioni richieste per splitter
            MainSplitContainerHorizontal.SplitterDistance = widthCaption


            ' aggiorna lo stato dei pulsanti
            GroupLeft.HeaderPositionPrimary = VisualOrientation.Right
            ' The pin button moves with the rotated header; it goes back to Far when the panel is
            ' restored.
            GroupLeft.ButtonSpecs(0).Edge = PaletteRelativeEdgeAlign.Near
            tsmStruttura.Checked = False
        Else

            ' vuole ripristinare il pannello sinistro nell'aspetto normale
            MainSplitContainerHorizontal.FixedPanel = FixedPanel.None
            MainSplitContainerHorizontal.IsSplitterFixed = False

            ' imposta il panel destro in modo che non possa
            ' essere ridotto troppo
            MainSplitContainerHorizontal.Panel1MinSize = 100

            ' recupera la larghezza salvata
            MainSplitContainerHorizontal.SplitterDistance = _widthLeftRight

            ' aggiorna lo stato dei pulsanti
            GroupLeft.HeaderPositionPrimary = VisualOrientation.Top
            GroupLeft.ButtonSpecs(0).Edge = PaletteRelativeEdgeAlign.Far
            tsmStruttura.Checked = True
        End If

        ' riprende il layout temporaneamente sospeso
        MainSplitContainerHorizontal.ResumeLayout()
    End Sub

    Public Sub AggiornaAlberoSelezione()

        Try

            ' è reinizializzata la struttura Master
            TreeViewStruttura.Nodes.Clear()
            TreeViewStruttura.Nodes.Add(ResourcesLang(73))
            TreeViewStruttura.Nodes(0).ImageIndex = 0

            ' impostazione del controllo tree per la gestione del master
            Dim nodoMaster As System.Windows.Forms.TreeNode
            nodoMaster = TreeViewStruttura.Nodes(0)

            ' ricerca degli apparati
            For slave As Integer = 0 To My.Settings.Num_Slave

                ' With 16 or more slaves, every node shows the channel count of slave 0.
                ' AfterSelect uses the same rule at the RealNumChans step, so both places must
                ' change together.
                If My.Settings.Num_Slave >= 16 Then
                    ' configurazione generica
                    nodoMaster.Nodes.Add(ResourcesLang(54) & " [" & ArrayNumChans(Num_Canali(0)).ToString.PadLeft(2, "0"c) & " CH] " & "Addr." & (slave + My.Settings.Addr_Slave).ToString())
                Else
                    ' variabile
                    nodoMaster.Nodes.Add(ResourcesLang(54) & " [" & ArrayNumChans(Num_Canali(slave)).ToString.PadLeft(2, "0"c) & " CH] " & "Addr." & (slave + My.Settings.Addr_Slave).ToString())
                End If

                ' The last node added is always the one for the current slave.
                nodoMaster.Nodes(nodoMaster.Nodes.Count - 1).ImageIndex = 1
                nodoMaster.Nodes(nodoMaster.Nodes.Count - 1).BackColor = TreeViewStruttura.BackColor

                ' imposta il primo nodo 
                If slave = 0 Then
                    ' Selecting the first slave raises AfterSelect while the tree is still being
                    ' filled.
                    TreeViewStruttura.SelectedNode = nodoMaster.Nodes(0)
                End If

            Next

            ' espande la lista
            TreeViewStruttura.ExpandAll()

            ' forza update dell'albero
            TreeViewStruttura.Update()

        Catch ex As Exception
            ' On an error the tree may be left partly built.
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' evento generato alla selezione di un nodo dell'albero 
    ' che rappresenta la struttura gerarchica
    Private Sub TreeViewStruttura_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewStruttura.AfterSelect

        ' Setting SelectedNode here raises AfterSelect again for the first slave before this call
        ' goes on with that same node.
        If TreeViewStruttura.SelectedNode.Text.StartsWith(ResourcesLang(73)) Then
            ' non può essere selezionato il nodo che contiene la stringa della versione
            '(è visualizzato perche' manca un titolo nel DialogText)
            TreeViewStruttura.SelectedNode = TreeViewStruttura.SelectedNode.Nodes(0)
        End If
        ' The previous slave is kept to tell whether the selection really changed.
        Dim precNumSlaveSel As Integer = NumSlaveSel


        ' ricava il numero della slave selezionata dal percorso del nodo
        With TreeViewStruttura.SelectedNode

            Dim Idx As Integer = 0
            ' FullPath joins node texts with the TreeView path separator, "\" by default, so a
            ' slave node reads as root text, "\", then its own text; the root alone has no
            ' separator and maps to slave 0.
            Dim idxSpazio As Integer = .FullPath.IndexOf("\")
            If idxSpazio < 0 Then NumSlaveSel = 0 : GoTo ExitProcSel
            With .FullPath.Substring(idxSpazio + 1)
                ' The first "." after the separator must be the one in "Addr.", so the slave label
                ' from ResourcesLang(54) must not contain a dot.
                Idx = .IndexOf(".")
                If Idx < 0 Then NumSlaveSel = 0 : GoTo ExitProcSel
                Dim Idx2 = .IndexOf(" ", Idx + 2)
                If Idx2 < 0 Then
                    ' With no space after the dot, everything after it is the address. For
                    ' example, "... [08 CH] Addr.7" with Addr_Slave 5 gives NumSlaveSel 2.
                    NumSlaveSel = CInt(.Substring(Idx + 1)) - My.Settings.Addr_Slave
                Else
                    ' When a space follows, the digits are read from two characters after the dot
                    ' up to that space, so this form expects exactly one character between the dot
                    ' and the number.
                    NumSlaveSel = CInt(.Substring(Idx + 2, Idx2 - Idx - 2)) - My.Settings.Addr_Slave
                End If
            End With

ExitProcSel:
        End With

        ' imposta il numero di canali
        If My.Settings.Num_Slave >= 16 Then
            ' This is the same rule used when the tree is built.
            RealNumChans = Num_Canali(0)
        Else
            RealNumChans = Num_Canali(NumSlaveSel)
        End If

        ' Aggiorna la struttura gerarchica di destra
        GroupRightTop.ValuesPrimary.Heading = ArrayTypeSlave(My.Settings.Type_Slave) & " - " & ResourcesLang(75)
        ' The heading shows a 1-based slave number next to its bus address.
        GroupRightBottom.ValuesPrimary.Heading = ResourcesLang(57) & " n^ " & (NumSlaveSel + 1) & _
                                                  " - Addr. " & (My.Settings.Addr_Slave + NumSlaveSel).ToString()

        ' aggiorna lista debug se e' visibile la lista dei dati 
        AggiornaElencoDebug()

        ' se non era in polling e il nodo selezionato e' differente dal 
        ' precedente azzera l'ultima lettura dei dati per mostrare la stringa 
        ' WAIT REFRESH
        ' non azzera nel caso stiamo avviando il polling
        If FlgAvvioPolling = False _
           AndAlso NumSlaveSel <> precNumSlaveSel Then
            ' Example: if ArrayNumChans(RealNumChans) is 8, the array gets 18 entries, all showing
            ' the placeholder until the next reading. This is skipped during startup and when the
            ' same slave is picked again.
            Array.Resize(ValueDATA_IEC, 10 + ArrayNumChans(RealNumChans))
            For cont As Integer = 0 To ValueDATA_IEC.Count - 1
                ValueDATA_IEC(cont) = "Wait Refresh..."
            Next
        End If

        'flag che forza il ridisegno della griglia;
        FlgRestartCont = True

    End Sub

    Private Sub TreeViewStruttura_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewStruttura.NodeMouseClick
        ' A right click also selects the node, which raises AfterSelect for it.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            TreeViewStruttura.SelectedNode = e.Node
        End If
    End Sub

    Private Sub buttonSpecLog_Click(sender As Object, e As EventArgs) Handles buttonSpecLog.Click

        ' portiamo in primo piano la rich text box (log)
        Me.rtbLogSeriale.BringToFront()

        ' The save, clear and pause buttons belong to the log view only; the table view hides them
        ' again.
        btnSave.Visible = True
        btnSave.BringToFront()

        btnClear.Visible = True
        btnClear.BringToFront()

        btnPause.Visible = True
        btnPause.BringToFront()

        buttonSpecLog.Checked = ButtonCheckState.Checked
        buttonSpecTabella.Checked = ButtonCheckState.Unchecked

    End Sub

    Private Sub buttonSpecTabella_Click(sender As Object, e As EventArgs) Handles buttonSpecTabella.Click

        ' portiamo in primo piano la data grid view (tabella)
        Me.dgvSlave.BringToFront()
        btnSave.Visible = False
        btnClear.Visible = False
        btnPause.Visible = False

        buttonSpecLog.Checked = ButtonCheckState.Unchecked
        buttonSpecTabella.Checked = ButtonCheckState.Checked

    End Sub

    ''' <summary>
    ''' The log pointer, the line counter, the buffer and the text box are cleared together so they
    ''' stay in step.
    ''' </summary>
    Public Sub PulisciLog()
        LastPtLog = 0
        IdLineLog = 0
        Array.Resize(LogSeriale, 0)
        rtbLogSeriale.Clear()
    End Sub

    ' cliccking in cells - start edit mode
    Private Sub dgvSlave_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSlave.CellClick

        ' Check if the device header were clicked for modification
        If e.RowIndex < 0 Then Exit Sub
        ' With Protocollo 2 no cell is editable, and the selection is not moved to column 1.
        If My.Settings.Protocollo = PROT.IEC101 Then Exit Sub

        ' Column 4 is the only editable column, and a write is accepted only while FlgStartDebug
        ' is set.
        If e.ColumnIndex = 4 Then
            If Not FlgStartDebug Then
                MessageBox.Show(ResourcesLang(47), ResourcesLang(85), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' colonna di input 
            ' imposta le variabili locali che controllano il form richiesta
            IdWrite = e.RowIndex
            ' 65535 is the largest unsigned 16-bit value; the five-character limit on the answer
            ' box matches its five digits.
            MaxValInput = 65535

            Titolo = ResourcesLang(85)
            Messaggio = dgvSlave.Item(0, e.RowIndex).Value.ToString() & vbCrLf & ResourcesLang(85) & " : "

            ' controllare il valore della colonna display 
            ' il valore dovrebbe essere un numero a virgola mobile
            If dgvSlave.Item(1, e.RowIndex).Value.ToString() = String.Empty OrElse _
               dgvSlave.Item(1, e.RowIndex).Value.ToString().ToUpper().Contains("ERROR") Then
                ' valore di input non valido
                NewVal = 0
            Else
                ' Get the value and show it 
                NewVal = dgvSlave.Item(1, e.RowIndex).Value.ToString()
            End If

            frmRichiesta.txtRisposta.MaxLength = 5

            ' mostra la form 
            frmRichiesta.ShowDialog()

            ' aggiorna il valore 
            If NewVal <> String.Empty Then

                ' il dato sarà scritto o subito o alla prossima iterazione di polling
                WriteVal = NewVal
                ' FlgWrite is set last, after IdWrite and WriteVal hold the row and value to
                ' write. An empty NewVal after the dialog leaves no write pending.
                FlgWrite = 1
            End If

        End If

        ' This runs for a click in any column, not only the input column.
        dgvSlave.Item(1, e.RowIndex).Selected = True


    End Sub

    Private Sub txtTemperature_TextChanged(sender As Object, e As EventArgs) Handles txtTemperature.TextChanged

        If FlgOnLoad Then Exit Sub
        ' Non-numeric text is ignored, so the last valid value stays saved. CInt rounds decimals
        ' (for example "21.6" becomes 22) and throws on numbers outside the Integer range.
        If Not IsNumeric(txtTemperature.Text) Then Exit Sub
        ' salva la configurazione
        My.Settings.Temperature = CInt(txtTemperature.Text)
        My.Settings.Save()

    End Sub

    Private Sub btnResetCOM_Click(sender As Object, e As EventArgs) Handles btnResetCOM.Click
        ' This only raises the flag; nothing here touches the port.
        FlgResetCOM = True
    End Sub

    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click

        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim myStream As Stream = Nothing
        Dim result As Integer

        Try

            ' imposta Nothing al file writer globale
            FileWriter = Nothing

            SaveFileDialog1.Title = ResourcesLang(95)
            SaveFileDialog1.InitialDirectory = My.Settings.DirSalva
            SaveFileDialog1.Filter = ResourcesLang(58) & " (*.txt)|*.txt|" & ResourcesLang(67) & " (*.*)|*.*"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.RestoreDirectory = False
            SaveFileDialog1.OverwritePrompt = True

            result = SaveFileDialog1.ShowDialog()

            ' Exit Sub still runs the Finally block.
            If result <> DialogResult.OK Then Exit Sub

            myStream = SaveFileDialog1.OpenFile()

            If (myStream Is Nothing) Then Exit Sub

            ' apre il file writer
            FileWriter = New StreamWriter(myStream)

            ' salva il path sorgente scelto su file di settings
            My.Settings.DirSalva = Path.GetDirectoryName(SaveFileDialog1.FileName)
            My.Settings.Save()

            ' scrive informazioni preliminari 
            FileWriter.WriteLine(ResourcesLang(62) & " : " & Date.Now())
            FileWriter.WriteLine(String.Empty)

            ' scrive i dati di intestazione richiesti
            For cont As Integer = 0 To NumData - 1
                ' Names are padded to 30 characters, so the colons line up. For example, a
                ' 12-character name gets 18 spaces. A name longer than 30 gives StrDup a negative
                ' count, which throws.
                FileWriter.WriteLine(dgvSlave.Item(0, cont).Value.ToString() & _
                                     StrDup(30 - dgvSlave.Item(0, cont).Value.ToString().Length, " "c) & ": " & _
                                     dgvSlave.Item(1, cont).Value.ToString() & " " & _
                                     dgvSlave.Item(2, cont).Value.ToString() _
                                     )
            Next

            ' chiude il file writer
            FileWriter.Close()

            ' segnala completamento operazione
            MessageBox.Show(ResourcesLang(48), ResourcesLang(95), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Check this again, since we need to make sure we didn't throw an exception on open.
            ' chiude il file writer se ancora 'aperto' 
            If (Not (FileWriter Is Nothing)) Then
                ' Finally also runs after a cancel or an error. The global writer is closed and
                ' cleared here so no later code writes to a closed file.
                FileWriter.Close()
            End If
            FileWriter = Nothing
            If (Not (myStream Is Nothing)) Then myStream.Close()
        End Try
    End Sub

    ' imposta la variabile di controllo per interruzione sequenza
    ' di send messages
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        FlgAnnulla = True
        ' The button stays disabled until other code enables it again, so repeated clicks have no
        ' effect.
        btnAnnulla.Enabled = False
    End Sub

End Class
