' Whenever the main form gains focus or is activated while frmOffline is visible, both handlers
' bring frmOffline back to the front so the main window does not cover it.
Partial Public Class frmMain

    Private Sub frmMain_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        If frmOffline.Visible = True Then
            frmOffline.BringToFront()
        End If

    End Sub

    Private Sub frmMain_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If frmOffline.Visible = True Then
            frmOffline.BringToFront()
        End If
    End Sub


End Class
