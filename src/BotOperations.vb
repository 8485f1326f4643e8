' Turns a web page into rows of text. The page's HTML is downloaded, passed through the
' htmlCleaners steps, and split into blocks that start at table, div, ul or ol tags. Each block
' row holds its text in column 0, its tag in column 1, and one attribute name and value in columns
' 2 and 3. Blocks are then picked by a keyword pattern or by exact tag, attribute and value, and
' their tag-free lines are joined with backslashes. Those strings become spreadsheet or text-file
' rows, and all state moves through ByRef strings and arrays that the caller sizes and passes from
' step to step.
Imports System.Text.RegularExpressions
Imports System.IO
Imports Microsoft.Office.Interop.Excel
Public Class BotOperations
    ''' <summary>
    ''' Appends the page to primarySourceCode rather than replacing it, so any starting value stays
    ''' in front. Lines that are empty or only whitespace are dropped, and every kept line ends with
    ''' vbCrLf.
    ''' </summary>
    Sub sourceCodeDownloader(ByVal URL As String, ByRef primarySourceCode As String)

        Dim downloader As New System.Net.WebClient
        Dim stream As Stream
        Dim reader As StreamReader
        Dim testLine As String

        testLine = ""
        ' OpenRead sits outside the Try, so if it throws there is no stream to close. Once it
        ' succeeds, the Finally closes the stream even when reading fails.
        stream = downloader.OpenRead(URL)
        Try
            reader = New StreamReader(stream)


            testLine = reader.ReadLine()

            While Not testLine Is Nothing

                If Not testLine.Trim().Equals("") Then
                    primarySourceCode = primarySourceCode & testLine & vbCrLf

                End If

                testLine = reader.ReadLine()

            End While

        Finally
            stream.Close()
        End Try

    End Sub
    ''' <summary>
    ''' removeUselessContainerTags works on the whole text first. The remaining cleaners then run
    ''' line by line in a fixed order, and each line is handed to isolateTagsByLines together with
    ''' editedSourceCode.
    ''' </summary>
    Sub sourceCodeCleaner(ByRef primarySourceCode As String, ByRef editedSourceCode As String)

        Dim SRCL As StringReader
        Dim htmlCleaner As New htmlCleaners

        htmlCleaner.removeUselessContainerTags(primarySourceCode)


        SRCL = New StringReader(primarySourceCode)
        Dim testLine As String = ""
        testLine = SRCL.ReadLine()

        While Not testLine Is Nothing

            ' The segmenter and extractors search for lowercase tag strings only, so text from
            ' here must be lowercased for those searches to match.
            testLine = testLine.ToLower()

            htmlCleaner.removeTabs(testLine)
            htmlCleaner.removeDoubleSpaces(testLine)
            htmlCleaner.removeSpaceInBrackets(testLine)
            htmlCleaner.removeStandaloneTags(testLine)
            htmlCleaner.removeEmptyContainerTags(testLine)
            htmlCleaner.isolateTagsByLines(testLine, editedSourceCode)

            testLine = SRCL.ReadLine()

        End While

    End Sub
    ''' <summary>
    ''' Returns the index of the last block row written, or -1 when no opening tag is found, so the
    ''' number of blocks is the result plus one. segmentArray must already have enough rows and at
    ''' least four columns. Rows are never reset, so column 0 should start empty.
    ''' </summary>
    Function sourceCodeSegmenter(ByRef sourceCode As String, ByRef segmentArray As String(,)) As Integer

        Dim cptDepth, cptSegment, nextMatch As Integer
        nextMatch = -1
        ' cptDepth is the index of the innermost open block, and -1 means no block is open.
        cptDepth = -1
        Dim segmentRowAtDepth(50) As Integer
        Dim expresion As Match
        Dim SRL As StringReader
        SRL = New StringReader(sourceCode)
        Dim testLine As String = ""
        testLine = SRL.ReadLine()

        While (Not testLine Is Nothing)

            ' A line only has to contain one of these substrings to count as an opening line, and
            ' a line opens at most one block even if it holds several tags.
            If testLine.IndexOf("<table") <> -1 Or testLine.IndexOf("<div") <> -1 Or testLine.IndexOf("<ul") <> -1 Or testLine.IndexOf("<ol") <> -1 Then

                ' The array is full when the next depth equals its length. The 51 slots of
                ' segmentRowAtDepth(50) grow to 102, indexes 0 to 101.
                If segmentRowAtDepth.Length = cptDepth + 1 Then

                    ReDim Preserve segmentRowAtDepth(segmentRowAtDepth.Length + 50)

                End If

                cptDepth = cptDepth + 1
                nextMatch = nextMatch + 1
                ' Each open nesting depth maps to the segment row it writes into.
                segmentRowAtDepth(cptDepth) = nextMatch

                ' When a line holds several of these tags, the first test that matches sets the
                ' type, in the order table, div, ul, ol.
                If testLine.IndexOf("<table") <> -1 Then

                    segmentArray(nextMatch, 1) = "table"

                ElseIf testLine.IndexOf("<div") <> -1 Then

                    segmentArray(nextMatch, 1) = "div"

                ElseIf testLine.IndexOf("<ul") <> -1 Then

                    segmentArray(nextMatch, 1) = "ul"

                ElseIf testLine.IndexOf("<ol") <> -1 Then

                    segmentArray(nextMatch, 1) = "ol"

                End If

                ' Only one label is kept per block, checked in the order id, class, title. Group 3
                ' is the value, and the quotes are stripped next, so id = "nav-1" gives nav-1. The
                ' id attribute follows a space, so "id" inside "grid" or "width" is not taken.
                If testLine.IndexOf(" id") <> -1 Then

                    expresion = Regex.Match(testLine, " id(.*?)=(.*?)(""[A-Za-z0-9\-_]+""|[A-Za-z0-9\-_]+)")
                    segmentArray(nextMatch, 2) = "id"
                    segmentArray(nextMatch, 3) = expresion.Groups(3).Value
                    segmentArray(nextMatch, 3) = Regex.Replace(segmentArray(nextMatch, 3), """", "")

                ElseIf testLine.IndexOf("class") <> -1 Then

                    expresion = Regex.Match(testLine, "class(.*?)=(.*?)(""[A-Za-z0-9\-_]+""|[A-Za-z0-9\-_]+)")
                    segmentArray(nextMatch, 2) = "class"
                    segmentArray(nextMatch, 3) = expresion.Groups(3).Value
                    segmentArray(nextMatch, 3) = Regex.Replace(segmentArray(nextMatch, 3), """", "")

                ElseIf testLine.IndexOf("title") <> -1 Then

                    expresion = Regex.Match(testLine, "title(.*?)=(.*?)(""[A-Za-z0-9\-_]+""|[A-Za-z0-9\-_]+)")
                    segmentArray(nextMatch, 2) = "title"
                    segmentArray(nextMatch, 3) = expresion.Groups(3).Value
                    segmentArray(nextMatch, 3) = Regex.Replace(segmentArray(nextMatch, 3), """", "")

                End If


            End If


            If cptDepth > -1 Then

                ' The line is appended to every open block, so an outer block's text includes all
                ' the text of the blocks nested inside it. For example, the lines <div>, <ul>,
                ' </ul>, </div> give row 0 all four lines and row 1 only the middle two.
                For cptSegment = 0 To cptDepth

                    segmentArray(segmentRowAtDepth(cptSegment), 0) = segmentArray(segmentRowAtDepth(cptSegment), 0) & testLine & vbCrLf

                Next

            End If

            ' The closing test runs after the append, so a closing line stays in the block it
            ' closes. The opening test at the top puts the opening line in its block as well. A
            ' closing line with no block open is skipped, so the depth never falls below -1.
            If cptDepth > -1 And (testLine.IndexOf("</table>") <> -1 Or testLine.IndexOf("</div>") <> -1 Or testLine.IndexOf("</ul>") <> -1 Or testLine.IndexOf("</ol>") <> -1) Then

                cptDepth = cptDepth - 1

            End If


            testLine = SRL.ReadLine()

        End While


        Return nextMatch

    End Function
    ''' <summary>
    ''' Copies, from index 0 upward, each of the first numberOfTags blocks whose text matches
    ''' keyword as a regular expression and that has an attribute name. Blocks with no id, class or
    ''' title are skipped, because an unset Nothing cell compares equal to "". Returns how many
    ''' blocks were copied.
    ''' </summary>
    Function segmentsSelector(ByRef segments As String(,), ByRef positiveSegments As String(,), ByVal numberOfTags As Integer, ByVal keyword As String) As Integer

        Dim cptTagsSelected, cptTagsMatched As Integer
        cptTagsSelected = 0

        For cptTagsMatched = 0 To numberOfTags - 1

            If Regex.IsMatch(segments(cptTagsMatched, 0), keyword) And segments(cptTagsMatched, 2) <> "" Then

                positiveSegments(cptTagsSelected, 0) = segments(cptTagsMatched, 0)
                positiveSegments(cptTagsSelected, 1) = segments(cptTagsMatched, 1)
                positiveSegments(cptTagsSelected, 2) = segments(cptTagsMatched, 2)
                positiveSegments(cptTagsSelected, 3) = segments(cptTagsMatched, 3)
                cptTagsSelected = cptTagsSelected + 1

            End If

        Next

        Return cptTagsSelected
    End Function
    ''' <summary>
    ''' Keeps only the lines of each block that contain no "&lt;" and appends each one followed by a
    ''' backslash. For example, the lines &lt;td&gt;, price, &lt;/td&gt;, 12 give price\12\. Columns
    ''' 1 to 3 are copied so that each data row keeps its block's tag and label.
    ''' </summary>
    Sub dataExtractor(ByRef segments As String(,), ByRef dataFromSegments As String(,), ByVal numberOfSegments As Integer)

        Dim dataArea As String
        dataArea = ""
        Dim SRL As StringReader
        Dim cptSegments As Integer

        For cptSegments = 0 To numberOfSegments - 1
            SRL = New StringReader(segments(cptSegments, 0))
            dataArea = SRL.ReadLine()

            While dataArea IsNot Nothing

                If dataArea.IndexOf("<") = -1 Then

                    dataFromSegments(cptSegments, 0) = dataFromSegments(cptSegments, 0) & dataArea & "\"

                End If

                dataArea = SRL.ReadLine()

            End While

            dataFromSegments(cptSegments, 1) = segments(cptSegments, 1)
            dataFromSegments(cptSegments, 2) = segments(cptSegments, 2)
            dataFromSegments(cptSegments, 3) = segments(cptSegments, 3)
        Next


    End Sub
    ''' <summary>
    ''' Keeps only the blocks whose tag, attribute name and attribute value all equal the arguments
    ''' exactly, and stores just their text in finalSegments from index 0. Returns how many matched.
    ''' type must be one of the lowercase names table, div, ul or ol that the segmenter writes.
    ''' </summary>
    Function finalSegmentsSelector(ByRef segments As String(,), ByRef finalSegments As String(), ByVal type As String, ByVal attribute As String, ByVal attributeValue As String, ByVal numberOfSegments As Integer) As Integer

        Dim cptTagsSelected, cptTagsMatched As Integer
        cptTagsSelected = 0

        For cptTagsMatched = 0 To numberOfSegments - 1

            If segments(cptTagsMatched, 1) = type And segments(cptTagsMatched, 2) = attribute And segments(cptTagsMatched, 3) = attributeValue Then

                finalSegments(cptTagsSelected) = segments(cptTagsMatched, 0)
                cptTagsSelected = cptTagsSelected + 1

            End If

        Next

        Return cptTagsSelected
    End Function
    ''' <summary>
    ''' Uses the same text filter as dataExtractor on a one-dimensional array with no label columns.
    ''' Each result is appended to whatever its slot already holds.
    ''' </summary>
    Sub finalDataExtractor(ByRef segments As String(), ByRef dataFromSegments As String(), ByVal numberOfSegments As Integer)


        Dim dataArea As String
        dataArea = ""
        Dim SRL As StringReader
        Dim cptSegments As Integer

        For cptSegments = 0 To numberOfSegments - 1
            SRL = New StringReader(segments(cptSegments))
            dataArea = SRL.ReadLine()

            While dataArea IsNot Nothing

                If dataArea.IndexOf("<") = -1 Then

                    dataFromSegments(cptSegments) = dataFromSegments(cptSegments) & dataArea & "\"

                End If

                dataArea = SRL.ReadLine()

            End While

        Next

    End Sub

    ''' <summary>
    ''' Each data string becomes one sheet row, starting at row 2. Its 1-based number goes in column
    ''' A and its backslash-separated pieces go in column B onward. For example, price\12\ puts
    ''' price in B and 12 in C. A leading empty piece, as in \x\, leaves B blank and puts x in C.
    ''' </summary>
    Sub writeToExcel(ByRef dataFromSegments As String(), ByVal numberOfRows As Integer, ByVal fileName As String)

        Dim app As Application
        Dim book As Workbook
        Dim sheet1 As Worksheet

        app = New Application()

        ' book
        book = app.Workbooks.Add(System.Reflection.Missing.Value)

        ' sheet
        sheet1 = CType(book.Sheets("sheet1"), Worksheet)

        Dim cptColumns As Integer
        Dim cptTags As Integer
        Dim dataArea As String
        dataArea = ""

        cptColumns = 1
        ' cell value
        sheet1.Cells(1, 1) = "#"
        sheet1.Cells(1, 2) = "Headers:"

        For cptTags = 0 To numberOfRows - 1
            dataArea = dataFromSegments(cptTags)
            cptColumns = 2

            sheet1.Cells(cptTags + 2, 1) = cptTags + 1


            ' In VB, comparing with Nothing is false for both Nothing and an empty string, so an
            ' empty row gets only its number.
            If dataArea <> Nothing Then

                While dataArea.IndexOf("\") <> -1

                    If (dataArea.IndexOf("\") > 0) Then

                        sheet1.Cells(cptTags + 2, cptColumns) = dataArea.Substring(0, dataArea.IndexOf("\"))
                        dataArea = dataArea.Remove(0, dataArea.IndexOf("\") + 1)

                    Else

                        sheet1.Cells(cptTags + 2, cptColumns) = ""
                        dataArea = dataArea.Remove(0, 1)

                    End If

                    cptColumns = cptColumns + 1

                End While
            End If

        Next

        sheet1.SaveAs(fileName)

        ' app quit
        book.Close()
        app.Quit()

        ' The COM references are released and a collection is forced so that the Excel process can
        ' exit after Quit. If a release throws, the local references are still cleared.
        Try

            System.Runtime.InteropServices.Marshal.ReleaseComObject(app)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(book)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(sheet1)
            app = Nothing
            book = Nothing
            sheet1 = Nothing


        Catch ex As Exception

            app = Nothing
            book = Nothing
            sheet1 = Nothing

        Finally
            ' GC
            GC.Collect()

        End Try

    End Sub
    ''' <summary>
    ''' Writes one line per data string. The StreamWriter(path) constructor replaces any existing
    ''' contents of the file.
    ''' </summary>
    Sub writeToTextFile(ByRef dataFromSegments As String(), ByVal numberOfRows As Integer, ByVal fileName As String)

        Dim SW As StreamWriter

        Dim dataArea As String
        dataArea = ""
        SW = New StreamWriter(fileName)

        If Not (File.Exists(fileName)) Then

            SW = File.CreateText(fileName)

        End If

        For cptTags = 0 To numberOfRows - 1

            ' This drops the trailing separator. A block without text gives an empty line.
            dataArea = dataFromSegments(cptTags)
            If dataArea <> Nothing Then dataArea = dataArea.Remove(dataArea.Length - 1)
            SW.Write(dataArea & vbCrLf)
        Next

        SW.Close()

    End Sub
End Class
