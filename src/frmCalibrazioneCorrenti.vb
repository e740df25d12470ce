Public Class frmCalibrazioneCorrenti

#Region "Constructor, Load e Inizializzazioni Form"

    Private Sub frmCalibrazioneCorrenti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Icona della Form
        Me.Icon = My.Resources.VelteRa

        ' Push sui testi in base alla lingua impostata
        AggiornaTestiCalCorrenti()

        ' Inizializza variabili generiche di validazione
        MaxValInput = 65535

        ' Impostazione gestori eventi
        SetupEventHandlers()

        ' Setup ComboBox lista canali
        cmbDa_CH.Items.Clear()
        cmbA_CH.Items.Clear()
        Dim NumCh As Integer = 1
        ' With 16 or more slaves the channel count comes from RealNumChans. Otherwise it is the
        ' largest count over slaves 0..Num_Slave. NumCh starts at 1 so that branch always yields
        ' at least one entry.
        If My.Settings.Num_Slave >= 16 Then
            NumCh = RealNumChans
        Else
            For i As Integer = 0 To My.Settings.Num_Slave
                If ArrayNumChans(Num_Canali(i)) > NumCh Then
                    NumCh = ArrayNumChans(Num_Canali(i))
                End If
            Next
        End If
        For i As Integer = 1 To NumCh
            cmbDa_CH.Items.Add(i)
            cmbA_CH.Items.Add(i)
        Next
        cmbDa_CH.SelectedIndex = 0
        cmbA_CH.SelectedIndex = 0
        
        ' Setup ComboBox lista SMU
        cmbDa_SMU.Items.Clear()
        cmbA_SMU.Items.Clear()
        ' The loop bound is inclusive, so there are Num_Slave + 1 entries. For example, Addr_Slave
        ' 5 with Num_Slave 2 gives Addr 5, 6, 7.
        For i As Integer = 0 To My.Settings.Num_Slave
            cmbDa_SMU.Items.Add(ResourcesLang(54) & " Addr " & (My.Settings.Addr_Slave + i).ToString)
            cmbA_SMU.Items.Add(ResourcesLang(54) & " Addr " & (My.Settings.Addr_Slave + i).ToString)
        Next
        cmbDa_SMU.SelectedIndex = 0
        cmbA_SMU.SelectedIndex = 0

    End Sub

    Private Sub AggiornaTestiCalCorrenti()
        ' push testi lingua scelta su maschere
        Me.Text = ResourcesLang(128) ' "Calibrazione Correnti"
        lblTitolo.Text = ResourcesLang(135) ' "Impostare il valore di OFFSET e GUADAGNO desiderati; poi impostare su quali CANALI (Ch e SMU) eseguire la Calibrazione Automatica :"
        btnAnnulla.Text = ResourcesLang(34) ' "Annulla"
        lblGuadagno.Text = ResourcesLang(78) & " [1000 = 100%] : " ' "Guadagno [1000 = 100%] : "
        lblCanali.Text = ResourcesLang(131) & " : " ' "Canali a cui applicare i valori di calibrazione : "
        lblSMU.Text = ResourcesLang(132) & " : " ' "Indirizzi delle SMU a cui applicare i valori di calibrazione : "
        lblDa_CH.Text = ResourcesLang(133) & " : CH " ' "Da : CH "
        lblDa_SMU.Text = ResourcesLang(133) & " : " ' "Da : "
        lblA_CH.Text = ResourcesLang(134) & " : CH " ' "A : CH "
        lblA_SMU.Text = ResourcesLang(134) & " : " ' "A : "
        btnOK.Text = ResourcesLang(136) ' "Calibrazione Automatica"
    End Sub

#End Region

#Region "Pulsanti OK e Annulla"
    
    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        ' Esc also lands here, because this button is the form's CancelButton.
        NewVal = String.Empty
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If Not IsNumeric(txtOffset.Text) OrElse Not IsNumeric(txtGuadagno.Text) Then
            MessageBox.Show(ResourcesLang(139), ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Items are added in ascending order, so comparing indices is the same as comparing the
        ' channel numbers. Equal indices are allowed and mean a single channel.
        If cmbDa_CH.SelectedIndex > cmbA_CH.SelectedIndex Then
            MessageBox.Show(ResourcesLang(140), ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If cmbDa_SMU.SelectedIndex > cmbA_SMU.SelectedIndex Then
            MessageBox.Show(ResourcesLang(141), ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Chiedo se veramente si vuole procedere con l'aggiornamente, perchè andrà a scrivere proprio sulle correnti
        Dim mb As DialogResult = MessageBox.Show(ResourcesLang(137) & vbNewLine & vbNewLine & ResourcesLang(138), ResourcesLang(136), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mb = Windows.Forms.DialogResult.Yes Then
            CalOffset = txtOffset.Text
            CalGain = txtGuadagno.Text
            ' The stored values are zero-based list indices, not labels. Index 0 is CH 1, and for
            ' the SMU lists index i is address Addr_Slave + i.
            CalDa_CH = cmbDa_CH.SelectedIndex
            CalA_CH = cmbA_CH.SelectedIndex
            CalDa_SMU = cmbDa_SMU.SelectedIndex
            CalA_SMU = cmbA_SMU.SelectedIndex
            FlgWrite = 2 ' inteso come calibrazione automatica
            Me.Close()
        End If
    End Sub

#End Region

#Region "Setup Gestori Eventi"

    Private Sub SetupEventHandlers()
        ' setup event handlers per i textbox
        AggiungiEventiTextBox(txtOffset)
        AggiungiEventiTextBox(txtGuadagno)
    End Sub

    ' aggiunge a una Textbox gestori eventi che consentono di inserire SOLO cifre, e limita la lunghezza del valore inserito
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass through before the modifier check, so a paste can bring in
        ' non-digit text. That is why TextChanged and btnOK re-check IsNumeric.
        If (e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V)) Then Return
        ' Any other modifier blocks the key. Minus and decimal point are not in the allowed list
        ' either, so they can only arrive by paste.
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
        If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso ' 0..9 tastiera normale
           (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) AndAlso ' 0..9 tastierino numerico
           e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete AndAlso ' backspace/canc
           e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End AndAlso ' home/end
           e.KeyCode <> Keys.Insert AndAlso  ' insert
           e.KeyCode <> Keys.Left AndAlso e.KeyCode <> Keys.Right Then ' frecce cursore
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub Controls_TextChanged(sender As System.Object, e As System.EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim MaxVal As Double
        Try
            ' Empty or non-numeric text is left as it is here, and btnOK rejects it.
            If Not IsNumeric(txt.Text) Then Return
            MaxVal = MaxValInput
            ' A value over MaxValInput is reset to the maximum, so "70000" becomes "65535".
            ' Setting Text raises TextChanged again, and that second pass finds the value equal to
            ' the maximum and stops.
            If txt.Text <> String.Empty AndAlso Convert.ToDouble(txt.Text) > MaxVal Then
                ' se valore iniziale troppo grosso, lo riporto subito al massimo
                txt.Text = MaxVal.ToString
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
