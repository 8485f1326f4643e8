''' <summary>
''' Disables StartForm when this form loads and re-enables it as this form closes, so StartForm
''' cannot be used while help is open.
''' </summary>
Public Class HelpForm

    Private Sub HelpForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'StartForm is disabled
        StartForm.Enabled = False

    End Sub

    Private Sub HelpForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'StartForm is enabled
        StartForm.Enabled = True

    End Sub
End Class
