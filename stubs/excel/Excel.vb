' Stand-in for Microsoft Excel (excel.exe): reports each workbook that it is asked to open in excel.log in the user's home folder.
Module Excel
    Sub Main(args As String())
        For Each workbook In args
            IO.File.AppendAllText(Environment.GetEnvironmentVariable("HOME") & "/excel.log", "opens " & workbook & vbLf)
        Next
    End Sub
End Module
