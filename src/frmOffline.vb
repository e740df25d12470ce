''' <summary>
''' Offline start screen: on load it checks the saved language in its menu, clears frmMain's status
''' label and fills its captions from ResourcesLang. All four language items share one handler,
''' which stores the item's Tag as the language, reloads texts and copies the checks onto frmMain's
''' menu. F1 to F4 call the same handlers as the buttons. Start runs frmStruttura, optionally
''' frmSceltaModalita, then AvviaVelteRa, and closes this form.
''' </summary>
Public Class frmOffline

    Private Sub frmOffline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.VelteRa
        Me.BringToFront()

        'RIPRISTINO LA LINGUA
        tsmItaliano.Checked = My.Settings.LinguaPC = IDLINGUA.ITALIANO
        tsmInglese.Checked = My.Settings.LinguaPC = IDLINGUA.INGLESE
        tsmPolacco.Checked = My.Settings.LinguaPC = IDLINGUA.POLACCO
        tsmTedesco.Checked = My.Settings.LinguaPC = IDLINGUA.TEDESCO

        ' Clears both the text and the image of the main form's status label.
        frmMain.tssLabelStato.Text = String.Empty
        frmMain.tssLabelStato.Image = Nothing

        AggiornaTestiOffline()
    End Sub

    Private Sub AggiornaTestiOffline()
        Me.Text = "Offline"

        ' Captions read ResourcesLang, so they show whatever language AggiornaLingua last loaded.
        lblTitolo.Text = ResourcesLang(30) & " :"
        btnAvvio.Text = ResourcesLang(29) & " [ F4 ]"
        btnImpostazioni.Text = ResourcesLang(33) & " [ F3 ]"
        btnEsci.Text = ResourcesLang(0) & " [ F1 ]"
    End Sub

    Private Sub CambioLingua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmItaliano.Click, tsmInglese.Click, tsmPolacco.Click, tsmTedesco.Click
        Dim tsmObj As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        tsmItaliano.Checked = False
        tsmInglese.Checked = False
        tsmPolacco.Checked = False
        tsmTedesco.Checked = False

        tsmObj.Checked = True

        ' The Tag carries the language ID; a non-numeric Tag makes Convert.ToInt32 throw. Saving
        ' here makes the choice persist.
        My.Settings.LinguaPC = Convert.ToInt32(tsmObj.Tag)
        My.Settings.Save()
        ' Resources must be reloaded before the captions are rebuilt, or the old language would
        ' show.
        AggiornaLingua(False)
        AggiornaTestiOffline()

        ' Keeps frmMain's language menu in step with this one.
        frmMain.tsmItaliano.Checked = My.Settings.LinguaPC = IDLINGUA.ITALIANO
        frmMain.tsmInglese.Checked = My.Settings.LinguaPC = IDLINGUA.INGLESE
        frmMain.tsmPolacco.Checked = My.Settings.LinguaPC = IDLINGUA.POLACCO
        frmMain.tsmTedesco.Checked = My.Settings.LinguaPC = IDLINGUA.TEDESCO
    End Sub

    Private Sub frmOffline_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F4
                btnAvvio_Click(sender, e)
            Case Keys.F3
                btnImpostazioni_Click(sender, e)
            Case Keys.F2
                btnInfo_Click(sender, e)
            Case Keys.F1
                btnEsci_Click(sender, e)
        End Select
    End Sub

#Region "BOTTONI"
    Private Sub btnAvvio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvvio.Click
        frmStruttura.ShowDialog()
        ' FlgOK is read after frmStruttura closes; False leaves this form open and starts nothing.
        If FlgOK = False Then
            Exit Sub
        End If

        FlgMultidrop = False
        ' The mode dialog opens only when Ser_Rem is True and the protocol is not IEC101.
        If My.Settings.Ser_Rem = True AndAlso My.Settings.Protocollo <> PROT.IEC101 Then
            frmSceltaModalita.ShowDialog()
        End If

        AvviaVelteRa()
        Me.Close()
    End Sub

    Private Sub btnImpostazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpostazioni.Click
        frmImpostazioni.ShowDialog()
        ' Runs after the settings dialog closes, so the main status strip is refreshed.
        AggiornaStatusStripMain()
    End Sub

    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        frmInfo.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the whole program at once rather than closing just this form.
    ''' </summary>
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        End
    End Sub

#End Region
End Class
