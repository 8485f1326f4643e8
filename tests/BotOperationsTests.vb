Imports MiniExcelLibs

''' <summary>
''' Drives BotOperations and htmlCleaners on small strings and temporary files: cleaning, cutting
''' into labelled blocks, choosing blocks, pulling their text and exporting it.
''' </summary>
Public Class BotOperationsTests

    Private ReadOnly bot As New BotOperations

    ''' <summary>
    ''' Per the tests, column 0 holds a block's lines and columns 1 to 3 hold its tag, attribute and
    ''' value; lastIndex is the last filled row, or -1 when there is no block.
    ''' </summary>
    Private Function Segment(ByVal cleaned As String, ByRef lastIndex As Integer) As String(,)
        Dim blocks(20, 4) As String
        lastIndex = bot.sourceCodeSegmenter(cleaned, blocks)
        Return blocks
    End Function

    <Fact>
    Public Sub ChosenRowFindsEveryBlockOfTheSameTypeAttributeAndValue()
        Dim cleaned As String = ""
        ' The extra ul and id blocks share the value "product" but not the tag or attribute, so
        ' they must be left out.
        bot.sourceCodeCleaner(FormsTests.Shop & "<ul class=""product""><li>Cherry</li></ul>" & vbCrLf &
                              "<div id=""product"">Plum</div>" & vbCrLf, cleaned)
        Dim lastIndex As Integer
        Dim blocks As String(,) = Segment(cleaned, lastIndex)
        Dim finals(lastIndex) As String
        Dim count As Integer = bot.finalSegmentsSelector(blocks, finals, "div", "class", "product", lastIndex + 1)
        ' VB bounds are upper indexes, so three matches give four slots and the last stays
        ' Nothing.
        Dim data(count) As String
        bot.finalDataExtractor(finals, data, count)
        ' Text pieces come out lowercased, each followed by a backslash: "Red apple" and "1.20"
        ' give "red apple\1.20\".
        Assert.Equal({"red apple\1.20\", "green pear\0.90\", "banana\0.50\", Nothing}, data)
    End Sub

    <Fact>
    Public Sub TextExportWritesALineABlockWithoutTheLastSeparator()
        Dim file As String = IO.Path.GetTempFileName()
        ' Each entry loses its final backslash and ends with CrLf; the count of 3 covers the
        ' Nothing in the middle too.
        bot.writeToTextFile({"red apple\1.20\", Nothing, "banana\0.50\"}, 3, file)
        ' A block without text gives an empty line.
        Assert.Equal("red apple\1.20" & vbCrLf & vbCrLf & "banana\0.50" & vbCrLf, IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub ExcelExportWritesHeadersAndANumberedRowABlock()
        Dim file As String = IO.Path.GetTempFileName()
        ' "\\nas\" splits into two empty pieces and "nas", which lands in the fourth column.
        bot.writeToExcel({"red apple\1.20\", "\\nas\"}, 2, file)
        Dim rows = MiniExcel.Query(file, excelType:=ExcelType.XLSX).Cast(Of IDictionary(Of String, Object)).ToList()
        Assert.Equal({"#", "Headers:", Nothing, Nothing}, rows(0).Values)
        ' The block number is read back as the double 1.0, while "1.20" stays text.
        Assert.Equal({1.0, "red apple", "1.20", Nothing}, rows(1).Values)
        ' Empty pieces leave empty cells.
        Assert.Equal({2.0, Nothing, Nothing, "nas"}, rows(2).Values)
    End Sub

    <Fact>
    Public Sub CleanersRewriteALine()
        Dim cleaners As New htmlCleaners
        ' The tabs must become spaces for removeDoubleSpaces to shrink each run to one space.
        Dim line As String = "a" & vbTab & vbTab & "b     c"
        cleaners.removeTabs(line)
        cleaners.removeDoubleSpaces(line)
        Assert.Equal("a b c", line)
        line = "a < b > c <i> d"
        cleaners.removeSpaceInBrackets(line)
        Assert.Equal("a<b>c<i>d", line)
        ' The html, img and both b tags go, while their text and the p pair stay.
        line = "<html lang=""en""><b>x</b><img src=""a.png""><p>y</p>"
        cleaners.removeStandaloneTags(line)
        Assert.Equal("x<p>y</p>", line)
        ' The head, script and comment go with everything inside them, even across line breaks.
        line = "<p>keep</p><head>" & vbCrLf & "<title>t</title>" & vbCrLf & "</head><script>1</script><!-- c" & vbCrLf & "-->end"
        cleaners.removeUselessContainerTags(line)
        Assert.Equal("<p>keep</p>end", line)
        line = "<select><option>first choice<option>second and last choice of this list</select>"
        cleaners.removeUselessContainerTags(line)
        Assert.Equal("", line)
        line = "<div><div></div></div><table><tr><td></td></tr></table>x"
        cleaners.removeEmptyContainerTags(line)
        Assert.Equal("x", line)
        ' edited collects the output of every call: each tag and each run of text gets its own
        ' line, "x<y" stays whole with no closing >, and the text after "<p>" in the last call is
        ' not kept.
        Dim edited As String = ""
        line = "ab<p>cd</p>ef"
        cleaners.isolateTagsByLines(line, edited)
        line = "x<y"
        cleaners.isolateTagsByLines(line, edited)
        line = "<p> tail"
        cleaners.isolateTagsByLines(line, edited)
        Assert.Equal(String.Join(vbCrLf, "ab", "<p>", "cd", "</p>", "ef", "x<y", "<p>", ""), edited)
    End Sub

    <Fact>
    Public Sub SegmenterNestsBlocksAndKeepsOneLabel()
        Dim lastIndex As Integer
        Dim blocks As String(,) = Segment(String.Join(vbCrLf, "<div class=""x"" id=""outer"">", "<table class=""inner"">", "cell",
                                                      "</table>", "</div>", "<ul title='list'>", "</ul>", ""), lastIndex)
        Assert.Equal(2, lastIndex)
        ' A tag with both class and id keeps the id as its label.
        Assert.Equal({"div", "id", "outer"}, {blocks(0, 1), blocks(0, 2), blocks(0, 3)})
        Assert.Equal({"table", "class", "inner"}, {blocks(1, 1), blocks(1, 2), blocks(1, 3)})
        Assert.Equal({"ul", "title", "list"}, {blocks(2, 1), blocks(2, 2), blocks(2, 3)})
        Assert.Equal(String.Join(vbCrLf, "<table class=""inner"">", "cell", "</table>", ""), blocks(1, 0))
        ' The outer block's text takes in the whole inner block between its own lines.
        Assert.Equal("<div class=""x"" id=""outer"">" & vbCrLf & blocks(1, 0) & "</div>" & vbCrLf, blocks(0, 0))
        ' "id" inside a word is no id label, and a stray closing line does not undo the next block.
        blocks = Segment(String.Join(vbCrLf, "<div class=""grid"">", "x", "</div>", "</div>", "<ul id=""b"">", "y", "</ul>", ""), lastIndex)
        Assert.Equal(1, lastIndex)
        Assert.Equal({"div", "class", "grid"}, {blocks(0, 1), blocks(0, 2), blocks(0, 3)})
        Assert.Equal({"ul", "id", "b", "<ul id=""b"">" & vbCrLf & "y" & vbCrLf & "</ul>" & vbCrLf},
                     {blocks(1, 1), blocks(1, 2), blocks(1, 3), blocks(1, 0)})
        ' A tag without any attribute opens no block, so nothing is found.
        Segment("<p>" & vbCrLf & "x" & vbCrLf & "</p>" & vbCrLf, lastIndex)
        Assert.Equal(-1, lastIndex)
    End Sub

    <Fact>
    Public Sub SelectorKeepsLabelledBlocksMatchingTheKeywordAsAnExpression()
        Dim segments As String(,) = {{"apple pie", "div", Nothing, Nothing}, {"apple tart", "div", "class", "a"},
                                     {"plum", "ul", "id", "b"}, {"pear", "ol", "id", "c"}}
        Dim positive(4, 4) As String
        ' The keyword is a regular expression: "app.e" hits both apple rows but only the labelled
        ' one counts, and "^pear$" must match the whole text.
        Assert.Equal(2, bot.segmentsSelector(segments, positive, 4, "app.e|^pear$"))
        Assert.Equal({"apple tart", "pear"}, {positive(0, 0), positive(1, 0)})
        Assert.Equal({"ol", "id", "c"}, {positive(1, 1), positive(1, 2), positive(1, 3)})
    End Sub

End Class
