Public Class PeldeNoTests

    <Fact>
    Sub ProgramStartsWithItsWindow()
        Dim info As New ProcessStartInfo("mono", "PeldeNo.exe") With {.UseShellExecute = False, .RedirectStandardError = True}
        Dim program = Process.Start(info)
        If program.WaitForExit(5000) Then Assert.Fail(program.StandardError.ReadToEnd())
        program.Kill()
    End Sub
End Class
