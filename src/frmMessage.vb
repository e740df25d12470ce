''' <summary>
''' Modal message of the end of an operation: Fase_Titolo is the caption, Fase_Messaggio the text,
''' and Stile picks the icon: 0 done, 1 offline, 2 error.
''' </summary>
Public Class frmMessage

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.VelteRa
        Me.Text = Fase_Titolo
        lblMessaggio.Text = Fase_Messaggio
        Select Case Stile
            Case "0"
                picStile.Image = SystemIcons.Information.ToBitmap()
            Case "1"
                picStile.Image = SystemIcons.Warning.ToBitmap()
            Case Else
                picStile.Image = SystemIcons.Error.ToBitmap()
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
