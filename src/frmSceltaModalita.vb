''' <summary>
''' Asks the user to choose multidrop or standard mode: each button, or its M or S key, sets the
''' shared Variabili_Costanti.FlgMultidrop flag and closes the form, and the captions are filled
''' from the shared language table when the form loads.
''' </summary>
Public Class frmSceltaModalita
    Private Sub frmSceltaModalita_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Icona Applicazione
        Me.Icon = My.Resources.VelteRa
        AggiornaTestiSceltaModalita()

    End Sub

    Private Sub AggiornaTestiSceltaModalita()

        ' The bracketed letters show the shortcut keys handled in KeyDown.
        Me.lblTitolo.Text = Variabili_Costanti.ResourcesLang(126) + " :"
        Me.btnMultidrop.Text = Variabili_Costanti.ResourcesLang(123) + " [M]"
        Me.btnStandard.Text = Variabili_Costanti.ResourcesLang(124) + " [S]"

    End Sub

    Private Sub frmSceltaModalita_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.S
                ' KeyEventArgs derives from EventArgs, so the click handlers can be reused
                ' directly for the keyboard shortcuts.
                btnStandard_Click(sender, e)
            Case Keys.M
                btnMultidrop_Click(sender, e)
        End Select

    End Sub

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        Variabili_Costanti.FlgMultidrop = False
        Me.Close()
    End Sub

    Private Sub btnMultidrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultidrop.Click
        Variabili_Costanti.FlgMultidrop = True
        Me.Close()
    End Sub
End Class
