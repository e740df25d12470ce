''' <summary>
''' Splash form that, once shown, forces an immediate repaint so its contents appear before frmMain
''' is shown.
''' </summary>
Public Class frmSplashScreen

    Private Sub frmSplashScreen_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.Refresh()
        frmMain.Show()

    End Sub

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Application.EnableVisualStyles()
    End Sub

End Class
