''' <summary>
''' Dialog that monitors and commands one addressed module, sharing all of its state with the rest
''' of the program through global variables. Load picks the module address and the input and output
''' locations for the chosen protocol, then starts TimerMsg. Each tick syncs the wait window with
''' FlgWrite, shows any pending Fase_Messaggio, and redraws the input bits and button states from
''' Inp_TLG_0404 and Out_TLG_0404. The buttons and F1–F3 only fill IdWrite and WriteVal and raise
''' FlgWrite, and the timer then reflects that request. Closing or cancelling drops FlgWrite to 0.
''' </summary>
Public Class frmTLG0404

    ''' <summary>
    ''' Gestione Scrittura valori 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmTLG0404_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Zero is the same value the cancel button sets, so closing by any route replaces whatever
        ' flag a button left.
        FlgWrite = 0
        ' The closed dialog is kept: its timer would otherwise go on taking the main window's messages.
        TimerMsg.Enabled = False
    End Sub

    ''' <summary>
    ''' Shortcuts pass through the same Enabled checks that the timer keeps up to date, so a key
    ''' cannot send a command that the buttons currently refuse.
    ''' </summary>
    Private Sub frmTLG0404_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If btnON.Enabled Then btnOn_Click(sender, e)
            Case Keys.F2
                If btnOFF.Enabled Then btnOFF_Click(sender, e)
            Case Keys.F3
                If btnNewVal.Enabled Then btnNewVal_Click(sender, e)
            Case Else
        End Select
    End Sub

    Private Sub frmTLG0404_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Carica Icona Form
        Me.Icon = My.Resources.VelteRa

        ' Carica indirizzi 
        cmbIndirizzi.Items.Clear()
        ' Items run 1..255, so SelectedIndex is always one less than the address, and every reader
        ' of the combo adds 1.
        For i As Integer = 1 To 255
            cmbIndirizzi.Items.Add(i)
        Next

        ' Carica indirizzo Modulo
        If My.Settings.Addr_TLG < cmbIndirizzi.Items.Count Then
            ' The setting holds an index, not an address. For example, 4 selects item 5, giving
            ' address 5. A stored value of 255 or more falls back to index 0, which is address 1.
            cmbIndirizzi.SelectedIndex = My.Settings.Addr_TLG
        Else
            cmbIndirizzi.SelectedIndex = 0
        End If
        Address_TLG_0404 = cmbIndirizzi.SelectedIndex + 1

        ' Selezone Locazioni Ingressi in base al protocollo
        If My.Settings.Protocollo = PROT.KERNEL Then
            ' Protocollo ASCII
            Loc_Inp_TLG_0404(0) = "1001"
            Loc_Inp_TLG_0404(1) = "1002"
            Loc_Out_TLG_0404(0) = "1003"
            Loc_Out_TLG_0404(1) = "1004"

        Else
            ' Protocollo Modbus RTU
            Loc_Inp_TLG_0404(0) = "30001"
            Loc_Inp_TLG_0404(1) = "30002"
            Loc_Out_TLG_0404(0) = "30003"
            Loc_Out_TLG_0404(1) = "30004"

        End If

        AggiornaTestiTLG0404()

        ' Carica Flg scheda Aggiornata
        FlgWrite = 4

        ' The timer starts last, once the address and locations are set, because every tick reads
        ' the shared arrays.
        TimerMsg.Enabled = True

    End Sub

    Private Sub AggiornaTestiTLG0404()
        ' The form caption and the title both use entry 64.
        Me.Text = ResourcesLang(64)
        lblTitolo.Text = ResourcesLang(64)
        lblIndirizzo.Text = (ResourcesLang(142) & " : ")
        lblIngressi.Text = (ResourcesLang(94) & " : ")
        lblStato.Text = (ResourcesLang(38) & " : ")
        lblComando.Text = (ResourcesLang(39) & " : ")
        lblLucchetto.Text = ResourcesLang(44)
        lblManiglia.Text = ResourcesLang(45)
        lblFungo.Text = ResourcesLang(46)
        lblTCom.Text = ResourcesLang(40)
        lblInfoManiglia.Text = (">> " & ResourcesLang(143))
        lblInfoFungo.Text = (">> " & ResourcesLang(144))
        btnAnnulla.Text = ResourcesLang(31)
        btnNewVal.Text = (ResourcesLang(85) & " [F3]")

    End Sub

    ''' <summary>
    ''' Runs for as long as the timer is on. The order is: the wait window first, then any pending
    ''' message, then input values and button states.
    ''' </summary>
    Private Sub TimerMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMsg.Tick

        Dim BitInversi As String
        Dim BitIngressi As String
        Dim ValIngressi As Long

        ' Messagi di Scrittura
        If FlgWrite = 5 Then
            ' In attesa Valori
            If Not frmWait.Visible Then
                ' The wait window is open only while FlgWrite is 5, which ON and OFF set, and it
                ' is closed on any other value. Its text is rebuilt each tick so that the attempt
                ' count stays current.
                frmWait.Show()
            End If
            frmWait.lblInfo.Text = ResourcesLang(81) & " : " & CStr(IdWrite) & " - " & CStr(WriteVal) & "  /  " & ResourcesLang(43) & " " & (Tentativo.ToString)
            frmWait.Refresh()
            frmWait.BringToFront()
        Else
            If frmWait.Visible Then
                frmWait.Close()
            End If
        End If

        If Not (Fase_Messaggio = String.Empty) Then

            '  chiudi la form di Attesa
            frmWait.Close()

            '  apri messaggio di scrittura Errore
            If Not frmMessage.Visible Then
                ' ShowDialog blocks this tick until the message closes. The text is cleared only
                ' afterwards, so the same message is not shown twice.
                If Fase_Messaggio = ResourcesLang(70) Then
                    ' Attesa conferma
                    Stile = 1
                    frmMessage.ShowDialog()
                Else
                    ' Messaggio di Anomalia 
                    Stile = 0
                    frmMessage.ShowDialog()
                End If
            End If

            ' re inizializza il messaggio per uscire dalla gestione messaggio
            Fase_Messaggio = String.Empty


        End If

        ' Aggiornamento Valori Ingressi
        lblValStato.Text = Inp_TLG_0404(0)

        BitInversi = String.Empty

        ' Aggiornamento Valori Ingressi
        If Inp_TLG_0404(1) = String.Empty OrElse Inp_TLG_0404(1) = "Read Error" Then
            ' An empty value and "Read Error" both count as 0, so the bit string is still built.
            ' "Read Error" is handled separately below.
            ValIngressi = 0
        Else
            ValIngressi = CLng(Inp_TLG_0404(1))
        End If
        ' The loop runs at least once, so 0 yields "0". For 6, it appends 0, 1, 1 to give "011",
        ' which is reversed to "110" and padded to "0000000000000110".
        Do
            BitInversi = BitInversi & (ValIngressi Mod 2)
            ValIngressi = ValIngressi \ 2
        Loop While ValIngressi > 0
        BitIngressi = StrReverse(BitInversi)
        BitIngressi = BitIngressi.PadLeft(16, "0")

        If Inp_TLG_0404(1) = "Read Error" Then

            lblValInp.Text = Inp_TLG_0404(1)
            lblValLucchetto.Text = " = " & "x"
            lblValManiglia.Text = " = " & "x"
            lblValFungo.Text = " = " & "x"

            ' I Pulsanti saranno inibiti
            btnON.Enabled = False
            btnOFF.Enabled = False
            btnNewVal.Enabled = False

        Else

            ' I Pulsanti saranno abilitati
            btnNewVal.Enabled = True

            ' The last four characters are bits 3..0. For "…0110", this label shows 0110,
            ' Lucchetto (bit 0) = 0, Maniglia (bit 1) = 1 and Fungo (bit 2) = 1.
            lblValInp.Text = BitIngressi.Substring(12, 4)

            lblValLucchetto.Text = " = " & BitIngressi.Substring(15, 1)
            lblValManiglia.Text = " = " & BitIngressi.Substring(14, 1)
            lblValFungo.Text = " = " & BitIngressi.Substring(13, 1)

            ' Characters 1 and 2 of the four are bits 2 and 1, so ON and OFF are enabled only when
            ' the Fungo and Maniglia bits are both 1. The 0110 example enables them.
            If lblValInp.Text.Substring(1, 1) = "1" AndAlso lblValInp.Text.Substring(2, 1) = "1" Then
                btnON.Enabled = True
                btnOFF.Enabled = True
            Else
                btnON.Enabled = False
                btnOFF.Enabled = False
            End If

        End If

        lblValTCom.Text = Out_TLG_0404(1)

    End Sub

    Private Sub cmbIndirizzi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIndirizzi.SelectedIndexChanged
        ' Keeps the shared address in step with the combo, so index 0 gives address 1.
        Address_TLG_0404 = cmbIndirizzi.SelectedIndex + 1

    End Sub

    Private Sub btnOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnON.Click

        ' ON and OFF write the same location and differ only in WriteVal. Setting FlgWrite to 5 is
        ' what makes the next tick open the wait window.
        If My.Settings.Protocollo = PROT.KERNEL Then
            IdWrite = 1005
        Else
            IdWrite = 40001
        End If
        WriteVal = 44033
        FlgWrite = 5

    End Sub

    Private Sub btnOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOFF.Click

        If My.Settings.Protocollo = PROT.KERNEL Then
            IdWrite = 1005
        Else
            IdWrite = 40001
        End If

        WriteVal = 44032
        FlgWrite = 5

    End Sub

    Private Sub btnNewVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewVal.Click

        If My.Settings.Protocollo = PROT.KERNEL Then
            IdWrite = 1006
        Else
            IdWrite = 40002
        End If
        ' Five characters cover the 65535 upper bound. NewVal is prefilled with the current output
        ' value, so the prompt starts from it.
        MaxValInput = 65535
        Titolo = ResourcesLang(85)
        Messaggio = ResourcesLang(40) & " - " & ResourcesLang(85) & " : "
        NewVal = Out_TLG_0404(1)
        frmRichiesta.txtRisposta.MaxLength = 5
        frmRichiesta.ShowDialog()
        ' frmRichiesta shares NewVal. If it is empty after the dialog, neither WriteVal nor the
        ' flag changes. Flag 6 is not 5, so the wait window stays closed for this write.
        If Not NewVal = String.Empty Then
            WriteVal = CLng(NewVal)
            FlgWrite = 6
        End If

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        ' The index, not the address, is saved, which matches how Load restores it.
        My.Settings.Addr_TLG = cmbIndirizzi.SelectedIndex
        My.Settings.Save()
        FlgWrite = 0
        Me.Close()


    End Sub

End Class
