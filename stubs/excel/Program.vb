' Stand-in for the Excel program: the program starts "excel.Exe report.xls" after an export.
' It opens nothing and ends.
Module Program
    Sub Main(ByVal args As String())
    End Sub
End Module
