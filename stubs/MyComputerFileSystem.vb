' Stand-in for one member of Mono's Visual Basic runtime: there, the four-argument
' My.Computer.FileSystem.CopyFile runs CopyDirectory and throws on a file. Its CopyFile hands on
' to FileIO.FileSystem.CopyFile with the same arguments; the other members the program calls
' hand on to the runtime's own FileSystemProxy.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem(MyBase.FileSystem)
            End Get
        End Property

    End Class

    Friend Class MyFileSystem

        Private ReadOnly runtime As Global.Microsoft.VisualBasic.MyServices.FileSystemProxy

        Public Sub New(runtime As Global.Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.runtime = runtime
        End Sub

        Public Function FileExists(file As String) As Boolean
            Return runtime.FileExists(file)
        End Function

        Public Function DirectoryExists(directory As String) As Boolean
            Return runtime.DirectoryExists(directory)
        End Function

        Public Sub DeleteFile(file As String)
            runtime.DeleteFile(file)
        End Sub

        Public Sub CopyFile(sourceFileName As String, destinationFileName As String)
            runtime.CopyFile(sourceFileName, destinationFileName)
        End Sub

        Public Sub CopyFile(sourceFileName As String, destinationFileName As String, showUI As Global.Microsoft.VisualBasic.FileIO.UIOption, onUserCancel As Global.Microsoft.VisualBasic.FileIO.UICancelOption)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, showUI, onUserCancel)
        End Sub

    End Class

End Namespace
