' Stand-in for one member of Mono's Microsoft.VisualBasic that fails here: with a recycle option,
' My.Computer.FileSystem.DeleteFile throws DirectoryNotFoundException for an existing file (Mono
' has no recycle bin). My.Computer.FileSystem is pointed at this class, which deletes the file
' itself and hands every other call the program makes on to Microsoft.VisualBasic's own.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As FileSystemStandIn
            Get
                Return New FileSystemStandIn(MyBase.FileSystem)
            End Get
        End Property
    End Class

    Friend Class FileSystemStandIn
        Private ReadOnly Real As Microsoft.VisualBasic.MyServices.FileSystemProxy

        Public Sub New(ByVal real As Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.Real = real
        End Sub

        Public ReadOnly Property SpecialDirectories As Microsoft.VisualBasic.MyServices.SpecialDirectoriesProxy
            Get
                Return Real.SpecialDirectories
            End Get
        End Property

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            IO.File.Delete(file)
        End Sub

        Public Sub DeleteDirectory(ByVal directory As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption, Optional ByVal onUserCancel As FileIO.UICancelOption = FileIO.UICancelOption.ThrowException)
            Real.DeleteDirectory(directory, showUI, recycle, onUserCancel)
        End Sub

        Public Sub CopyFile(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = False)
            Real.CopyFile(source, destination, overwrite)
        End Sub

        Public Sub MoveFile(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = False)
            Real.MoveFile(source, destination, overwrite)
        End Sub

        Public Sub CopyDirectory(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = False)
            Real.CopyDirectory(source, destination, overwrite)
        End Sub

        Public Sub MoveDirectory(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = False)
            Real.MoveDirectory(source, destination, overwrite)
        End Sub
    End Class

End Namespace
