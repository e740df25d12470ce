''' <summary>
''' Modeless wait window shown while a write runs; its callers put the progress in lblInfo.
''' </summary>
Public Class frmWait

    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.VelteRa
        Me.Text = ResourcesLang(81) & " ..."
    End Sub

End Class
