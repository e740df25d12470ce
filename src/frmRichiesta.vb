''' <summary>
''' Input box for a numeric value: the caption comes from Titolo, the prompt from Messaggio and the
''' starting value from NewVal. OK leaves the value in NewVal, Annulla leaves NewVal empty.
''' </summary>
Public Class frmRichiesta

    Private Sub frmRichiesta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.VelteRa
        Me.Text = Titolo
        lblMessaggio.Text = Messaggio
        btnAnnulla.Text = ResourcesLang(34)
        txtRisposta.Text = NewVal
        txtRisposta.SelectAll()
        Me.ActiveControl = txtRisposta
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Valore As Long
        ' Only a whole number from 0 to MaxValInput is accepted; anything else keeps the dialog open.
        If Not Long.TryParse(txtRisposta.Text.Trim, Valore) OrElse Valore < 0 OrElse Valore > MaxValInput Then
            MessageBox.Show(ResourcesLang(85) & " : 0 ... " & MaxValInput.ToString, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtRisposta.Focus()
            txtRisposta.SelectAll()
            Exit Sub
        End If
        NewVal = Valore.ToString
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        NewVal = String.Empty
        Me.Close()
    End Sub

End Class
