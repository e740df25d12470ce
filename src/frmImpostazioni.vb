''' <summary>
''' Settings form that loads the stored connection and email settings into its controls and writes
''' them back. The serial or remote radio choice decides through CambiaVisualizzazione which group
''' of inputs is shown. Load fills the controls first and only then attaches the numeric key filter,
''' the select-all behaviour and the range check to seven text boxes, so the stored values are shown
''' without being filtered or clamped. OK copies every control into My.Settings and saves in one
''' step. The four IP parts and the port also save on every keystroke while FlgOnLoad is True.
''' </summary>
Public Class frmImpostazioni

    ''' <summary>
    ''' When FlgOnLoad is True, each edit is saved at once rather than waiting for OK. So Cancel
    ''' does not undo IP or port changes, and a value clamped by Controls_TextChanged is saved here
    ''' as well.
    ''' </summary>
    Private Sub txtIpAddr0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpAddr0.TextChanged
        If FlgOnLoad Then
            My.Settings.Ip_Addr_0 = txtIpAddr0.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtIpAddr1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpAddr1.TextChanged
        If FlgOnLoad Then
            My.Settings.Ip_Addr_1 = txtIpAddr1.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtIpAddr2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpAddr2.TextChanged
        If FlgOnLoad Then
            My.Settings.Ip_Addr_2 = txtIpAddr2.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtIpAddr3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpAddr3.TextChanged
        If FlgOnLoad Then
            My.Settings.Ip_Addr_3 = txtIpAddr3.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPort.TextChanged
        If FlgOnLoad Then
            My.Settings.Port = txtPort.Text
            My.Settings.Save()
        End If
    End Sub


    ''' <summary>
    ''' Order matters. The radio buttons are set before CambiaVisualizzazione so the right group is
    ''' visible from the start. SetupEventHandlers runs after the text boxes are filled, so
    ''' Controls_TextChanged does not clamp or reject the loaded values.
    ''' </summary>
    Private Sub Impostazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.VelteRa

        rbSeriale.Checked = My.Settings.Ser_Rem
        rbRemoto.Checked = Not My.Settings.Ser_Rem

        CambiaVisualizzazione()

        ' Stored settings are list positions (SelectedIndex), not the displayed texts, so the item
        ' order in each combo box must stay fixed.
        cmbProtocollo.SelectedIndex = My.Settings.Protocollo

        cmbCOM_1.SelectedIndex = My.Settings.PortaComPC_1
        cmbBaudRate_1.SelectedIndex = My.Settings.BaudRate_1
        cmbParita_1.SelectedIndex = My.Settings.Parità_1

        cmbCOM_2.SelectedIndex = My.Settings.PortaComPC_2
        cmbBaudRate_2.SelectedIndex = My.Settings.BaudRate_2
        cmbParita_2.SelectedIndex = My.Settings.Parità_2

        txtIpAddr0.Text = My.Settings.Ip_Addr_0
        txtIpAddr1.Text = My.Settings.Ip_Addr_1
        txtIpAddr2.Text = My.Settings.Ip_Addr_2
        txtIpAddr3.Text = My.Settings.Ip_Addr_3

        txtPort.Text = My.Settings.Port

        txtTimeScan.Text = My.Settings.TimeScan

        txtSMTP_Server.Text = My.Settings.SMTP_Server
        txtSMTP_Port.Text = My.Settings.SMTP_Port.ToString
        chkSMTPAuthenticationRequired.Checked = My.Settings.SMTP_Authentication
        ' Same logic as chkSMTPAuthenticationRequired_CheckedChanged: with authentication off, the
        ' username and password boxes are disabled and left empty instead of showing the stored
        ' credentials.
        txtSMTP_Username.Enabled = chkSMTPAuthenticationRequired.Checked
        txtSMTP_Password.Enabled = chkSMTPAuthenticationRequired.Checked
        If chkSMTPAuthenticationRequired.Checked = False Then
            txtSMTP_Username.Text = String.Empty
            txtSMTP_Password.Text = String.Empty
        Else
            txtSMTP_Username.Text = My.Settings.SMTP_Username
            txtSMTP_Password.Text = My.Settings.SMTP_Password
        End If
        txtFromEmail.Text = My.Settings.FROM_Email_Addr
        txtSubject.Text = My.Settings.Mail_Subject

        SetupEventHandlers()

        ' Captions come from the ResourcesLang table by index, so they follow the selected
        ' language.
        AggiornaTestiImpostazioni()

    End Sub

    Private Sub AggiornaTestiImpostazioni()

        ' Each index selects one string in ResourcesLang. Some labels add " :" after the
        ' translated text.
        Me.Text = ResourcesLang(33)
        btnAnnulla.Text = ResourcesLang(34)

        GroupBoxSerRem.Text = ResourcesLang(42)

        rbSeriale.Text = ResourcesLang(35)
        lblProtocollo.Text = ResourcesLang(49) & " :"

        GroupBoxCOM_Primaria.Text = ResourcesLang(120)
        GroupBoxCOM_Secondaria.Text = ResourcesLang(121)
        lblInfo.Text = ResourcesLang(122)
        lblPortaCOM.Text = ResourcesLang(15)

        lblParita_1.Text = ResourcesLang(104)
        lblParita_2.Text = ResourcesLang(104)


        rbRemoto.Text = ResourcesLang(36)
        lblIPAddress.Text = ResourcesLang(24)
        LabelPorta.Text = ResourcesLang(25) & " :"
        lblSMTP_Port.Text = ResourcesLang(26)

        GroupBoxConfigEmail.Text = ResourcesLang(38)
        lblSubject.Text = ResourcesLang(39)
        lblFromEmail.Text = ResourcesLang(40)

        lblTimeScan.Text = ResourcesLang(127) & " :"

        ' "SMTP : " is fixed text, and only the part after it is translated.
        chkSMTPAuthenticationRequired.Text = "SMTP : " & ResourcesLang(37)

    End Sub

    ''' <summary>
    ''' Saves every control, including the disabled SMTP boxes. If authentication is unchecked,
    ''' those boxes were cleared, so an empty username and password are stored.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        My.Settings.Ser_Rem = rbSeriale.Checked

        My.Settings.Protocollo = cmbProtocollo.SelectedIndex

        My.Settings.PortaComPC_1 = cmbCOM_1.SelectedIndex
        My.Settings.BaudRate_1 = cmbBaudRate_1.SelectedIndex
        My.Settings.Parità_1 = cmbParita_1.SelectedIndex

        My.Settings.PortaComPC_2 = cmbCOM_2.SelectedIndex
        My.Settings.BaudRate_2 = cmbBaudRate_2.SelectedIndex
        My.Settings.Parità_2 = cmbParita_2.SelectedIndex

        My.Settings.Ip_Addr_0 = txtIpAddr0.Text
        My.Settings.Ip_Addr_1 = txtIpAddr1.Text
        My.Settings.Ip_Addr_2 = txtIpAddr2.Text
        My.Settings.Ip_Addr_3 = txtIpAddr3.Text

        My.Settings.Port = txtPort.Text

        My.Settings.TimeScan = txtTimeScan.Text

        My.Settings.SMTP_Server = txtSMTP_Server.Text
        ' The text is assigned straight to the setting and relies on Visual Basic's implicit
        ' conversion. Load reads this setting back with ToString.
        My.Settings.SMTP_Port = txtSMTP_Port.Text
        My.Settings.SMTP_Authentication = chkSMTPAuthenticationRequired.Checked
        My.Settings.SMTP_Username = txtSMTP_Username.Text
        My.Settings.SMTP_Password = txtSMTP_Password.Text

        My.Settings.FROM_Email_Addr = txtFromEmail.Text
        My.Settings.Mail_Subject = txtSubject.Text

        ' A single Save after all assignments writes the whole form at once.
        My.Settings.Save()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without saving. IP parts and port changed while FlgOnLoad was True are already saved.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Unchecking clears the boxes. Checking again reloads the stored credentials, not what was
    ''' typed before, so edits are lost when the box is unchecked.
    ''' </summary>
    Private Sub chkSMTPAuthenticationRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSMTPAuthenticationRequired.CheckedChanged

        txtSMTP_Username.Enabled = chkSMTPAuthenticationRequired.Checked
        txtSMTP_Password.Enabled = chkSMTPAuthenticationRequired.Checked

        If chkSMTPAuthenticationRequired.Checked = False Then
            txtSMTP_Username.Text = String.Empty
            txtSMTP_Password.Text = String.Empty
        Else
            txtSMTP_Username.Text = My.Settings.SMTP_Username
            txtSMTP_Password.Text = My.Settings.SMTP_Password
        End If

    End Sub

    ''' <summary>
    ''' Called for checking and for unchecking. The handler only listens to rbSeriale and relies on
    ''' the two radio buttons changing together.
    ''' </summary>
    Private Sub rbSeriale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSeriale.CheckedChanged

        CambiaVisualizzazione()

    End Sub

    ''' <summary>
    ''' Shows only the serial COM groups or only the IP address, dots and port, based on the two
    ''' radio buttons.
    ''' </summary>
    Private Sub CambiaVisualizzazione()

        lblPortaCOM.Visible = rbSeriale.Checked
        GroupBoxCOM_Primaria.Visible = rbSeriale.Checked
        GroupBoxCOM_Secondaria.Visible = rbSeriale.Checked
        lblInfo.Visible = rbSeriale.Checked

        lblIPAddress.Visible = rbRemoto.Checked
        txtIpAddr0.Visible = rbRemoto.Checked
        txtIpAddr1.Visible = rbRemoto.Checked
        txtIpAddr2.Visible = rbRemoto.Checked
        txtIpAddr3.Visible = rbRemoto.Checked
        LabelDot1.Visible = rbRemoto.Checked
        LabelDot2.Visible = rbRemoto.Checked
        LabelDot3.Visible = rbRemoto.Checked

        LabelPorta.Visible = rbRemoto.Checked
        txtPort.Visible = rbRemoto.Checked
    End Sub

    ''' <summary>
    ''' Wires the numeric-input behaviour to the seven numeric boxes. It must run only once per form
    ''' instance, because AddHandler would attach each handler again.
    ''' </summary>
    Private Sub SetupEventHandlers()

        AggiungiEventiKryptonTextBox(txtIpAddr0)
        AggiungiEventiKryptonTextBox(txtIpAddr1)
        AggiungiEventiKryptonTextBox(txtIpAddr2)
        AggiungiEventiKryptonTextBox(txtIpAddr3)
        AggiungiEventiKryptonTextBox(txtPort)
        AggiungiEventiKryptonTextBox(txtSMTP_Port)
        AggiungiEventiKryptonTextBox(txtTimeScan)


    End Sub

    ''' <summary>
    ''' GotFocus, MouseClick and Click all select the whole text, so a new value replaces the old
    ''' one.
    ''' </summary>
    Private Sub AggiungiEventiKryptonTextBox(ByVal Ctrl As Control)

        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.MouseClick, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    ''' <summary>
    ''' DirectCast expects sender to be a KryptonTextBox and throws for any other control.
    ''' </summary>
    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' selezione di tutto il testo
        Dim ch As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ch.SelectAll()

    End Sub

    ''' <summary>
    ''' Lets through only digits from either keyboard row, editing keys, arrows and Ctrl+C / Ctrl+V.
    ''' Every other key press is suppressed.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)


        ' Any other Ctrl, Alt or Shift combination sets SuppressKeyPress before the digit checks.
        ' The later Exit Sub does not clear that flag, so Shift+5 is still blocked while a plain 5
        ' passes.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            Exit Sub
        ElseIf e.Alt Or e.Control Or e.Shift Then
            ' Ignora CTRL/SHIFT/ALT che, in queste condizioni, inviano un tasto fittizio non appropriato
            e.SuppressKeyPress = True

        End If

        ' Controllo aggiuntivo dei tasti premuti
        If (e.KeyCode >= Keys.D0) AndAlso (e.KeyCode <= Keys.D9) Then Exit Sub ' Numeri, parte alta della tastiera
        If (e.KeyCode >= Keys.NumPad0) AndAlso (e.KeyCode <= Keys.NumPad9) Then Exit Sub ' Numeri, tastierino numerico

        ' Backspace o delete o home o end
        If (e.KeyCode = Keys.Back) OrElse (e.KeyCode = Keys.Delete) Then Exit Sub
        If (e.KeyCode = Keys.Home) OrElse (e.KeyCode = Keys.End) OrElse (e.KeyCode = Keys.Insert) Then Exit Sub

        ' Tasti freccia sinistra e destra consentiti
        If (e.KeyCode = Keys.Left) OrElse (e.KeyCode = Keys.Right) Then Exit Sub

        ' Reached by letters, punctuation, Tab and other keys not allowed above.
        e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' Clamps the value to a per-box maximum. Example: typing 1234 in an IP part gives 1234 &gt;
    ''' 999, so the text becomes "999".
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim MaxVal As Long
        Dim ch As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        Try

            ' An empty box is accepted without conversion, so clearing a field raises no error.
            If ch.Text = String.Empty Then Exit Sub

            ' The maximum is chosen by control name: 99999 for txtPort, 9999 for txtTimeScan, and
            ' 999 for the IP parts and txtSMTP_Port. Renaming a control moves it to the 999 case.
            If ch.Name = "txtPort" Then
                MaxVal = 99999
            ElseIf ch.Name = "txtTimeScan" Then
                MaxVal = 9999
            Else
                MaxVal = 999
            End If


            If ch.Text <> String.Empty Then
                ' Text that is not a number, such as a Ctrl+V paste of letters, or a value beyond
                ' Int64 makes Convert throw, and the catch shows the error. Writing ch.Text raises
                ' TextChanged again, and that second pass stops because the value now equals
                ' MaxVal.
                If Convert.ToInt64(ch.Text) > MaxVal Then
                    ch.Text = MaxVal.ToString
                End If
            End If

        Catch ex As Exception

            ' The text is left as it was, so the invalid pasted text stays in the box.
            ' ResourcesLang(22) is the dialog caption.
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
