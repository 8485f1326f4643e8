Imports System.Net

''' <summary>
''' Takes a web address and the chosen outputs, downloads that page's source, cleans it and then
''' opens the data selection form. A submit click runs downloadSource, which calls
''' trimPrimarySourceCode, which calls switchToSelectionForm, and each step runs only when the one
''' before it raised no exception. The raw source is held in primarySourceCode and the cleaned text
''' in cleanedSourceCode, which is the only public field. The address in URL is read from the text
''' box once per submit.
''' </summary>
Public Class StartForm

    Dim primarySourceCode As String = ""
    Public cleanedSourceCode As String = ""
    Dim URL As String = ""

    Private Sub btnSubmitPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitPreferences.Click
        ' Cleared on every submit so a failed download does not leave the previous page's source
        ' behind.
        primarySourceCode = ""
        cleanedSourceCode = ""
        URL = txtURL.Text

        ' Nothing is downloaded unless at least one output is chosen.
        If Not cbToExcel.Checked And Not cbToTxt.Checked Then
            MessageBox.Show("Please select at least one output.", "Woups")
        Else
            Try
                downloadSource()

            Catch ex As Exception
                MessageBox.Show("We apologize!" & ControlChars.NewLine & "An unexpected error has occured!", "Woups")
                Me.Close()
            End Try

        End If
    End Sub

    Sub downloadSource()
        Dim botOperation As New BotOperations
        Dim errorsOccured As Integer = 0

        Try
            If URL.Substring(0, 3) = "www" Then
                URL = "http://" + URL
            End If
            botOperation.sourceCodeDownloader(URL, primarySourceCode)

        Catch excArg As ArgumentException
            MessageBox.Show("Please insert a web address.", "Woups!")
            errorsOccured = 1
        Catch excURL As System.Net.WebException
            MessageBox.Show("The page you have requested cannot be found." & ControlChars.NewLine & "Please check the web address and try again.", "Woups!")
            errorsOccured = 1
        Catch exc As Exception
            MessageBox.Show("There seems to be a problem with the page address." & ControlChars.NewLine & "Please check the web address and try again.", "Woups!")
            errorsOccured = 1

        End Try

        ' Cleaning and the selection screen run only after a download that raised nothing.
        If errorsOccured = 0 Then
            trimPrimarySourceCode()
        End If
    End Sub

    Sub trimPrimarySourceCode()

        Dim botOperation As New BotOperations

        Try
            botOperation.sourceCodeCleaner(primarySourceCode, cleanedSourceCode)

        Catch ex As Exception
            MessageBox.Show("We apologize!" & ControlChars.NewLine & "An unexpected error has occured!", "Woups")
            ' Exit Sub keeps a failed clean from opening the selection form.
            Me.Close()
            Exit Sub
        End Try

        switchToSelectionForm()
    End Sub

    Sub switchToSelectionForm()
        ' Uses the project's default form instance.
        DataSelectionForm.Show()
    End Sub

    Private Sub btnCredits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredits.Click
        CreditsForm.Show()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HelpForm.Show()
    End Sub

End Class
