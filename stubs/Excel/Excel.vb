' Stand-in for Microsoft Excel's interop library: Excel itself, a host program, is not on these
' machines. It holds only the members that BotOperations.writeToExcel calls, keeps the cells that
' are set and writes them as an .xlsx workbook through MiniExcel.
Imports System.Collections.Generic
Imports MiniExcelLibs

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add(ByVal template As Object) As Workbook
            Return New Workbook()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheet As New Worksheet()

        ' One sheet per workbook, whatever name is asked for.
        Public ReadOnly Property Sheets(ByVal name As Object) As Object
            Get
                Return sheet
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly values As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

        Public Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim rowValues As Dictionary(Of Integer, Object) = Nothing
                Dim value As Object = Nothing
                If values.TryGetValue(row, rowValues) Then rowValues.TryGetValue(column, value)
                Return value
            End Get
            Set(ByVal value As Object)
                If Not values.ContainsKey(row) Then values(row) = New Dictionary(Of Integer, Object)
                values(row)(column) = value
            End Set
        End Property

        ' Every row gets every column up to the widest row, so the columns line up.
        Public Sub SaveAs(ByVal fileName As String)
            Dim lastRow As Integer = 0
            Dim lastColumn As Integer = 0
            For Each row As KeyValuePair(Of Integer, Dictionary(Of Integer, Object)) In values
                lastRow = Math.Max(lastRow, row.Key)
                For Each column As Integer In row.Value.Keys
                    lastColumn = Math.Max(lastColumn, column)
                Next
            Next
            Dim rows As New List(Of Dictionary(Of String, Object))
            For row As Integer = 1 To lastRow
                Dim rowValues As New Dictionary(Of String, Object)
                For column As Integer = 1 To lastColumn
                    rowValues("C" & column) = Cells(row, column)
                Next
                rows.Add(rowValues)
            Next
            MiniExcel.SaveAs(fileName, rows, printHeader:=False, excelType:=ExcelType.XLSX, overwriteFile:=True)
        End Sub
    End Class

End Namespace
