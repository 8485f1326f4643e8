' Forms share the program's default instances, so these tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the windows through their default instances in MyProject.Forms, pressing buttons in code
''' and checking what each window shows.
''' </summary>
Public Class FormsTests
    Implements IDisposable

    ' Every test ends with no window open, the newest closed first; closing one may show another.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The count is read again on each pass because a close removes a form and may open
        ' another; ten passes bound the loop even if windows keep appearing.
        For closing As Integer = 1 To 10
            If Application.OpenForms.Count = 0 Then Exit For
            Application.OpenForms(Application.OpenForms.Count - 1).Close()
        Next
    End Sub

    <Fact>
    Public Sub StartOpensTheStartWindowWithItsControls()
        Dim seen As New List(Of String)
        ' The program's entry point runs its message loop on a thread of its own, so the test
        ' thread waits on Join while the Idle handler looks at the start window from inside that
        ' loop.
        Dim program As New Threading.Thread(
            Sub()
                Dim onIdle As EventHandler = Nothing
                ' The handler unhooks itself first so it runs once, records the start window's
                ' type, caption and control texts two levels deep, then closes the window so the
                ' loop and thread end.
                onIdle = Sub()
                             RemoveHandler Application.Idle, onIdle
                             Dim start As Form = Application.OpenForms(0)
                             seen.Add(start.GetType().Name & ":" & start.Text)
                             For Each control As Control In start.Controls
                                 seen.Add(control.Text)
                                 For Each inner As Control In control.Controls
                                     seen.Add(inner.Text)
                                 Next
                             Next
                             start.Close()
                         End Sub
                AddHandler Application.Idle, onIdle
                GetType(StartForm).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
            End Sub)
        ' Windows Forms needs a single-threaded apartment.
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.Start()
        Assert.True(program.Join(60000))
        Assert.Equal("StartForm:Bot-oto", seen(0))
        For Each text As String In {"To Notepad", "To Excel", "Help", "Submit", "Credits", "Site Address:"}
            Assert.Contains(text, seen)
        Next
    End Sub

    ''' <summary>
    ''' Shows the start window, then the other window without making it modal; the start window must
    ''' be disabled only while the other one stays open.
    ''' </summary>
    Private Sub AssertStartDisabledWhileOpen(ByVal other As Form)
        MyProject.Forms.StartForm.Show()
        other.Show()
        Assert.False(MyProject.Forms.StartForm.Enabled)
        other.Close()
        Assert.True(MyProject.Forms.StartForm.Enabled)
    End Sub

    <Fact>
    Public Sub HelpShowsItsTextsAndDisablesTheStartWindowWhileOpen()
        Dim help As HelpForm = MyProject.Forms.HelpForm
        Assert.Contains("keyword", help.lblInstructionsText.Text)
        Assert.NotEqual("", help.lblDisclaimerText.Text)
        AssertStartDisabledWhileOpen(help)
    End Sub

    <Fact>
    Public Sub CreditsDisablesTheStartWindowWhileOpen()
        AssertStartDisabledWhileOpen(MyProject.Forms.CreditsForm)
    End Sub

    ''' <summary>
    ''' Three product divs, each with a bold name and a price in a span; BotOperationsTests uses
    ''' this page too.
    ''' </summary>
    Public Const Shop As String = "<html><head><title>Shop</title></head><body>" & vbCrLf &
        "<div class=""product""><b>Red apple</b><span>1.20</span></div>" & vbCrLf &
        "<div class=""product""><b>Green pear</b><span>0.90</span></div>" & vbCrLf &
        "<div class=""product""><b>Banana</b><span>0.50</span></div>" & vbCrLf & "</body></html>" & vbCrLf

    <Fact>
    Public Sub KeywordSearchListsTheMatchingBlocksInThePopUp()
        Dim cleaned As String = ""
        Call New BotOperations().sourceCodeCleaner(Shop, cleaned)
        ' Setting the page on the start window directly spares a download before the selection
        ' window searches it.
        MyProject.Forms.StartForm.cleanedSourceCode = cleaned
        Dim selection As DataSelectionForm = MyProject.Forms.DataSelectionForm
        selection.Show()
        ' "Banana" matches only the third block, whose two pieces fill the first two of the five
        ' columns.
        selection.txtKeywordExp.Text = "Banana"
        selection.btnSubmitKeywordExp.PerformClick()
        Dim rows As DataGridViewRowCollection = MyProject.Forms.DataSelectionPopUpForm.dgvDataList.Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal({"banana", "0.50", "", "", ""}, Levels(rows(0)))
    End Sub

    Private Function Levels(ByVal row As DataGridViewRow) As String()
        Return (From cell As DataGridViewCell In row.Cells Select CStr(cell.Value)).ToArray()
    End Function

    <Fact>
    Public Sub SubmitFetchesAndCleansThePageThenOpensDataSelection()
        Dim page As String = IO.Path.GetTempFileName()
        ' The lines are joined with Lf and include an empty line and a whitespace-only one.
        IO.File.WriteAllText(page, String.Join(vbLf, "<!DOCTYPE html>", "<html><head>", "<title>T</title><style>p {}</style>",
                                               "</head>", "", "<body><!-- note -->", "   ", "<script>var a = 1;</script>",
                                               "<DIV  class=""Box"">" & vbTab & "Hello   <b>World</b> </div>", "</body></html>"))
        ' The downloader appends to the text passed in, ends every line with CrLf and drops the
        ' empty and whitespace-only lines, as the expected text shows.
        Dim downloaded As String = "kept" & vbCrLf
        Call New BotOperations().sourceCodeDownloader(New Uri(page).AbsoluteUri, downloaded)
        Assert.Equal(String.Join(vbCrLf, "kept", "<!DOCTYPE html>", "<html><head>", "<title>T</title><style>p {}</style>", "</head>",
                                 "<body><!-- note -->", "<script>var a = 1;</script>",
                                 "<DIV  class=""Box"">" & vbTab & "Hello   <b>World</b> </div>", "</body></html>", ""), downloaded)
        Dim start As StartForm = MyProject.Forms.StartForm
        start.Show()
        start.txtURL.Text = New Uri(page).AbsoluteUri
        ' Submit fetches and cleans the page: doctype, head, comment and script vanish, text is
        ' lowercased, bold tags and spaces in the text go, each tag gets its own line; then start
        ' hides and selection shows.
        start.btnSubmitPreferences.PerformClick()
        Assert.Equal(String.Join(vbCrLf, "<div class=""box"">", "helloworld", "</div>", ""), start.cleanedSourceCode)
        Assert.True(MyProject.Forms.DataSelectionForm.Visible)
        Assert.False(start.Visible)
    End Sub

    <Fact>
    Public Sub BackReturnsToThePreviousWindow()
        Dim start As StartForm = MyProject.Forms.StartForm
        start.Show()
        Dim selection As DataSelectionForm = MyProject.Forms.DataSelectionForm
        selection.Show()
        MyProject.Forms.DataSelectionPopUpForm.Show()
        ' An open pop-up disables the selection window until its Back button is pressed.
        Assert.False(selection.Enabled)
        MyProject.Forms.DataSelectionPopUpForm.btnBack.PerformClick()
        Assert.True(selection.Enabled)
        selection.btnBack.PerformClick()
        Assert.True(start.Visible)
    End Sub

    ' Accepts each dialog that opens while the action runs, and gives their titles in order.
    Private Function DialogsDuring(ByVal action As Action) As List(Of String)
        Dim titles As New List(Of String)
        ' This timer ticks on the UI thread, which keeps pumping messages inside a modal dialog's
        ' loop, so a tick can find that dialog and accept it; one dialog is handled per tick.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.Modal Then
                                            titles.Add(open.Text)
                                            ' Each modal dialog met here must have an AcceptButton
                                            ' set.
                                            open.AcceptButton.PerformClick()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        action()
        closer.Stop()
        Return titles
    End Function

    <Fact>
    Public Sub FailedSelectionOrExportClosesWithoutReportingSuccess()
        MyProject.Forms.StartForm.cbToExcel.Checked = False
        MyProject.Forms.StartForm.cbToTxt.Checked = False
        Dim selection As DataSelectionForm = MyProject.Forms.DataSelectionForm
        selection.Show()
        selection.dataFromPositiveSegments = New String(1, 4) {}
        ' With neither export ticked, only the error dialog appears and the form ends up disposed.
        Assert.Equal({"Woups"}, DialogsDuring(Sub() selection.processUserSelection(5)))
        Assert.True(selection.IsDisposed)
        ' A text file that cannot be written.
        MyProject.Forms.StartForm.cbToTxt.Checked = True
        selection = MyProject.Forms.DataSelectionForm
        selection.Show()
        selection.dataFromPositiveSegments = New String(1, 4) {}
        ' A file under /proc cannot be created, so writing fails once the save dialog is accepted.
        selection.sfdSaveToText.FileName = "/proc/rows.txt"
        Assert.Equal({"Save Text file as:", "Woups"}, DialogsDuring(Sub() selection.processUserSelection(0)))
    End Sub

    <Fact>
    Public Sub PopUpSplitsEachRowIntoFiveLevels()
        ' The first row has six pieces but only five columns; in "x\\z\" the "z" after the empty
        ' piece is not shown; Nothing gives five empty cells.
        MyProject.Forms.DataSelectionForm.dataFromPositiveSegments = New String(,) {{"a\b\c\d\e\f\"}, {"x\\z\"}, {Nothing}}
        MyProject.Forms.DataSelectionForm.previewLimit = 3
        MyProject.Forms.DataSelectionPopUpForm.Show()
        Dim rows As DataGridViewRowCollection = MyProject.Forms.DataSelectionPopUpForm.dgvDataList.Rows
        Assert.Equal({"a", "b", "c", "d", "e"}, Levels(rows(0)))
        Assert.Equal({"x", "", "", "", ""}, Levels(rows(1)))
        Assert.Equal({"", "", "", "", ""}, Levels(rows(2)))
    End Sub

End Class
