Public Class Form2
    ''' <summary>
    ''' Yes ends setup. The exit comes once the dialog's own message loop is over, so that it
    ''' reaches the program's main loop; No only closes the dialog.
    ''' </summary>
    Private Sub Form2_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.DialogResult = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub
End Class
