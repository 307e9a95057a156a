' Stand-in for one member of Visual Basic's run-time library, compiled into the program: under Mono,
' My.Computer.Network.DownloadFile does not create the file's folder, as the .NET Framework's does.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Network As FolderCreatingNetwork
            Get
                Return New FolderCreatingNetwork()
            End Get
        End Property
    End Class

    Friend Class FolderCreatingNetwork
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(address As String, destinationFileName As String)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(destinationFileName))
            MyBase.DownloadFile(address, destinationFileName)
        End Sub
    End Class
End Namespace
