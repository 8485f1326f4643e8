Public Class DataSelectionForm
    Dim sourceCode As String = "" 'Contains the cleaned source code
    ''' <summary>
    ''' These (1,1) sizes are only initial. Every submit re-dims the arrays, which discards the
    ''' results of any earlier keyword.
    ''' </summary>
    Dim primarySegments(1, 1) As String 'Contains the segmented source code
    Dim positiveSegments(1, 1) As String 'Contains segments of wanted data that contain the keyword
    Public dataFromPositiveSegments(1, 1) As String 'Contains data retrieved from the positive segments
    Dim finalSegments(1) As String 'Contains an array (String) of segments that are not inserted into the client database
    Dim dataFromFinalSegments(1) As String 'Contains the final data array
    Dim keyword As String = "" 'Contains the keyword we are looking for
    Public previewLimit As Integer = 0 'Contains the number of positive segments,((this will be used in the UI))
    ''' <summary>
    ''' This is set from the segmenter's count. processUserSelection uses it later to size
    ''' finalSegments and to bound the search in primarySegments.
    ''' </summary>
    Public totalNumberOfSegments As Integer = 0 'Contains the number of all segments

    Private Sub DataSelectionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Getting the cleaned source code from the StartForm
        sourceCode = StartForm.cleanedSourceCode
        ' The start form is only hidden here. FormClosed shows it again, so every path that calls
        ' Me.Close returns the user to it.
        StartForm.Hide()
    End Sub

    Private Sub btnSubmitKeywordExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitKeywordExp.Click
        'When the user presses on Submit, we are using this sub to check whether the TextBox is empty or not before segmenting the source code
        Try

            If txtKeywordExp.Text = "" Then
                MessageBox.Show("Please insert a Keyword", "Woups!")
            Else

                'we set the keyword and segment the source code
                keyword = txtKeywordExp.Text.ToLower
                segmentSourceCode()

            End If
        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
        End Try


    End Sub
    Public Sub segmentSourceCode()
        'This sub segments the source code into primary segments
        Dim segmentationIndicator As Integer = 0
        Dim numberOfBrackets As Integer = 0
        Dim numberOfTags As Integer = 0
        Dim currentCharacter As Char
        'Getting the total number of divisions in order to initialize the primary segments array
        For Each currentCharacter In sourceCode
            ' Every "<" is counted, so a page with "<p>hi</p>" gives 2 brackets and 1 tag.
            If currentCharacter = "<" Then
                numberOfBrackets += 1
            End If
        Next
        ' Integer "/" produces a Double, which is rounded to even when stored. For example, 7
        ' brackets give 3.5, stored as 4, while 5 brackets give 2.5, stored as 2. The array below
        ' then has numberOfTags + 1 rows and 5 columns.
        numberOfTags = numberOfBrackets / 2
        'Initializing the primary segments array
        ReDim primarySegments(numberOfTags, 4)
        'Creating an instance of BotOperations and getting the segments
        Dim botOperate As New BotOperations
        Try
            ' The segmenter returns the index of the last block, so the count is that plus one.
            ' From here on, numberOfTags is the count used for the positive array and for
            ' totalNumberOfSegments.
            numberOfTags = botOperate.sourceCodeSegmenter(sourceCode, primarySegments) + 1
        Catch exR As IndexOutOfRangeException
            MessageBox.Show("We're sorry, but there seems to be an error in the page!" & vbNewLine & "Kindly select another website.", "Woups")
            ' On this error the estimate is kept in numberOfTags, and the indicator stops
            ' filtering from running on a partly filled array.
            segmentationIndicator = 1
        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
            Exit Sub
        End Try
        'Creating the positive segments array
        ReDim positiveSegments(numberOfTags, 4)
        'we set the total number
        totalNumberOfSegments = numberOfTags
        If segmentationIndicator = 0 Then
            filterPositiveSegments(numberOfTags)
        End If


    End Sub
    Public Sub filterPositiveSegments(ByVal numberOfTags As Integer)
        'This sub is creating an instance of BotOperations in order to filter the segments containing the keyword
        Dim number As Integer 'Contains the number of positive segments
        Dim botOperate As New BotOperations
        Try
            number = botOperate.segmentsSelector(primarySegments, positiveSegments, numberOfTags, keyword)
            processPositiveSegments(number)
        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
        End Try

    End Sub
    Public Sub processPositiveSegments(ByVal numberOfPositiveSegments As Integer)
        'This sub comes after the positive segments array is filled with segments, and we are extracting the data from
        'these positive segments
        ReDim dataFromPositiveSegments(numberOfPositiveSegments, 4)
        Dim botOperate As New BotOperations
        Try
            botOperate.dataExtractor(positiveSegments, dataFromPositiveSegments, numberOfPositiveSegments)
        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
            Exit Sub
        End Try
        requestUserSelection(numberOfPositiveSegments)

    End Sub
    Public Sub requestUserSelection(ByVal numberOfPositiveSegments As Integer)
        'This sub comes after the data is extracted from the positive segments and allows the user to select the needed data
        previewLimit = numberOfPositiveSegments
        ' Show does not wait for the popup. previewLimit is set first so that it already holds the
        ' count when the popup opens.
        DataSelectionPopUpForm.Show()

    End Sub
    ''' <summary>
    ''' selectedIndex must be a row of dataFromPositiveSegments, from 0 to previewLimit. Columns 1
    ''' to 3 of that row supply the tag type, attribute and attribute value to match. An index out
    ''' of range lands in the catch below.
    ''' </summary>
    Public Sub processUserSelection(ByVal selectedIndex As Integer)
        'This sub will receive the selected index from the popup, and will extract the tag type and the attribute from the selected segment
        'and will filter the remaining segments in order to retrieve the data from these similar segments
        Dim botOperate As New BotOperations
        Dim tagType As String = ""              'Contains the selected segment tag type
        Dim tagAttribute As String = ""         'Contains the selected segment attribute
        Dim tagAttributeValue As String = ""    'Contains the needed attribute value
        Dim finalSegmentsCounter As Integer = 0 'Contains the number of data segments
        Try

            'Setting the data obtained from the selected row
            tagType = dataFromPositiveSegments(selectedIndex, 1)
            tagAttribute = dataFromPositiveSegments(selectedIndex, 2)
            tagAttributeValue = dataFromPositiveSegments(selectedIndex, 3)

            'Finding the needed data from the parent segments
            ReDim finalSegments(totalNumberOfSegments)
            finalSegmentsCounter = botOperate.finalSegmentsSelector(primarySegments, finalSegments, tagType, tagAttribute, tagAttributeValue, totalNumberOfSegments)

            'Retrieving the final data from the final segments
            ReDim dataFromFinalSegments(finalSegmentsCounter)
            botOperate.finalDataExtractor(finalSegments, dataFromFinalSegments, finalSegmentsCounter)
        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
            Exit Sub
        End Try

        'Checking the StartForm to select the output file type
        'Excel
        If StartForm.cbToExcel.Checked = True Then
            ' If both boxes are checked, Excel is written first and the text file second, from the
            ' same dataFromFinalSegments.
            outputDataToExcel(finalSegmentsCounter)
        End If
        ' A failed export has closed this form, so nothing more is done.
        If Me.IsDisposed Then Exit Sub


        'Text file
        If StartForm.cbToTxt.Checked = True Then
            outputDataToTextFile(finalSegmentsCounter)
        End If
        If Me.IsDisposed Then Exit Sub
        ' This message is shown even when either save dialog was cancelled.
        MessageBox.Show("Great!" & vbNewLine & "If you're done, click on Back to go back to the Start page!", "Done?")
    End Sub
    Public Sub outputDataToExcel(ByVal finalSegmentsCounter As Integer)
        'This sub processes the final data stored in the dataFromFinalSegments array and outputs it into a Microsoft @ Excel file 
        'Using our own functions
        Dim OverwritingIndicator As Boolean = False 'Contains a boolean indicator of an error in the file
        Dim CouldNotOpenException As Boolean = False 'Contains a boolean indicator of not finding a file

        Dim botOperate As New BotOperations
        'Setting up the save file dialog
        sfdSaveToExcel.Title = "Save Excel file as:"
        sfdSaveToExcel.DefaultExt = "xlsx"
        sfdSaveToExcel.Filter = "Excel 2003 (*.xls)|*.xls| Excel 2007-2010 (*xlsx)|*xlsx"
        ' The prompt is off because the loop below does its own check on an existing file.
        sfdSaveToExcel.OverwritePrompt = False
        Try
            If sfdSaveToExcel.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Opening the file for Input succeeds when it exists and is not locked, and it is
                ' closed again at once. FileNotFoundException means a new file, so the loop ends.
                ' Any other failure, such as a workbook held open elsewhere, asks the user to
                ' retry or cancel.
                Do
                    ' Both flags are reset on each pass, so a retry that succeeds clears an
                    ' earlier failure.
                    OverwritingIndicator = False
                    CouldNotOpenException = False
                    Try
                        'We open a file in read mode to try to see whether the file exists or no
                        FileOpen(1, sfdSaveToExcel.FileName, OpenMode.Input)
                        'If FileOpened we close the file so that the user cans easily read it
                        FileClose(1)


                    Catch exFileNotFound As System.IO.FileNotFoundException

                        'If the file is not found then we need to actually save the file
                        CouldNotOpenException = False

                        'And we need to save the file


                    Catch ex As Exception
                        'if another error occured in the FileOpen processes
                        OverwritingIndicator = True

                        'We then ask the user to close the file and click Retry in order to try again
                        If MessageBox.Show("The file seems to be opened." & vbNewLine & "Please close it and click Retry.", "Woups", MessageBoxButtons.RetryCancel) = Windows.Forms.DialogResult.Retry Then
                            ' Retry repeats the open attempt. Cancel leaves OverwritingIndicator
                            ' True, so the workbook is not written.
                            CouldNotOpenException = True
                        Else
                            CouldNotOpenException = False

                        End If

                    End Try

                Loop While CouldNotOpenException = True

                'We then need to check the overwriting state before starting the write to Excel operations
                If OverwritingIndicator = False Then
                    ' Only reached when the last open attempt ended without the "file in use"
                    ' error.
                    botOperate.writeToExcel(dataFromFinalSegments, finalSegmentsCounter, sfdSaveToExcel.FileName)

                End If
            End If

            'This part of the try catch statement is in order to catch an error that is thrown when the user forces the file save
            'This error is not a real error, it is just an apostrophe that prevents the rest of the code to be processed
            'To avoid this error catch, the user will think something is wrong with the program
        Catch exCOM As System.Runtime.InteropServices.COMException

        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
        End Try

    End Sub
    Public Sub outputDataToTextFile(ByVal finalSegmentsCounter As Integer)
        'This sub processes the data and outputs it into a Text File 
        'Using our own functions
        Dim botOperate As New BotOperations
        Dim OverwritingIndicator As Boolean = False 'Contains an indicator to whether overwriting is allowed
        Dim CouldNotOpenException As Boolean = False 'Contains an indicator whether an error has occured while trying to open the file;
        'Setting the save file dialog
        sfdSaveToText.Title = "Save Text file as:"
        sfdSaveToText.DefaultExt = "txt"
        sfdSaveToText.Filter = "Text File (*.txt)|*txt"
        ' The text export has no existence loop, so the dialog itself asks before an existing file
        ' is replaced.
        sfdSaveToText.OverwritePrompt = True
        Try
            'Showing the save file dialog
            If sfdSaveToText.ShowDialog = Windows.Forms.DialogResult.OK Then

                'if user is not cancelling the operation, the process continues
                botOperate.writeToTextFile(dataFromFinalSegments, finalSegmentsCounter, sfdSaveToText.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show("We apologize!" & vbNewLine & "An unexpected error has occured!", "Woups")
            Me.Close()
        End Try

    End Sub

    Private Sub DataSelectionForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        StartForm.Show()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
End Class
