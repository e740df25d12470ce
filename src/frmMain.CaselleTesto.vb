' Makes the text boxes placed directly on PanelPrincipale accept only whole numbers no larger than
' 65535, and opens the info dialog from the menu. SetupEventHandlers must run before the boxes
' behave this way. It passes each box to AggiungiEventiKryptonTextBox, which wires up three
' things: select-all on focus or click, a key filter and a value cap.
Partial Public Class frmMain

    Private Sub tsmInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmInfo.Click
        frmInfo.ShowDialog()
    End Sub
    
    ''' <summary>
    ''' Setup event handlers
    ''' </summary>
    Private Sub SetupEventHandlers()
        Dim MyControl As Control
        Dim kryptonPanel As KryptonPanel
        ' Only direct children of this panel are scanned, so text boxes nested inside other
        ' containers get no handlers.
        Dim kryptonPanels As KryptonPanel() = {PanelPrincipale}
        For Each kryptonPanel In kryptonPanels
            For Each MyControl In kryptonPanel.Controls
                If TypeOf MyControl Is KryptonTextBox Then
                    AggiungiEventiKryptonTextBox(MyControl)
                End If
            Next
        Next
    End Sub
    
    ''' <summary>
    ''' Add events for Krypton TextBox
    ''' </summary>
    Private Sub AggiungiEventiKryptonTextBox(ByVal Ctrl As Control)
        ' Calling this twice for the same box attaches every handler twice.
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.MouseClick, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub
    
    ''' <summary>
    ''' Handles GotFocus and Click events
    ''' </summary>
    Private Sub Controls_GotFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim kText As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        kText.SelectAll()
    End Sub
    
    ''' <summary>
    ''' Handles KeyDown event
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass through untouched, so pasted text skips the digit filter and only
        ' Controls_TextChanged checks it.
        If e.Control = True And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Return
        ' Every other Alt, Ctrl or Shift combination is blocked, including Shift with a digit key.
        If (e.Alt = True Or e.Control = True Or e.Shift = True) Then e.SuppressKeyPress = True
        ' Main-row and numpad digits are allowed; of the remaining keys, only the editing and
        ' navigation keys below are let through.
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9)) Then
            If (Not (e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right)) Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Handle text changed event max 65535 for TextBox
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyNumericText = DirectCast(sender, KryptonTextBox)
        Dim Valore As Long
        Try
            ' Empty text is accepted so the user can clear the box.
            If MyNumericText.Text = String.Empty Then Return
            Valore = 65535
            ' Typing "70000" gives 70000 > 65535, so the text becomes "65535"; that assignment
            ' raises this event again, and the second pass finds nothing to change.
            If MyNumericText.Text <> String.Empty AndAlso
                Convert.ToInt64(MyNumericText.Text) > Valore Then
                MyNumericText.Text = Valore.ToString()
            End If
        Catch ex As Exception
            ' Non-numeric or overlong pasted text makes Convert.ToInt64 throw; the error is shown
            ' and the text stays as it was.
            MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(22), MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub
End Class
