''' <summary>
''' Lets the user configure the slave structure: slave type, how many slaves there are, the address
''' of the first slave, and a channel-count choice for each of up to 16 slaves. On load, every combo
''' is filled from My.Settings, and the channel rows are shown or hidden to match the slave count.
''' OK checks that the address range fits, writes every choice back to My.Settings, saves it, copies
''' the channel choices into Num_Canali and sets FlgOK to True. Cancel only sets FlgOK to False.
''' Channel combos are always stored as their selected index, not as a count value.
''' </summary>
Public Class frmStruttura

#Region " Costanti "


#End Region
#Region " Properties "

#End Region
#Region " Declarations "

#End Region
#Region " Form - Events "

#Region " Load "

    Private Sub frmStruttura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.VelteRa
        ' Focus su Num_Slave
        Me.ActiveControl = Me.cmbNumSlave

        '----------------------------------------------------
        ' Impostazione dellle Combo
        '----------------------------------------------------

        Me.cmbTipoSlave.SelectedIndex = My.Settings.Type_Slave

        ' Each channel combo gets the saved index for its slave position. A combo that is hidden
        ' later still keeps and returns this value.
        Me.cmbNumCanali_01.SelectedIndex = My.Settings.Num_Ch_01
        Me.cmbNumCanali_02.SelectedIndex = My.Settings.Num_Ch_02
        Me.cmbNumCanali_03.SelectedIndex = My.Settings.Num_Ch_03
        Me.cmbNumCanali_04.SelectedIndex = My.Settings.Num_Ch_04
        Me.cmbNumCanali_05.SelectedIndex = My.Settings.Num_Ch_05
        Me.cmbNumCanali_06.SelectedIndex = My.Settings.Num_Ch_06
        Me.cmbNumCanali_07.SelectedIndex = My.Settings.Num_Ch_07
        Me.cmbNumCanali_08.SelectedIndex = My.Settings.Num_Ch_08
        Me.cmbNumCanali_09.SelectedIndex = My.Settings.Num_Ch_09
        Me.cmbNumCanali_10.SelectedIndex = My.Settings.Num_Ch_10
        Me.cmbNumCanali_11.SelectedIndex = My.Settings.Num_Ch_11
        Me.cmbNumCanali_12.SelectedIndex = My.Settings.Num_Ch_12
        Me.cmbNumCanali_13.SelectedIndex = My.Settings.Num_Ch_13
        Me.cmbNumCanali_14.SelectedIndex = My.Settings.Num_Ch_14
        Me.cmbNumCanali_15.SelectedIndex = My.Settings.Num_Ch_15
        Me.cmbNumCanali_16.SelectedIndex = My.Settings.Num_Ch_16

        ' The list is rebuilt as 0 to 255, so for this combo the selected index equals the address
        ' itself.
        Me.cmbAddrFirstSlave.Items.Clear()
        For i As Integer = 0 To 255
            Me.cmbAddrFirstSlave.Items.Add(i)
        Next
        Me.cmbAddrFirstSlave.SelectedIndex = My.Settings.Addr_Slave

        ' The list runs from 1 to 255, so the index is the slave count minus one. For example, a
        ' saved Num_Slave of 3 selects item 4, meaning four slaves. Setting SelectedIndex here can
        ' raise cmbNumSlave_SelectedIndexChanged, which redraws the channel rows before the texts
        ' are set.
        Me.cmbNumSlave.Items.Clear()
        For i As Integer = 1 To 255
            Me.cmbNumSlave.Items.Add(i)
        Next
        Me.cmbNumSlave.SelectedIndex = My.Settings.Num_Slave

        ' The six message labels and the background picture are mutually exclusive. The labels
        ' show only when the saved protocol is IEC101, and the picture shows in every other case.
        Me.lblMessaggio_1.Visible = My.Settings.Protocollo = PROT.IEC101
        Me.lblMessaggio_2.Visible = My.Settings.Protocollo = PROT.IEC101
        Me.lblMessaggio_3.Visible = My.Settings.Protocollo = PROT.IEC101
        Me.lblMessaggio_4.Visible = My.Settings.Protocollo = PROT.IEC101
        Me.lblMessaggio_5.Visible = My.Settings.Protocollo = PROT.IEC101
        Me.lblMessaggio_6.Visible = My.Settings.Protocollo = PROT.IEC101

        Me.picSfondo.Visible = Not (My.Settings.Protocollo = PROT.IEC101)

        ' The channel rows are refreshed explicitly because the index-changed event does not fire
        ' when the saved index is already selected.
        AggiornaTestiRichiesta()
        AggiornaVisualizzazioneCanali()

    End Sub

#End Region

#End Region

