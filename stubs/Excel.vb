' Stand-in for Excel's interop library (Excel is a host program that can't be had here): only the
' members the program calls. SaveAs writes the sheet's cells to the named file as tab-separated text.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add(Optional ByVal template As Object = Nothing) As Workbook
            Return New Workbook()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheet As New Worksheet()

        ''' <summary>
        ''' Any name or index gives the same single sheet here, unlike Excel, where the argument
        ''' picks a sheet or fails when none matches.
        ''' </summary>
        Public ReadOnly Property Sheets(ByVal name As Object) As Worksheet
            Get
                Return sheet
            End Get
        End Property

        Public Sub Close(Optional ByVal saveChanges As Object = Nothing, Optional ByVal fileName As Object = Nothing, Optional ByVal routeWorkbook As Object = Nothing)
        End Sub
    End Class

    Public Class Cell
        Public Property Value As Object
        Public Property NumberFormat As Object
    End Class

    Public Class Range
        Friend ReadOnly cellsByPlace As New SortedDictionary(Of Tuple(Of Integer, Integer), Cell)

        ''' <summary>
        ''' Reading a place here adds an empty cell, which widens the block that SaveAs writes; in
        ''' Excel, reading a cell changes nothing.
        ''' </summary>
        Default Public Property Item(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim key = Tuple.Create(row, column)
                If Not cellsByPlace.ContainsKey(key) Then cellsByPlace(key) = New Cell()
                Return cellsByPlace(key)
            End Get
            Set(ByVal value As Object)
                CType(Item(row, column), Cell).Value = value
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Cells As New Range()

        Public Sub SaveAs(ByVal fileName As String, ParamArray ByVal options() As Object)
            Dim lastRow = 0, lastColumn = 0
            For Each key In Cells.cellsByPlace.Keys
                lastRow = Math.Max(lastRow, key.Item1)
                lastColumn = Math.Max(lastColumn, key.Item2)
            Next
            Using writer As New StreamWriter(fileName)
                For row = 1 To lastRow
                    Dim values(lastColumn - 1) As String
                    For column = 1 To lastColumn
                        Dim cell As Cell = Nothing
                        If Cells.cellsByPlace.TryGetValue(Tuple.Create(row, column), cell) Then values(column - 1) = Convert.ToString(cell.Value)
                    Next
                    writer.WriteLine(String.Join(vbTab, values))
                Next
            End Using
        End Sub
    End Class

End Namespace
