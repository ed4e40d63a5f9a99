' Stand-in for Windows Script Host's COM library IWshRuntimeLibrary, which no registry serves and
' which needs COM. It keeps only what Module1 calls: CreateShortcut, TargetPath, Description and
' Save. A shortcut is written as a small text file of its own ("TargetPath=" and "Description="
' lines), not in the Windows shell-link format.
Namespace Global.IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Description As String
        Sub Save()
    End Interface

    Public Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly FullName As String

        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Description As String = "" Implements IWshShortcut.Description

        ''' <summary>
        ''' An existing shortcut file is loaded, so its target can be read without Save.
        ''' </summary>
        Public Sub New(ByVal path As String)
            FullName = path
            If Not IO.File.Exists(path) Then Return
            For Each line As String In IO.File.ReadAllLines(path)
                If line.StartsWith("TargetPath=") Then TargetPath = line.Substring(11)
                If line.StartsWith("Description=") Then Description = line.Substring(12)
            Next
        End Sub

        Public Sub Save() Implements IWshShortcut.Save
            IO.File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Description=" & Description})
        End Sub
    End Class

    Public Class WshShellClass
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function
    End Class

End Namespace
