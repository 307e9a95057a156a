' Stand-in for Microsoft Excel (excel.exe): writes the workbooks that it is asked to open, a line each, to excel.log in the user's home folder.
Module Excel
    Sub Main(args As String())
        IO.File.WriteAllLines(Environment.GetEnvironmentVariable("HOME") & "/excel.log", args)
    End Sub
End Module
