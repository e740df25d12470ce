''' <summary>
''' Parity choice for the change of parity: OK sets NewVal to "1" (None), "2" (Even) or "3" (Odd),
''' the codes of grid row 8; Annulla leaves NewVal empty.
''' </summary>
Public Class frmParita

    Private Sub frmParita_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.VelteRa
        Me.Text = ResourcesLang(108)
        lblTitolo.Text = ResourcesLang(104) & " :"
        btnAnnulla.Text = ResourcesLang(34)
        rbNone.Text = ArrayParitaOnLine(0)
        rbEven.Text = ArrayParitaOnLine(1)
        rbOdd.Text = ArrayParitaOnLine(2)
        rbNone.Checked = (My.Settings.Parità_1 = 0)
        rbEven.Checked = (My.Settings.Parità_1 = 1)
        rbOdd.Checked = (My.Settings.Parità_1 = 2)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        NewVal = If(rbEven.Checked, "2", If(rbOdd.Checked, "3", "1"))
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        NewVal = String.Empty
        Me.Close()
    End Sub

End Class