#Region " Finestra - Subs & Functions "

    ''' <summary>
    ''' Applies the localized texts from ResourcesLang to the caption, labels and Cancel button. The
    ''' "Ch"/"ALL" labels are set elsewhere, in AggiornaVisualizzazioneCanali.
    ''' </summary>
    Private Sub AggiornaTestiRichiesta()

        Me.Text = ResourcesLang(71)

        Me.lblTipoSlave.Text = ResourcesLang(97) & " : "
        Me.lblNumSlave.Text = ResourcesLang(52) & " : "
        Me.GroupBoxNumCanali.Text = ResourcesLang(53) & " : "

        Me.lblAddrFirstSlave.Text = ResourcesLang(96)

        Me.btnAnnulla.Text = ResourcesLang(34)

    End Sub

#Region " Pulsanti "

    ''' <summary>
    ''' Closes without touching My.Settings or Num_Canali, so the previous configuration stays in
    ''' force. FlgOK = False marks the dialog as cancelled.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        FlgOK = False

        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates, persists and publishes the configuration. On a failed check it returns early and
    ''' leaves the form open with nothing saved.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The last address is the first address plus the slave count minus one, which equals the
        ' sum of the two indices. For example, address 250 with index 5 (six slaves) ends at 255
        ' and passes, while index 6 ends at 256 and is rejected.
        If (cmbNumSlave.SelectedIndex + cmbAddrFirstSlave.SelectedIndex) > 255 Then
            MessageBox.Show(ResourcesLang(130), ResourcesLang(129), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' configurazione gradi di libertà della strutura secondo quanto letto dalla form richiesta.
        My.Settings.Type_Slave = cmbTipoSlave.SelectedIndex
        ' The slave count is stored as its index (count minus one), which matches how the Load
        ' handler reads it back.
        My.Settings.Num_Slave = cmbNumSlave.SelectedIndex
        My.Settings.Num_Ch_01 = cmbNumCanali_01.SelectedIndex
        My.Settings.Num_Ch_02 = cmbNumCanali_02.SelectedIndex
        My.Settings.Num_Ch_03 = cmbNumCanali_03.SelectedIndex
        My.Settings.Num_Ch_04 = cmbNumCanali_04.SelectedIndex
        My.Settings.Num_Ch_05 = cmbNumCanali_05.SelectedIndex
        My.Settings.Num_Ch_06 = cmbNumCanali_06.SelectedIndex
        My.Settings.Num_Ch_07 = cmbNumCanali_07.SelectedIndex
        My.Settings.Num_Ch_08 = cmbNumCanali_08.SelectedIndex
        My.Settings.Num_Ch_09 = cmbNumCanali_09.SelectedIndex
        My.Settings.Num_Ch_10 = cmbNumCanali_10.SelectedIndex
        My.Settings.Num_Ch_11 = cmbNumCanali_11.SelectedIndex
        My.Settings.Num_Ch_12 = cmbNumCanali_12.SelectedIndex
        My.Settings.Num_Ch_13 = cmbNumCanali_13.SelectedIndex
        My.Settings.Num_Ch_14 = cmbNumCanali_14.SelectedIndex
        My.Settings.Num_Ch_15 = cmbNumCanali_15.SelectedIndex
        My.Settings.Num_Ch_16 = cmbNumCanali_16.SelectedIndex

        ' The same 16 channel indices are copied into Num_Canali by position, slave 1 to element
        ' 0. This includes combos that are currently hidden.
        Num_Canali(0) = cmbNumCanali_01.SelectedIndex
        Num_Canali(1) = cmbNumCanali_02.SelectedIndex
        Num_Canali(2) = cmbNumCanali_03.SelectedIndex
        Num_Canali(3) = cmbNumCanali_04.SelectedIndex
        Num_Canali(4) = cmbNumCanali_05.SelectedIndex
        Num_Canali(5) = cmbNumCanali_06.SelectedIndex
        Num_Canali(6) = cmbNumCanali_07.SelectedIndex
        Num_Canali(7) = cmbNumCanali_08.SelectedIndex
        Num_Canali(8) = cmbNumCanali_09.SelectedIndex
        Num_Canali(9) = cmbNumCanali_10.SelectedIndex
        Num_Canali(10) = cmbNumCanali_11.SelectedIndex
        Num_Canali(11) = cmbNumCanali_12.SelectedIndex
        Num_Canali(12) = cmbNumCanali_13.SelectedIndex
        Num_Canali(13) = cmbNumCanali_14.SelectedIndex
        Num_Canali(14) = cmbNumCanali_15.SelectedIndex
        Num_Canali(15) = cmbNumCanali_16.SelectedIndex

        ' salvataggio impostazioni Indirizzo primo slave
        My.Settings.Addr_Slave = cmbAddrFirstSlave.SelectedIndex

        ' Save persists the values set above. Without it they would only last for this run of the
        ' program.
        My.Settings.Save()

        ' FlgOK is set only after a successful save, just before closing, so True means the
        ' settings and Num_Canali are both up to date.
        FlgOK = True

        Me.Close()

    End Sub

#End Region

#Region " Combo "

    ''' <summary>
    ''' The channel rows are redrawn every time the slave count changes, so only the rows that apply
    ''' stay visible.
    ''' </summary>
    Private Sub cmbNumSlave_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSlave.SelectedIndexChanged
        AggiornaVisualizzazioneCanali()
    End Sub

    ''' <summary>
    ''' Row k+1 (combos 2 to 16) is visible when the slave index is at least k and below 16. For
    ''' example, index 3 (four slaves) shows rows 1 to 4. At index 16 or more (17+ slaves), only row
    ''' 1 stays visible, relabelled "ALL".
    ''' </summary>
    Private Sub AggiornaVisualizzazioneCanali()

        ' *** Ch 1
        If cmbNumSlave.SelectedIndex < 16 Then
            ' Row 1 is never hidden; only its label text changes, between "Ch 1 :" and "ALL  :".
            lblNumCanali_01.Text = "Ch 1 :"
        Else
            lblNumCanali_01.Text = "ALL  :"
        End If
        ' The upper bound of 16 hides every per-slave row once there are more slaves than combos,
        ' leaving the single "ALL" row.
        lblNumCanali_02.Visible = (cmbNumSlave.SelectedIndex > 0 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_02.Visible = (cmbNumSlave.SelectedIndex > 0 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 2
        lblNumCanali_03.Visible = (cmbNumSlave.SelectedIndex > 1 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_03.Visible = (cmbNumSlave.SelectedIndex > 1 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 3
        lblNumCanali_04.Visible = (cmbNumSlave.SelectedIndex > 2 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_04.Visible = (cmbNumSlave.SelectedIndex > 2 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 4
        lblNumCanali_05.Visible = (cmbNumSlave.SelectedIndex > 3 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_05.Visible = (cmbNumSlave.SelectedIndex > 3 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 5
        lblNumCanali_06.Visible = (cmbNumSlave.SelectedIndex > 4 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_06.Visible = (cmbNumSlave.SelectedIndex > 4 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 6
        lblNumCanali_07.Visible = (cmbNumSlave.SelectedIndex > 5 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_07.Visible = (cmbNumSlave.SelectedIndex > 5 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 7
        lblNumCanali_08.Visible = (cmbNumSlave.SelectedIndex > 6 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_08.Visible = (cmbNumSlave.SelectedIndex > 6 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 8
        lblNumCanali_09.Visible = (cmbNumSlave.SelectedIndex > 7 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_09.Visible = (cmbNumSlave.SelectedIndex > 7 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 9
        lblNumCanali_10.Visible = (cmbNumSlave.SelectedIndex > 8 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_10.Visible = (cmbNumSlave.SelectedIndex > 8 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 10
        lblNumCanali_11.Visible = (cmbNumSlave.SelectedIndex > 9 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_11.Visible = (cmbNumSlave.SelectedIndex > 9 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 11
        lblNumCanali_12.Visible = (cmbNumSlave.SelectedIndex > 10 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_12.Visible = (cmbNumSlave.SelectedIndex > 10 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 12
        lblNumCanali_13.Visible = (cmbNumSlave.SelectedIndex > 11 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_13.Visible = (cmbNumSlave.SelectedIndex > 11 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 13
        lblNumCanali_14.Visible = (cmbNumSlave.SelectedIndex > 12 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_14.Visible = (cmbNumSlave.SelectedIndex > 12 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 14
        lblNumCanali_15.Visible = (cmbNumSlave.SelectedIndex > 13 AndAlso cmbNumSlave.SelectedIndex < 16)
        cmbNumCanali_15.Visible = (cmbNumSlave.SelectedIndex > 13 AndAlso cmbNumSlave.SelectedIndex < 16)

        ' *** Ch 15
        lblNumCanali_16.Visible = (cmbNumSlave.SelectedIndex > 14 AndAlso cmbNumSlave.SelectedIndex < 16)
        ' Row 16 is visible only at index 15, that is exactly 16 slaves, the one count where all
        ' 16 rows are shown.
        cmbNumCanali_16.Visible = (cmbNumSlave.SelectedIndex > 14 AndAlso cmbNumSlave.SelectedIndex < 16)

    End Sub

#End Region


#End Region

End Class
