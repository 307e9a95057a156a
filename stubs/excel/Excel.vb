' Stand-in for Microsoft Excel (excel.exe): reports the workbook that it was asked to open.
Module Excel
    Sub Main(args As String())
        Console.WriteLine("excel.exe opens " & String.Join(" ", args))
    End Sub
End Module
