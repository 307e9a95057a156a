' The tests share the Documents folder and the server stand-in: they stay in this one class, which xunit runs one test at a time.
Public Class PeldeNoTests
    Private ReadOnly Documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    ' Each test starts on a new home folder of its own (tests/bin/home, set in the project file), with no PeldeNos folder.
    Sub New()
        If IO.Directory.Exists(Documents) Then IO.Directory.Delete(Documents, True)
        IO.Directory.CreateDirectory(Documents)
    End Sub

    Private Sub Click(button As String)
        Dim form As New Form1()
        form.Show()
        CType(form.Controls(button), Button).PerformClick()
        form.Close()
    End Sub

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
        Assert.Equal(served, IO.File.ReadAllText(Documents & "/PeldeNos/Grass/data.csv"))
    End Sub
End Class
