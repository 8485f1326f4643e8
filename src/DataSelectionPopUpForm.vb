''' <summary>
''' Lists the first previewLimit segments of DataSelectionForm as rows of five levels and passes the
''' chosen row index back to processUserSelection.
''' </summary>
Public Class DataSelectionPopUpForm

    Private Sub DataSelectionPopUpForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'The form which called that one is disabled
        DataSelectionForm.Enabled = False

        'A column is added for each level (always 5 levels)
        dgvDataList.Columns.Add("", "1")
        ' Header texts never show, since column headers are hidden in the designer.
        dgvDataList.Columns.Add("", "2")
        dgvDataList.Columns.Add("", "3")
        dgvDataList.Columns.Add("", "4")
        dgvDataList.Columns.Add("", "5")

        'Resizing the columns
        dgvDataList.Columns(0).Width = 115
        ' Five columns of 115 plus the 24-wide row header fill 599 of the grid's 600.
        dgvDataList.Columns(1).Width = 115
        dgvDataList.Columns(2).Width = 115
        dgvDataList.Columns(3).Width = 115
        dgvDataList.Columns(4).Width = 115

        'Variable definitions
        Dim segment As String = ""
        ' Upper bound 5 gives six slots, but only 0 to 4 are used; each row rewrites all five, so
        ' nothing carries over from the previous row.
        Dim paths() As String = New String(5) {}

        'For as many times it is needed to fill the grid
        For r As Integer = 0 To DataSelectionForm.previewLimit - 1 Step 1

            'The segment variable receives a segment from the DataSelectionForm 
            segment = DataSelectionForm.dataFromPositiveSegments(r, 0)

            'For each level
            For i As Integer = 0 To 4 Step 1

                'If the segment isn't empty
                If segment <> Nothing Then

                    'If there is a backslash to delimit the level (i.e if there is a level)
                    If segment.IndexOf("\") > 0 Then

                        'All other levels are deleted from the segment and the level value is assigned to the corresponding position of the paths array (that represents a row on the grid)... 
                        paths(i) = segment.Substring(0, segment.IndexOf("\"))

                        'The level that used just to be assigned is deleted from the segment
                        segment = segment.Remove(0, segment.IndexOf("\") + 1)

                        'Else, if there is no backslash delimiting a level, the level is left empty
                    Else
                        ' The segment is not consumed here, so every later level stays blank too.
                        ' Example: "a\b\c" gives "a", "b", then blanks; text after the last
                        ' backslash never shows.
                        paths(i) = ""

                    End If

                    'If the segment is empty, the level is left empty
                Else

                    paths(i) = ""

                End If

            Next

            'The string array that represent the row of the grid is added to the grid
            dgvDataList.Rows.Add(paths(0), paths(1), paths(2), paths(3), paths(4))

        Next

    End Sub

    ''' <summary>
    ''' Row index equals r from loading: rows are added in order and cannot be added, deleted or
    ''' sorted by header click. It is read before Close.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        'The index of the selected row is assigned to a variable
        Dim rowIndex As Integer = dgvDataList.CurrentRow.Index

        'This form is closed and the one which called it is enabled
        Me.Close()
        DataSelectionForm.Enabled = True

        'The selected row on the grid is used to process the user selection
        DataSelectionForm.processUserSelection(rowIndex)

    End Sub

    Private Sub dgvDataList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDataList.CellDoubleClick

        'The index of the selected row is assigned to a variable
        Dim rowIndex As Integer = dgvDataList.CurrentRow.Index

        'This form is closed and the one which called it is enabled
        Me.Close()
        DataSelectionForm.Enabled = True

        'The selected row on the grid is used to process the user selection
        DataSelectionForm.processUserSelection(rowIndex)

    End Sub

    ''' <summary>
    ''' Runs on every close, including the title bar button, so the caller never stays disabled.
    ''' </summary>
    Private Sub DataSelectionPopUpForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'The form which called that one is enabled
        DataSelectionForm.Enabled = True

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        'The form which called that one is enabled
        DataSelectionForm.Enabled = True

        'This form is closed
        Me.Close()

    End Sub

End Class
