' Handles the main form's toolbar buttons, menu items and three timers, which share state through
' form-level fields and flags. TimerTesti redraws the dgvSlave grid from the ValueDATA or
' ValueDATA_IEC arrays on each tick, colouring cells yellow when empty, red when the text contains
' "Error" and green otherwise. It also drives the wait form while FlgWrite is 2, a confirmation
' when it is 3, and the message and offline dialogs once FlgClose is set. Write menu items fill
' IdWrite and WriteVal before setting FlgWrite to 1. TimerLog moves buffered serial log lines into
' the log box one per tick unless paused.
Imports System.IO
Imports System.Threading

Partial Public Class frmMain

    ''' <summary>
    ''' Asks for a target file and saves the whole log box; the chosen filter index decides the save
    ''' format.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Ret As Integer

        Dim _SaveFileDialog As New SaveFileDialog

        Try

            _SaveFileDialog.Title = ResourcesLang(101)  ' Save

            ' DirSalva is treated as a file path, so only its folder part is used; an empty
            ' setting leaves the dialog's default folder.
            _SaveFileDialog.InitialDirectory = If(My.Settings.DirSalva = String.Empty, String.Empty, Path.GetDirectoryName(My.Settings.DirSalva))
            ' Filter index 1 is the *.txt entry and index 2 is *.*, which the format choice below
            ' depends on.
            _SaveFileDialog.Filter = ResourcesLang(58) & " (*.txt)|*.txt|" & ResourcesLang(67) & " (*.*)|*.*"
            _SaveFileDialog.FilterIndex = 1
            _SaveFileDialog.RestoreDirectory = False
            _SaveFileDialog.OverwritePrompt = True

            Ret = _SaveFileDialog.ShowDialog()

            If Ret = Windows.Forms.DialogResult.OK Then
                ' The text file filter saves plain text; All files saves RTF.
                rtbLogSeriale.SaveFile(_SaveFileDialog.FileName, If(_SaveFileDialog.FilterIndex = 1, RichTextBoxStreamType.PlainText, RichTextBoxStreamType.RichText))
                MessageBox.Show(ResourcesLang(59), ResourcesLang(101), MessageBoxButtons.OK, MessageBoxIcon.Information)      ' Inf. Salvataggio
            End If

        Catch ex As Exception

            ' Any failure from the dialog or from SaveFile is only reported; the log box keeps its
            ' contents.
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error) ' Errore

        End Try

    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        PulisciLog()
    End Sub

    ''' <summary>
    ''' While FlgPause is True, TimerLog stops appending, but LastPtLog stays put, so buffered lines
    ''' appear after resuming. The button shows the action the next click will perform.
    ''' </summary>
    Private Sub btnPause_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPause.Click

        If FlgPause Then
            btnPause.Text = ResourcesLang(103)  ' Pausa
            btnPause.Values.Image = My.Resources.Pause
            FlgPause = False
        Else
            btnPause.Text = "Play"
            btnPause.Values.Image = My.Resources.Play
            FlgPause = True
        End If

    End Sub

    ''' <summary>
    ''' Periodic UI refresh. Any exception inside is turned into a close request (see the Catch), so
    ''' the next tick shows the error and opens the offline dialog.
    ''' </summary>
    Private Sub TimerTesti_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTesti.Tick

        Dim idx, cnt As Integer
        Dim Res As String

        Try

            ' Nothing is refreshed while the form is still loading.
            If FlgOnLoad Then Exit Sub

            ' ****************
            ' Gestione Write
            ' ****************

            If FlgWrite = 2 Then
                ' label - "Attendere..." - Wait...
                If frmWait.Visible = False Then frmWait.Show()
                ' The shown address is the base slave address plus the selected slave index; for
                ' example, base 1 and index 2 show 3.
                frmWait.lblInfo.Text = "Addr. SMU : " & (My.Settings.Addr_Slave + NumSlaveSel).ToString & " / " & ResourcesLang(81) & " : " & CStr(IdWrite) & " - " & CStr(WriteVal)
                frmWait.Refresh()
                frmWait.BringToFront()
            ElseIf FlgWrite = 3 Then     ' Write OK
                ' The flag is cleared before the modal box, because Windows Forms timer ticks keep
                ' firing inside MessageBox's message loop and would otherwise show it again.
                FlgWrite = 0
                frmWait.Close()

                MessageBox.Show(ResourcesLang(59), ResourcesLang(128), MessageBoxButtons.OK, MessageBoxIcon.Information) ' Inf. 

            ElseIf frmWait.Visible = True Then
                ' Any other FlgWrite value closes a wait form left open.
                frmWait.Close()
            End If

            ' ****************************************
            ' Gestione modalità OFFLINE e chiusura
            ' ****************************************

            If FlgClose Then

                ' Both timers are stopped before the modal dialogs so that ticks cannot re-enter
                ' this path while the dialogs pump messages.
                TimerTesti.Enabled = False           ' disattivo timer 
                TimerIEC.Enabled = False

                If Fase_Messaggio <> String.Empty Then

                    ' Stile picks the frmMessage appearance: 1 for the offline text, 0 after a
                    ' successful operation (FlgOK) and 2 for an error.
                    If Fase_Messaggio = ResourcesLang(65) Then   ' OFFLINE
                        Stile = 1
                        frmMessage.ShowDialog()

                    Else

                        Stile = If(FlgOK, 0, 2)
                        frmMessage.ShowDialog()

                    End If

                End If

                ' The message and title are cleared so the same text is not shown on a later
                ' close.
                Fase_Messaggio = String.Empty
                Fase_Titolo = String.Empty
                FlgWrite = 0

                MainSplitContainerHorizontal.Visible = False
                ' FlgAvvioPolling stays True only while the offline dialog is open, and it is
                ' reset after the selection tree has been refreshed.
                FlgAvvioPolling = True

                frmOffline.ShowDialog()

                AggiornaAlberoSelezione()

                FlgAvvioPolling = False

            End If

            ' The status icon switches to the online image only when the status text contains
            ' ResourcesLang(61).
            tssLabelStato.Text = LabelStato
            If LabelStato.Contains(ResourcesLang(61)) Then
                tssLabelStato.Image = My.Resources.Connect32     ' Online
            Else
                tssLabelStato.Image = My.Resources.Info32
            End If

            ' In IEC mode the grid is filled from ValueDATA_IEC and the sub exits, skipping the
            ' multidrop and ValueDATA handling below.
            If My.Settings.Protocollo = PROT.IEC101 Then    ' IEC

                Dim max As Integer
                ' The fuse view has one row per channel, ArrayNumChans(RealNumChans); every other
                ' view has NumData rows. The bound is the count minus 1.
                max = If(CheckedButtonName = "CheckButtonStatoFusibili", ArrayNumChans(RealNumChans), NumData) - 1
                For idx = 0 To max

                    Select Case CheckedButtonName
                        Case "CheckButtonParametri"
                            ' The row-to-index map skips IEC indexes 1 and 6: row 0 reads 0, rows
                            ' 1 to 4 read 2 to 5, and row 5 reads 7.
                            If idx > 4 Then
                                Res = ValueDATA_IEC(idx + 2)
                            ElseIf idx > 0 Then
                                Res = ValueDATA_IEC(idx + 1)
                            Else
                                Res = ValueDATA_IEC(idx)
                            End If
                            dgvSlave.Item(1, idx).Value = Res
                            If Res = String.Empty Then
                                dgvSlave.Item(1, idx).Style.BackColor = Color.Yellow
                            Else
                                dgvSlave.Item(1, idx).Style.BackColor = If(Res.Contains("Error"), Color.Red, Color.LightGreen)
                            End If
                        Case "CheckButtonRMSCurr"
                            ' RMS rows start at IEC index 10, so row 0 reads index 10 and row 3
                            ' reads index 13.
                            dgvSlave.Item(1, idx).Value = ValueDATA_IEC(idx + 10)
                            If ValueDATA_IEC(idx + 10) = String.Empty Then
                                dgvSlave.Item(1, idx).Style.BackColor = Color.Yellow
                            Else
                                dgvSlave.Item(1, idx).Style.BackColor = If(ValueDATA_IEC(idx + 10).Contains("Error"), Color.Red, Color.LightGreen)
                            End If
                        ' Views without IEC data are marked in orange instead of keeping old
                        ' values.
                        Case Else
                            dgvSlave.Item(1, idx).Value = "Not Available"
                            dgvSlave.Item(1, idx).Style.BackColor = Color.Orange
                    End Select

                Next

                Exit Sub

            End If

            ' **************************************************
            ' MULTIDROP Gestione COM per Selezione Dati Slave
            ' **************************************************

            If FlgMultidrop Then               ' Seconda Linea

                ' The loop includes Num_Slave, so there are Num_Slave + 1 rows. The port settings
                ' are zero-based, so PortaComPC_1 = 0 is shown as "COM 1".
                For cnt = 0 To My.Settings.Num_Slave

                    dgvInputs.Item(1, cnt).Value = If(COM_Slave(cnt) = 0, "COM " & (My.Settings.PortaComPC_1 + 1).ToString, "COM " & (My.Settings.PortaComPC_2 + 1).ToString)
                    dgvInputs.Item(2, cnt).Value = Inputs_Multidrop(cnt)

                Next

            End If

            ' The loop includes NumData. Indexes below it are grid rows, and index NumData holds
            ' the inputs word.
            For idx = 0 To NumData

                ' Guards against ValueDATA holding fewer entries than NumData + 1.
                If idx < ValueDATA.Count Then
                    If ValueDATA(idx) IsNot Nothing Then

                        ' ****************
                        ' Gestione X INPUTS
                        ' ****************
                        If idx = NumData Then
                            Res = String.Empty

                            Dim ValX As Long
                            If ValueDATA(idx) = String.Empty OrElse ValueDATA(idx) = "Read Error" Then
                                ' Assigning Nothing to a Long gives 0, so an empty or failed read
                                ' shows all inputs as 0.
                                ValX = Nothing
                            Else
                                ValX = CLng(ValueDATA(idx))
                            End If

                            ' The loop builds the binary digits least significant first and runs
                            ' at least once, so 0 yields "0".
                            Do
                                Res &= ValX Mod 2
                                ValX \= 2
                            Loop While ValX > 0

                            ' Example: 10 builds "0101", reversed "1010", padded to
                            ' "0000000000001010", and Substring(12, 4) keeps the lowest four bits,
                            ' "1010".
                            Res = StrReverse(Res).PadLeft(16, "0")

                            lblValInputs.Text = Res.Substring(12, 4)

                        ElseIf idx < ValueDATA.Count Then

                            If CheckedButtonName = "CheckButtonStatoFusibili" Then

                                ' Each channel row shows one bit. Channels 0 to 15 use
                                ' ValueDATA(0) and higher ones use ValueDATA(1); for example,
                                ' channel 18 tests bit 2 (value 4) of ValueDATA(1). Empty or
                                ' failed reads count as 0, so the channel shows OFF.
                                For cnt = 0 To ArrayNumChans(RealNumChans) - 1
                                    If cnt < 16 Then
                                        Dim Temp As String = If(ValueDATA(0) = String.Empty OrElse ValueDATA(0) = "Read Error", "0", ValueDATA(0))
                                        dgvSlave.Item(1, cnt).Value = If((CLng(Temp) And CLng((2 ^ cnt))) > 0, "ON", "OFF")
                                    Else
                                        Dim Temp As String = If(ValueDATA(1) = String.Empty OrElse ValueDATA(1) = "Read Error", "0", ValueDATA(1))
                                        dgvSlave.Item(1, cnt).Value = If((CLng(Temp) And CLng((2 ^ (cnt - 16)))) > 0, "ON", "OFF")
                                    End If
                                    ' The colour comes from ValueDATA(idx) of the current outer
                                    ' row, so every outer pass repaints all channel rows.
                                    If ValueDATA(idx) = String.Empty Then
                                        dgvSlave.Item(1, cnt).Style.BackColor = Color.Yellow
                                    Else
                                        dgvSlave.Item(1, cnt).Style.BackColor = If(ValueDATA(idx).Contains("Error"), Color.Red, Color.LightGreen)
                                    End If
                                Next

                            ElseIf CheckedButtonName = "CheckButtonInfoScheda" Then

                                ' Rows 1 to 4, errors and empty values are shown as they are.
                                ' Other rows become four-digit hex; for example, 255 shows "00FF".
                                If idx = 1 OrElse idx = 2 OrElse idx = 3 OrElse idx = 4 OrElse ValueDATA(idx).Contains("Error") OrElse ValueDATA(idx) = String.Empty Then
                                    dgvSlave.Item(1, idx).Value = ValueDATA(idx)
                                Else
                                    dgvSlave.Item(1, idx).Value = Hex(ValueDATA(idx)).PadLeft(4, "0")
                                End If
                                If ValueDATA(idx) = String.Empty Then
                                    dgvSlave.Item(1, idx).Style.BackColor = Color.Yellow
                                Else
                                    dgvSlave.Item(1, idx).Style.BackColor = If(ValueDATA(idx).Contains("Error"), Color.Red, Color.LightGreen)
                                End If

                                ' ************************************
                                ' Gestione Numeri signed da NEGATIVO
                                ' ************************************
                            ElseIf CheckedButtonName = "CheckButtonInstCurr" OrElse CheckedButtonName = "CheckButtonRMSCurr" OrElse CheckedButtonName = "CheckButtonParametri" Then  ' Correnti e Parametri storici

                                ' These views hold signed values, so raw unsigned words are
                                ' converted before display.
                                If ValueDATA(idx) = String.Empty Then
                                    dgvSlave.Item(1, idx).Value = ValueDATA(idx)
                                    dgvSlave.Item(1, idx).Style.BackColor = Color.Yellow
                                Else
                                    If Not ValueDATA(idx).Contains("Error") Then

                                        Dim VAL, Stringa As String, Num As Long
                                        Stringa = String.Empty
                                        ' Rows 6 and 7 together hold one 32-bit energy value, with
                                        ' row 7 as the high word and row 6 as the low word. For
                                        ' example, 7 = 1 and 6 = 500 gives "0001" & "01F4" =
                                        ' 66036. Row 6 shows it divided by 1000 (66.036), while
                                        ' row 7 shows 66036. A high word of 8000 hex or more gives
                                        ' a value above Int32.MaxValue, shown less Int32.MaxValue.
                                        If CheckedButtonName = "CheckButtonParametri" AndAlso (idx = 6 OrElse idx = 7) AndAlso _
                                           ValueDATA(6) <> String.Empty AndAlso ValueDATA(7) <> String.Empty AndAlso Not ValueDATA(6).Contains("Error") AndAlso Not ValueDATA(7).Contains("Error") Then  ' Energia
                                            VAL = Hex(ValueDATA(6)).PadLeft(4, "0")
                                            Dim VAL2 As String = Hex(ValueDATA(7)).PadLeft(4, "0")

                                            Num = Convert.ToInt64(VAL2 & VAL, 16)

                                            If Num > Int32.MaxValue Then
                                                Stringa = CType(Num - Int32.MaxValue, Integer).ToString
                                            Else
                                                Stringa = Convert.ToInt32(VAL2 & VAL, 16)
                                            End If

                                            If idx = 6 Then
                                                Stringa = CDbl(Stringa) / 1000
                                            End If
                                        Else
                                            ' Values above 32767 are read as 16-bit two's
                                            ' complement; for example, 65535 becomes 65535 - 65536
                                            ' = -1, and 32768 becomes -32768.
                                            Num = CInt(ValueDATA(idx))
                                            If Num > Int16.MaxValue Then
                                                Stringa = (Num - (UInt16.MaxValue + 1)).ToString   ' Da Negativo
                                            Else
                                                Stringa = ValueDATA(idx)
                                            End If
                                        End If

                                        ' Only valid numbers reach this point, because empty and
                                        ' error values were handled above, so the cell is always
                                        ' green.
                                        dgvSlave.Item(1, idx).Value = Stringa
                                        dgvSlave.Item(1, idx).Style.BackColor = Color.LightGreen
                                    Else
                                        dgvSlave.Item(1, idx).Value = ValueDATA(idx)
                                        dgvSlave.Item(1, idx).Style.BackColor = Color.Red
                                    End If
                                End If

                            Else
                                ' Any other view shows the raw text unchanged.
                                dgvSlave.Item(1, idx).Value = ValueDATA(idx)
                                If ValueDATA(idx) = String.Empty Then
                                    dgvSlave.Item(1, idx).Style.BackColor = Color.Yellow
                                Else
                                    dgvSlave.Item(1, idx).Style.BackColor = If(ValueDATA(idx).Contains("Error"), Color.Red, Color.LightGreen)
                                End If

                            End If

                            ' ****************
                        End If

                    End If
                End If

            Next

        Catch ex As Exception

            ' The close request is picked up on the next tick, which shows ex.Message with the
            ' error style (FlgOK is False) and opens the offline dialog.
            Fase_Messaggio = ex.Message
            Fase_Titolo = ResourcesLang(22) ' Errore
            FlgOK = False
            FlgClose = True

        End Try

    End Sub

    ''' <summary>
    ''' CntSec counts down once per tick and stops at 0. The label shows the last IEC receive time,
    ''' the countdown padded to two digits (7 shows "07") and the lowest four input bits.
    ''' </summary>
    Private Sub TimerIEC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIEC.Tick

        If CntSec > 0 Then
            CntSec -= 1
        End If

        Dim Res As String = String.Empty

        Dim Conv As Long

        ' Placeholder and error texts count as 0 so that CLng is only given numeric text.
        Conv = If(ValueDATA_IEC(1) = String.Empty OrElse ValueDATA_IEC(1) = "IEC Error" OrElse ValueDATA_IEC(1) = "Read Error" OrElse _
                  ValueDATA_IEC(1) = "Wait Refresh...", 0, CLng(ValueDATA_IEC(1)))

        ' Uses the same binary conversion as the X inputs handling in TimerTesti_Tick.
        Do
            Res &= Conv Mod 2
            Conv \= 2
        Loop While Conv > 0

        Dim stringaOutput As String = StrReverse(Res).PadLeft(16, "0")

        lblValInputs.Text = TimeReceivedIEC & " -+- Refresh: " & CntSec.ToString.PadLeft(2, "0") & " sec. -+- Inputs: " & stringaOutput.Substring(12, 4)

    End Sub

    Private Sub TimerLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLog.Tick

        ' At most one line is appended per tick, and only while the buffer holds more entries than
        ' the box has lines. LastPtLog indexes the next line to append.
        If FlgPause = False AndAlso LogSeriale.Length > rtbLogSeriale.Lines.Count Then
            rtbLogSeriale.AppendText(LogSeriale(LastPtLog) & vbCrLf)
            ' Moving the selection to the end keeps the caret after the newest line.
            rtbLogSeriale.SelectionStart = rtbLogSeriale.Text.Length
            LastPtLog += 1
        End If

    End Sub

    Private Sub CheckSet_CheckedButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSet.CheckedButtonChanged
        ' TimerTesti_Tick compares this name with fixed button names to choose how each grid row
        ' is shown.
        CheckedButtonName = CheckSet.CheckedButton.Name
        AggiornaElencoDebug()
        FlgRestartCont = True
    End Sub

    ''' <summary>
    ''' Write request: the dialog starts from the value in grid row 9 and accepts up to five
    ''' characters. A write is queued (FlgWrite = 1) only if NewVal is non-empty after the dialog.
    ''' FlgRestart stays False.
    ''' </summary>
    Private Sub tsmSogliaCorrente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSogliaCorrente.Click
        IdWrite = CURRENT_THRESHOLD
        MaxValInput = 1000
        FlgRestart = False
        Titolo = ResourcesLang(117)     ' Soglia Corrente
        Messaggio = ResourcesLang(85) & " " & ResourcesLang(116) & " : "   ' Inserire xxxxx 
        NewVal = dgvSlave.Item(1, 9).Value.ToString
        frmRichiesta.txtRisposta.MaxLength = 5
        frmRichiesta.ShowDialog()
        If NewVal <> String.Empty Then
            WriteVal = CLng(NewVal)
            FlgWrite = 1
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the current threshold, starting from grid row 10.
    ''' </summary>
    Private Sub tsmSogliaTensione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSogliaTensione.Click
        IdWrite = VOLTAGE_THRESHOLD
        MaxValInput = 1000
        FlgRestart = False
        Titolo = ResourcesLang(119)     ' Soglia Tensione
        Messaggio = ResourcesLang(85) & " " & ResourcesLang(118) & " : "   ' Inserire xxx
        NewVal = dgvSlave.Item(1, 10).Value.ToString
        frmRichiesta.txtRisposta.MaxLength = 5
        frmRichiesta.ShowDialog()
        If NewVal <> String.Empty Then
            WriteVal = CLng(NewVal)
            FlgWrite = 1
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before opening the parity dialog. Unlike the threshold writes, this
    ''' write sets FlgRestart to True.
    ''' </summary>
    Private Sub tsmCambiaParità_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCambiaParità.Click
        If MessageBox.Show(ResourcesLang(113), ResourcesLang(108), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            frmParita.ShowDialog()
            If NewVal <> String.Empty Then
                IdWrite = PARITY
                WriteVal = CLng(NewVal)
                FlgRestart = True
                FlgWrite = 1
            End If
        End If
    End Sub

    Private Sub tsmGestioneTLG0404_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGestioneTLG0404.Click
        ' TimerTesti is paused while the modal dialog is open, so the grid and status are not
        ' refreshed underneath it.
        TimerTesti.Enabled = False
        frmTLG0404.ShowDialog()
        TimerTesti.Enabled = True
    End Sub

    Private Sub tsmAbilitazioneScrittura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAbilitazioneScrittura.Click

        ' WriteVal is a fixed value rather than a user entry.
        If MessageBox.Show(ResourcesLang(115), ResourcesLang(114), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            IdWrite = WRITE_ENA
            WriteVal = 21845L
            FlgRestart = False
            FlgWrite = 1
            ' Thread.Sleep blocks the UI thread for 1.5 seconds, so no timer ticks run meanwhile.
            ' Success is reported only if FlgWrite is back to 0 by then and no close is pending.
            Thread.Sleep(1500)
            If FlgWrite = 0 AndAlso FlgClose = False Then
                MessageBox.Show(ResourcesLang(59), ResourcesLang(114), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    Private Sub tsmCalibrazioneCorrenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCalibrazioneCorrenti.Click
        frmCalibrazioneCorrenti.ShowDialog()
    End Sub

    ''' <summary>
    ''' The End statement stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEsci.Click
        End
    End Sub

    Private Sub tsmStruttura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmStruttura.Click
        ' Reuses the left/right layout button's handler.
        buttonSpecLeftRight_Click(sender, e)
    End Sub

    Private Sub tsmParametri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmParametri.Click
        ' Reuses the up/down layout button's handler.
        buttonSpecUpDown_Click(sender, e)
    End Sub

    Private Sub CambioLingua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmItaliano.Click, _
       tsmInglese.Click, tsmPolacco.Click, tsmTedesco.Click
        ' All four language items share this handler. The clicked item's Tag must convert to an
        ' integer language index, which is saved and then used to reload the texts and status
        ' strip.
        Dim MnuItemType As ToolStripMenuItem
        MnuItemType = DirectCast(sender, ToolStripMenuItem)
        ' All items are unchecked first, so only the clicked language stays checked.
        tsmItaliano.Checked = False
        tsmInglese.Checked = False
        tsmPolacco.Checked = False
        tsmTedesco.Checked = False
        MnuItemType.Checked = True
        My.Settings.LinguaPC = Convert.ToInt32(MnuItemType.Tag)
        My.Settings.Save()
        AggiornaLingua(False)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tscIcone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscIcone.SelectedIndexChanged
        ' The selected index is saved before it is applied, so the chosen icon set persists across
        ' runs.
        My.Settings.Icone = tscIcone.SelectedIndex
        My.Settings.Save()
        AggiornaIcone(tscIcone.SelectedIndex)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHelp.Click

        ' The help file path is built from WorkDirectory, so the PDF must be in its PDF subfolder.
        Dim pathtoapp As String = WorkDirectory & "\PDF\Help_VelteRa_ENG.pdf"

        Try
            ' A missing file or viewer error is caught and shown instead of ending the program.
            Help.ShowHelp(Me, pathtoapp, HelpNavigator.AssociateIndex)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)  ' Inf.
        End Try


    End Sub

End Class
