''' <summary>
''' Holds one button appearance definition and stores it as an XML file named after a definition
''' name under ButtonDefPath(). Saving copies the public fields into a ボタン情報保存 object, turning Font
''' and Color values into strings, and then serializes it. Loading deserializes that object and
''' converts the strings back. The two copy methods must stay in step with each other and with
''' ボタン情報保存, field by field. setComboBox and exist use the same folder and naming scheme as
''' getFilePath.
''' </summary>
Public Class Classボタン情報
    Public font As Font
    Public foreColor1 As Color
    Public foreColor2 As Color
    Public backColor0 As Color
    Public backColor1 As Color
    Public backColor2 As Color
    Public size As Size
    Public FlatStyle As FlatStyle
    Public ImageAlign As ContentAlignment
    Public textAlign As ContentAlignment
    Public TextImageRelation As TextImageRelation
    Public NewLineBySpace As Boolean
    Public 格子幅 As Integer
    Public 格子色 As Color
    Public 枠幅 As Integer
    Public 枠色0 As Color
    Public 枠色1 As Color
    Public 枠色2 As Color

    ''' <summary>
    ''' Set by 読込 from the deserialized file; 保存用dataに記入 writes into this same instance before 書込
    ''' serializes it.
    ''' </summary>
    Private 保存用data As ボタン情報保存

    ''' <summary>
    ''' Font and Color fields go through StringToFont and StringToColor; value-type fields such as
    ''' size and the enums copy across directly.
    ''' </summary>
    Private Sub 保存用dataから読込()
        With 保存用data
            Me.font = StringToFont(.font)
            Me.foreColor1 = StringToColor(.foreColor1)
            Me.foreColor2 = StringToColor(.foreColor2)
            Me.backColor0 = StringToColor(.backColor0)
            Me.backColor1 = StringToColor(.backColor1)
            Me.backColor2 = StringToColor(.backColor2)
            Me.size = .size
            Me.FlatStyle = .FlatStyle
            Me.ImageAlign = .ImageAlign
            Me.textAlign = .textAlign
            Me.TextImageRelation = .TextImageRelation
            Me.NewLineBySpace = .NewLineBySpace
            Me.格子幅 = .格子幅
            Me.格子色 = StringToColor(.格子色)
            Me.枠幅 = .枠幅
            Me.枠色0 = StringToColor(.枠色0)
            Me.枠色1 = StringToColor(.枠色1)
            Me.枠色2 = StringToColor(.枠色2)
        End With
    End Sub

    Private Sub 保存用dataに記入()
        With 保存用data
            .font = FontToString(Me.font)
            .foreColor1 = ColorToString(Me.foreColor1)
            .foreColor2 = ColorToString(Me.foreColor2)
            .backColor0 = ColorToString(Me.backColor0)
            .backColor1 = ColorToString(Me.backColor1)
            .backColor2 = ColorToString(Me.backColor2)
            .size = Me.size
            .FlatStyle = Me.FlatStyle
            .ImageAlign = Me.ImageAlign
            .textAlign = Me.textAlign
            .TextImageRelation = Me.TextImageRelation
            .NewLineBySpace = Me.NewLineBySpace
            .格子幅 = Me.格子幅
            .格子色 = ColorToString(Me.格子色)
            .枠幅 = Me.枠幅
            .枠色0 = ColorToString(Me.枠色0)
            .枠色1 = ColorToString(Me.枠色1)
            .枠色2 = ColorToString(Me.枠色2)
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when opening, deserializing and converting all succeed. Any exception is
    ''' shown through BeepMsg with the definition name, and the call returns False. A failure
    ''' partway through 保存用dataから読込 can leave the earlier fields already overwritten.
    ''' </summary>
    Public Function 読込(ByVal 定義名 As String) As Boolean
        Dim path As String = getFilePath(定義名)
        ' XmlSerializerオブジェクトを作成
        Dim serializer As _
            New System.Xml.Serialization.XmlSerializer(GetType(ボタン情報保存))
        Try
            Using fs As New System.IO.FileStream(path, System.IO.FileMode.Open)
                '読み込んで逆シリアル化する
                Me.保存用data = CType(serializer.Deserialize(fs), ボタン情報保存)
            End Using
            保存用dataから読込()
            Return True
        Catch ex As Exception
            BeepMsg(ex.Message, 定義名)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Has no Try, so I/O or serialization exceptions reach the caller. FileMode.Create replaces an
    ''' existing definition file.
    ''' </summary>
    Public Sub 書込(ByVal 定義名 As String)
        保存用dataに記入()
        Dim path As String = getFilePath(定義名)
        Dim serializer As _
            New System.Xml.Serialization.XmlSerializer(GetType(ボタン情報保存))

        '書き込むファイルが既に存在している場合は、上書きする
        Using fs As New System.IO.FileStream(path, System.IO.FileMode.Create)
            'シリアル化し、XMLファイルに保存する
            serializer.Serialize(fs, 保存用data)
        End Using
    End Sub

    ''' <summary>
    ''' For example, "Blue" becomes ButtonDefPath() combined with "Blue.xml".
    ''' </summary>
    Public Function getFilePath(ByVal 定義名 As String) As String
        Return System.IO.Path.Combine(ButtonDefPath(), 定義名 & ".xml")
    End Function

    Public Sub setComboBox(ByVal cb As ComboBox)
        With cb
            .Items.Clear()
            ' Lists every file in the folder, whatever its extension, by name without extension.
            ' Items are cleared first so that repeated calls do not add duplicates.
            For Each f As String In System.IO.Directory.GetFiles(ButtonDefPath())
                Dim defName As String = System.IO.Path.GetFileNameWithoutExtension(f)
                .Items.Add(defName)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Checks only that the file exists, not that 読込 can parse it.
    ''' </summary>
    Public Function exist(ByVal 定義名) As Boolean
        Return System.IO.File.Exists(getFilePath(定義名))
    End Function

End Class

    ''' <summary>
    ''' The serialized form of Classボタン情報, with Font and Color held as strings so that XmlSerializer
    ''' writes them as text.
    ''' </summary>
    Public Class ボタン情報保存
        Public font As String
        Public foreColor1 As String
        Public foreColor2 As String
        Public backColor0 As String
        Public backColor1 As String
        Public backColor2 As String
        Public size As Size
        Public FlatStyle As FlatStyle
        Public ImageAlign As ContentAlignment
        Public textAlign As ContentAlignment
        Public TextImageRelation As TextImageRelation
        Public NewLineBySpace As Boolean
        Public 格子幅 As Integer
        Public 格子色 As String
        Public 枠幅 As Integer
        Public 枠色0 As String
        Public 枠色1 As String
        Public 枠色2 As String
    End Class
