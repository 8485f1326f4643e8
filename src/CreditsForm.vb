Public Class CreditsForm

    'prevents access to the start form's buttons
    Private Sub CreditsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        StartForm.Enabled = False
    End Sub

    're-enables the start form's buttons
    Private Sub CreditsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Undoes the Load step; without it the start window stays disabled after this closes.
        StartForm.Enabled = True
    End Sub

End Class
