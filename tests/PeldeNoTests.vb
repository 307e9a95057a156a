' The tests share the Documents folder and the server stand-in: they stay in this one class, which xunit runs one test at a time.
Public Class PeldeNoTests
    Private ReadOnly Documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Private ReadOnly SavedFile As String = Documents & "/PeldeNos/Grass/data.csv"

    ' Each test starts in the tests' own home folder (tests/bin/user home, set in the project file), with no PeldeNos
    ' folder and no excel.log. The rest stays: the Excel stand-in of a test before may still be writing there.
    Sub New()
        Assert.EndsWith("/tests/bin/user home", Documents)
        IO.Directory.CreateDirectory(Documents & "/PeldeNos")
        IO.Directory.Delete(Documents & "/PeldeNos", True)
        IO.File.Delete(Documents & "/excel.log")
    End Sub

    ' Shows Form1 and clicks a button; a timer closes the message box that the click shows. Returns its caption and text.
    Private Function Click(button As String) As String
        Dim form As New Form1(), message As String = Nothing
        Dim timer As New Timer() With {.Interval = 500}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().ToArray()
                    If box IsNot form Then
                        message = box.Text & ": " & box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                        box.Close()
                    End If
                Next
            End Sub
        form.Show()
        timer.Start()
        CType(form.Controls(button), Button).PerformClick()
        timer.Dispose()
        form.Close()
        Return message
    End Function

    <Fact>
    Sub ProgramStartsWithItsWindow()
        Dim info As New ProcessStartInfo("mono", "PeldeNo.exe") With {.UseShellExecute = False, .RedirectStandardError = True}
        Dim program = Process.Start(info)
        If program.WaitForExit(5000) Then Assert.Fail(program.StandardError.ReadToEnd())
        program.Kill()
    End Sub

    <Fact>
    Sub OpenLatestFileSavesTheServedData()
        Dim served = New Net.WebClient().DownloadString("http://grass-data.example/static/data.csv")
        Click("Button1")
        Assert.Equal(served, IO.File.ReadAllText(SavedFile))
        Dim excelLog = Documents & "/excel.log"
        For wait = 1 To 50
            If IO.File.Exists(excelLog) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(Documents & "\PeldeNos\Grass\data.csv" & vbLf, IO.File.ReadAllText(excelLog))
    End Sub

    <Fact>
    Sub UploadSavedFileSendsItBackForOpenLatestFile()
        IO.Directory.CreateDirectory(Documents & "/PeldeNos/Grass")
        IO.File.WriteAllText(SavedFile, "Date,Field #,Height (mm)" & vbLf & "15/06/2026,North?,48" & vbLf & "15/06/2026,South,44" & vbLf)
        Assert.Equal("Upload: Uploading was successful!", Click("Button2"))
        Click("Button1")
        Assert.Equal("Date,Field #,Height (mm)" & vbLf & "15-06-2026,North?,48" & vbLf & "15-06-2026,South,44" & vbLf, IO.File.ReadAllText(SavedFile))
    End Sub

    <Fact>
    Sub UploadAndOpenTellWhenTheServerCannotBeReached()
        IO.Directory.CreateDirectory(Documents & "/PeldeNos/Grass")
        IO.File.WriteAllText(SavedFile, "Date,Field,Height (mm)" & vbLf)
        Dim proxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
        Try
            Assert.StartsWith("Upload: Uploading failed", Click("Button2"))
            Assert.StartsWith("Download: Downloading failed", Click("Button1"))
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    <Fact>
    Sub UploadSavedFileWithoutSavedFileAsksToCloseIt()
        Assert.Equal(": Please close all open versions of the file before trying to upload to the main server.", Click("Button2"))
    End Sub
End Class
