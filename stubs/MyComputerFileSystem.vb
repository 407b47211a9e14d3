' Member stand-in for My.Computer.FileSystem, compiled into the program: Mono's Visual Basic
' runtime fails in FileSystem.DeleteFile(file, showUI, recycle) (it deletes a directory of that
' name and throws). My.Computer.FileSystem here gives the members the program calls, each handed
' on to Microsoft.VisualBasic.FileIO.FileSystem, which works under Mono.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly fileSystemStandIn As New FileSystemStandIn

        Public Shadows ReadOnly Property FileSystem() As FileSystemStandIn
            Get
                Return fileSystemStandIn
            End Get
        End Property
    End Class

    Friend Class FileSystemStandIn
        Public Function FileExists(ByVal file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName)
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub
    End Class
End Namespace
