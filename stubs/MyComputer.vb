' Stand-in for one member of My.Computer.FileSystem: Mono's Microsoft.VisualBasic wires
' DeleteFile(file, UIOption, RecycleOption) to DeleteDirectory, so it throws. Compiled into App.dll.
Namespace My
    Partial Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New MyFileSystem
    End Class

    Friend Class MyFileSystem
        Public Function GetFileInfo(ByVal file As String) As System.IO.FileInfo
            Return Microsoft.VisualBasic.FileIO.FileSystem.GetFileInfo(file)
        End Function

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            System.IO.File.Delete(file)
        End Sub
    End Class
End Namespace
