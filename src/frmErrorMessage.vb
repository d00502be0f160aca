Public Class frmErrorMessage

    Private Sub frmErrorMessage_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Me.Text = GetText("Error", "Σφάλμα")
        lblErrors.Text = GetText("Number of errors", "Αριθμός σφαλμάτων")
    End Sub

    ''' <summary>
    ''' Closing only hides the window, so the one shared instance can be shown at the next error.
    ''' </summary>
    Private Sub frmErrorMessage_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
