Imports System.Text.RegularExpressions

''' <summary>
''' Each method rewrites the string passed ByRef; all matching is case-sensitive, so "&lt;B&gt;"
''' stays as it is.
''' </summary>
Public Class htmlCleaners

    Public Sub removeTabs(ByRef line As String)

        'When the string contains a tab
        'In HTML a tab is read as a space, so tabs are replaced with a space
        While Regex.IsMatch(line, vbTab)

            ' Regex.Replace changes every tab in one pass, so the loop body runs once.
            line = Regex.Replace(line, vbTab, " ")

        End While

    End Sub

    Public Sub removeDoubleSpaces(ByRef line As String)

        'When the string contains two continuous spaces
        'In HTML two spaces are read as a single space, so spaces are replaced with just one
        While Regex.IsMatch(line, "  ")

            ' One pass replaces only non-overlapping pairs, hence the loop: five spaces become
            ' three, then two, then one.
            line = Regex.Replace(line, "  ", " ")

        End While

    End Sub

    Public Sub removeSpaceInBrackets(ByRef line As String)

        'Removes spaces in brackets
        line = line.Replace("< ", "<")
        ' Each replacement strips one space per spot, and text touching a tag loses its space: "a
        ' <b> c" becomes "a<b>c".
        line = line.Replace(" >", ">")
        line = line.Replace(" <", "<")
        line = line.Replace("> ", ">")

    End Sub

    ''' <summary>
    ''' Only the tag markers go; text between them stays. A pattern with [^&gt;]* takes any
    ''' attributes up to the first "&gt;", across CRLF breaks that "." alone would not match.
    ''' </summary>
    Public Sub removeStandaloneTags(ByRef line As String)

        'Tags without pair are associated to strings in a generic array
        Dim standaloneTags() As String = New String() {"<b>", "</b>", _
                                                       "<big>", "</big>", _
                                                       "<center>", "</center>", _
                                                       "<em>", "</em>", _
                                                       "<html[^>]*>", "</html>", _
                                                       "<font[^>]*>", "</font>", _
                                                       "<body[^>]*>", "</body>", _
                                                       "<i>", "</i>", _
                                                       "<img[^>]*>", _
                                                       "<input[^>]*>", _
                                                       "<link[^>]*>", _
                                                       "<meta[^>]*>", _
                                                       "<small>", "</small>", _
                                                       "<strike>", "</strike>", _
                                                       "<strong>", "</strong>", _
                                                       "<u>", "</u>", _
                                                       "<area[^>]*>", _
                                                       "<big>", "</big>", _
                                                       "<sub>", "</sub>", _
                                                       "<sup>", "</sup>", _
                                                       "<!doctype[^>]*>"}

        'For each tag of the array: if the standalone tag is found, it is removed
        For Each tag As String In standaloneTags

            line = Regex.Replace(line, tag, "")

        Next

    End Sub

    Public Sub removeUselessContainerTags(ByRef line As String)

        'Tags with pair are associated to strings in a generic array
        Dim uselessContainerTags() As String = New String() {"<head[^>]*>(.|\r\n)*?</head>", _
                                                             "<embed[^>]*>(.|\r\n)*?</embed>", _
                                                             "<noembed[^>]*>(.|\r\n)*?</noembed>", _
                                                             "<menu[^>]*>(.|\r\n)*?</menu>", _
                                                             "<option[^>]*>(.|\r\n)*?</option>", _
                                                             "<title[^>]*>(.|\r\n)*?</title>", _
                                                             "<map[^>]*>(.|\r\n)*?</map>", _
                                                             "<object[^>]*>(.|\r\n)*?</object>", _
                                                             "<script[^>]*>(.|\r\n)*?</script>", _
                                                             "<noscript[^>]*>(.|\r\n)*?</noscript>", _
                                                             "<select[^>]*>(.|\r\n)*?</select>", _
                                                             "<style[^>]*>(.|\r\n)*?</style>", _
                                                             "<!--(.|\r\n)*?-->"}

        'For each tag of the array: if the container tag is found (with pair), it is removed with everything inside
        For Each tag As String In uselessContainerTags

            ' Each match runs to the nearest closing tag of that name, so everything between, line
            ' breaks included, is removed.
            line = Regex.Replace(line, tag, "")

        Next

    End Sub

    ''' <summary>
    ''' Exact text only, with no attributes or whitespace inside. Array order lets a row emptied of
    ''' cells go later: "&lt;tr&gt;&lt;td&gt;&lt;/td&gt;&lt;/tr&gt;" ends empty.
    ''' </summary>
    Public Sub removeEmptyContainerTags(ByRef line As String)

        'Tags with pair, which contain nothing
        Dim emptyContainerTags() As String = New String() {"<td></td>", _
                                                           "<th></th>", _
                                                           "<tr></tr>", _
                                                           "<tbody></tbody>", _
                                                           "<table></table>", _
                                                           "<div></div>"}

        'For each tag of the array
        For Each tag As String In emptyContainerTags

            'While the string still contains container tags with pair, even once removed, those which contain other tags with pair (when removed give a hidden empty tag) would persist and need to be removed
            While line.IndexOf(tag) <> -1

                ' Removal can leave a new empty pair, hence the loop: "<div><div></div></div>"
                ' loses the inner pair first, then the outer one.
                line = Regex.Replace(line, tag, "")

            End While

        Next

    End Sub

    ''' <summary>
    ''' Consumes line and appends each tag and each text run between tags to editedSource as its own
    ''' CRLF-ended line: "ab&lt;p&gt;cd" adds "ab", "&lt;p&gt;" and "cd".
    ''' </summary>
    Public Sub isolateTagsByLines(ByRef line As String, ByRef editedSource As String)

        'While a tag is isolated (there is '<' and '>') the line is edited appending the tag and a newline character, until they are all isolated
        While line.IndexOf("<") <> -1

            'Sets the position of '<' and '>'
            Dim tagStart As Integer = line.IndexOf("<")
            ' First ">" anywhere; it is used only when "<" is at 0, where it must come after. A
            ' ">" before "<" stays in the text run.
            Dim tagEnd As Integer = line.IndexOf(">")

            'if there are both characters
            If tagEnd <> -1 And tagStart <> -1 Then

                'If '<' is at position 0
                If tagStart = 0 Then

                    'then the first tag is what requires to be isolated
                    editedSource += line.Substring(0, tagEnd - tagStart + 1) + vbNewLine

                    'The tag previously isolated is removed from the string so that it isn't read more then just once
                    line = line.Remove(0, tagEnd - tagStart + 1)

                Else

                    'else, what requires to be isolated isn't a tag but a text line (e.g. from position 0 to the position of '<')
                    editedSource += line.Substring(0, tagStart) + vbNewLine

                    'The text line previously isolated is removed from the string so that it isn't read more then just once
                    line = line.Remove(0, tagStart)

                End If

                'Else if one of the 2 characters is missing, the cycle exits
            Else

                ' An unclosed "<" stops splitting; the rest is left for the check below.
                Exit While

            End If

        End While

        'If the remaining string isn't empty, isn't just an unwanted character and doesn't start with a space, it is appended as a line
        If line <> vbTab And line <> vbNewLine And line <> vbCr And line <> vbLf And line <> Nothing And line.IndexOf(" ") <> 0 Then

            ' Only this last piece is filtered; text runs split off inside the loop are appended
            ' even when blank.
            editedSource += line + vbNewLine

        End If

    End Sub

End Class
