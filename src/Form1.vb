Imports System.Net


Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Deleting a missing or locked file throws; the catch below tells these apart by
            ' checking whether the file still exists afterwards.
            My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PeldeNos\Grass\data.csv")
        Catch ex As Exception
            ' The file is still there, so it is treated as held open elsewhere, and the refresh
            ' stops before any download.
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PeldeNos\Grass\data.csv") Then
                MessageBox.Show("Please close all open versions of the file before opening the latest file.")
                Return
            End If
        End Try

        Try
            My.Computer.Network.DownloadFile("http://grass-data.example/static/data.csv", My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PeldeNos\Grass\data.csv")
        Catch ex As Exception
            MessageBox.Show("Downloading failed: " & ex.Message, "Download")
            Return
        End Try
        ' The path is wrapped in quotes so spaces in the Documents path reach Excel as one
        ' argument.
        Process.Start("excel.exe", """" & My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PeldeNos\Grass\data.csv""")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim filterpath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PeldeNos\Grass\data.csv"
            Dim sr As New System.IO.StreamReader(filterpath)
            Dim contents As String = ""
            ' Peek returns -1 at end of stream; each line gets the literal marker "NEWLINE", so
            ' "a,b" and "c" become "a,bNEWLINEcNEWLINE".
            While sr.Peek() <> -1

                contents += sr.ReadLine() & "NEWLINE"

            End While
            sr.Close()
            ' Slashes become hyphens before escaping, so "1/2" becomes "1-2" and the whole file
            ' travels as one path segment.
            Dim URL As New Uri("http://grass-data.example/uploads/grass/" & Uri.EscapeDataString(contents.Replace("/", "-")))
            Dim Request As HttpWebRequest = WebRequest.Create(URL)
            Request.Method = "GET"
            Try
                ' GetResponse raises a WebException on an error status, which the inner catch
                ' reports as an upload failure.
                Dim WebResponse As HttpWebResponse = Request.GetResponse()
                Dim Sr1 As IO.StreamReader = New IO.StreamReader(WebResponse.GetResponseStream())
                Dim ResponsString As String = Sr1.ReadToEnd()
                WebResponse.Close()
            Catch ex As Exception
                MessageBox.Show("Uploading failed: " & ex.Message, "Upload")
                Return
            End Try
        Catch ex As Exception
            ' Errors outside the request, such as reading the file, land here.
            MessageBox.Show("Please close all open versions of the file before trying to upload to the main server.")
            Return
        End Try
        ' Reached only when both the read and the request completed without an exception.
        MessageBox.Show("Uploading was successful!", "Upload")
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
