''' <summary>
''' About box: the program's name, version and copyright from My.Application.Info.
''' </summary>
Public Class frmInfo

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.VelteRa
        ' The caption comes from the language table rather than fixed text, so it follows the
        ' chosen language.
        Me.Text = ResourcesLang(20)
        lblNome.Text = My.Application.Info.ProductName
        lblVersione.Text = "Vers. " & My.Application.Info.Version.ToString()
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
