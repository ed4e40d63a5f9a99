' Stand-in for one member of Mono's System.Windows.Forms that fails here: Clipboard.GetFileDropList
' throws InvalidCastException although the clipboard holds a file-drop list (GetData gives the
' String() itself). Form1's unqualified Clipboard calls reach this class, which reads the list
' through GetData and hands every other call on to System.Windows.Forms.Clipboard.
Friend NotInheritable Class Clipboard

    Public Shared Function GetFileDropList() As System.Collections.Specialized.StringCollection
        Dim list As New System.Collections.Specialized.StringCollection
        Dim files() As String = System.Windows.Forms.Clipboard.GetData(DataFormats.FileDrop)
        If files IsNot Nothing Then list.AddRange(files)
        Return list
    End Function

    Public Shared Function ContainsFileDropList() As Boolean
        Return System.Windows.Forms.Clipboard.ContainsFileDropList()
    End Function

    Public Shared Sub SetDataObject(ByVal data As Object, ByVal copy As Boolean)
        System.Windows.Forms.Clipboard.SetDataObject(data, copy)
    End Sub

    Public Shared Sub Clear()
        System.Windows.Forms.Clipboard.Clear()
    End Sub
End Class
