' Declares the Win32 flags, structures and API entry points Form1 uses for global hotkeys, shell
' file icons, logoff or shutdown, and process token privileges, plus a wrapper that registers a
' hotkey from one packed value. The nested 内部リンク管理 keeps, in Ht, link-file paths as keys and
' target folder paths as values. It saves them as tab-separated lines in @FolderLinks.txt, and
' writes each target path into the link file itself. When a folder is renamed, フォルダ変更時 rewrites
' every stored key and value under it and recreates the affected link files. フォルダ履歴 is a
' cursor-based stack of visited folders.
Imports System.Runtime.InteropServices
Imports IWshRuntimeLibrary
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values for ExitWindowsEx; the action values combine by Or with EWX_FORCE or EWX_FORCEIFHUNG
    ''' to control how applications that don't close are handled.
    ''' </summary>
    Public Enum ExitWindows
        EWX_LOGOFF = 0
        EWX_SHUTDOWN = &H1
        EWX_REBOOT = &H2
        EWX_POWEROFF = &H8
        EWX_RESTARTAPPS = &H40
        EWX_FORCE = &H4
        EWX_FORCEIFHUNG = &H10
    End Enum

    ''' <summary>
    ''' Bit values follow RegisterHotKey's fsModifiers (MOD_ALT 1, MOD_CONTROL 2, MOD_SHIFT 4), so
    ''' Control+Shift is 6.
    ''' </summary>
    <Flags()> _
    Private Enum KeyModifiers
        None = 0
        Alt = 1
        Control = 2
        Shift = 4
    End Enum


    ' Got this from the http://www.pinvoke.net.
    Private Structure SHFILEINFO
        Public hIcon As IntPtr
        ' : icon
        Public iIcon As IntPtr
        ' : icoIndex
        Public dwAttributes As Integer
        ' : SFGAO_ flags
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
        ''' <summary>
        ''' SizeConst 260 matches MAX_PATH for the display name and 80 matches the fixed type-name
        ''' buffer, so the marshaller lays out inline character arrays of exactly those lengths.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Holds exactly one privilege, with LUID_AND_ATTRIBUTES flattened into Luid and Attributes;
    ''' Pack:=1 keeps the 64-bit Luid at offset 4, right after the count, as in the native layout.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

    ''' <summary>
    ''' Returns nonzero on success; the overload below splits a packed value, e.g. &amp;H700002
    ''' gives fsModifiers 2 (Control) and vk &amp;H70.
    ''' </summary>
    Private Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Integer
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    ''' <summary>
    ''' Shutdown, reboot and poweroff need the shutdown privilege enabled on the process token,
    ''' which the advapi32 declarations below can do.
    ''' </summary>
    Private Declare Function ExitWindowsEx Lib "user32" (ByVal uFlags As ExitWindows, ByVal dwReason As Integer) As Integer
    Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Integer
    Private Declare Auto Function SHGetFileInfo Lib "shell32" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    Private Declare Function GetCurrentProcess Lib "kernel32" () As IntPtr
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Integer
    Private Declare Function OpenProcessToken Lib "advapi32" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Integer
    Private Declare Auto Function LookupPrivilegeValue Lib "advapi32" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As Long) As Integer
    Private Declare Function AdjustTokenPrivileges Lib "advapi32" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Boolean, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByVal PreviousState As IntPtr, ByVal ReturnLength As IntPtr) As Integer

    ''' <summary>
    ''' Takes the hotkey as WM_HOTKEY's LParam carries it (modifiers in the low word, key code in
    ''' the high word) and records whether the registration succeeded.
    ''' </summary>
    Private Function RegisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer, ByVal 識別 As IntPtr) As Boolean
        ホットキー有り = RegisterHotKey(hWnd, id, 識別.ToInt32 And &HFFFF, 識別.ToInt32 >> 16) <> 0
        Return ホットキー有り
    End Function

    Partial Public Class 内部リンク管理

        ''' <summary>
        ''' フォルダーの name が変更された
        ''' </summary>
        Public Sub フォルダ変更時(ByVal oldFolderPath As String, ByVal newFolderPath As String)
            ' Both paths are shortened with path短縮化 so they compare and splice in the same form as
            ' the stored keys and values.
            Dim oldPath短縮化 As String = path短縮化(oldFolderPath)
            Dim newPath短縮化 As String = path短縮化(newFolderPath)
            Dim is変更 As Boolean = False

            'oldPathに対応するキーを検査 newPathに対応するキーに変換 2つを１つに上書き保存
            Dim Ht_Replace As New Hashtable
            ' First pass finds entries whose target lies under the old folder and swaps the
            ' prefix, e.g. old "A\B", value "A\B\C" gives bottom "\C" and new value "A\New\C".
            For Each de As DictionaryEntry In Ht
                Dim value As String = CStr(de.Value)
                If is配下(oldPath短縮化, value) Then
                    Dim value_bottom As String = Mid(value, Len(oldPath短縮化) + 1)
                    Ht_Replace.Add(de.Key, newPath短縮化 & value_bottom)
                End If
            Next
            ' Replacements were gathered first so nothing is added or removed from Ht while it is
            ' being enumerated.
            For Each de As DictionaryEntry In Ht_Replace
                Dim newKey As String = CStr(de.Key)
                Dim value As String = IO.Path.GetFileNameWithoutExtension(CStr(de.Value))
                Dim oldKey As String = newKey
                ' When both the target's base name and the key's file name have a space as second
                ' character, the key keeps its first two characters and takes the rest of the new
                ' target name, e.g. target "1 NewName" turns key "2 OldName.url" into "2
                ' NewName.url".
                If Mid(value, 2, 1) = " " Then
                    Dim keyFilename As String = IO.Path.GetFileName(newKey)
                    If Mid(keyFilename, 2, 1) = " " Then
                        keyFilename = Mid(keyFilename, 1, 2) & Mid(value, 3) & IO.Path.GetExtension(newKey)
                        newKey = IO.Path.Combine(IO.Path.GetDirectoryName(newKey), keyFilename)
                    End If
                End If
                'oldKeyのランチリンクファイルを再作成
                ランチリンクファイル再作成(oldKey, newKey, CStr(de.Value))

                Ht.Remove(oldKey)
                Ht.Add(newKey, de.Value)
                is変更 = True
            Next


            ' Third pass moves link files that themselves live under the renamed folder; it runs
            ' after the rename above, so keys renamed there are checked too. Only the stored key
            ' changes here.
            Ht_Replace.Clear()
            For Each de As DictionaryEntry In Ht
                'oldPathの配下にある物をリストアップ
                If is配下(oldPath短縮化, CStr(de.Key)) Then Ht_Replace.Add(de.Key, de.Value)
            Next
            For Each de As DictionaryEntry In Ht_Replace
                'リストアップしたもの。keyをoldPathからnewPathへ変換して、古い方を削除
                Dim oldKey As String = CStr(de.Key)
                Dim key_bottom As String = Mid(oldKey, Len(oldPath短縮化) + 1)
                Dim newKey As String = newPath短縮化 & key_bottom
                Ht.Remove(de.Key)
                Ht.Add(newKey, de.Value)
                is変更 = True
            Next

            ' Writes @FolderLinks.txt only when at least one entry changed.
            If is変更 Then Save()
        End Sub


        ''' <summary>
        ''' Does nothing when the source is not registered; otherwise the destination gets the same
        ''' target as the source.
        ''' </summary>
        Public Sub 複写(ByVal fromFilePath As String, ByVal toFilePath As String)
            Dim from短縮化PATH As String = path短縮化(fromFilePath)
            If Ht.ContainsKey(from短縮化PATH) Then
                Dim toPath正規化 As String = path正規化(CStr(Ht(from短縮化PATH)))
                登録(toFilePath, toPath正規化)
            End If
        End Sub

        ''' <param name="oldKey">正規化PATH 既存スプショを削除するため</param>
        ''' <param name="newKey">正規化PATH</param>
        ''' <param name="value">正規化PATH</param>
        Private Sub ランチリンクファイル再作成(ByVal oldKey As String, ByVal newKey As String, ByVal value As String)
            Dim oldPath正規化 As String = path正規化(oldKey)
            Dim newPath正規化 As String = path正規化(newKey)
            ' Removing the old file first means a renamed key leaves no stale link file behind.
            If IO.File.Exists(oldPath正規化) Then IO.File.Delete(oldPath正規化)
            ランチリンクファイルの作成(newPath正規化, value)
        End Sub

        ''' <param name="ランチリンクファイルpath">正規化PATH</param>
        Private Sub ランチリンクファイルの作成(ByVal ランチリンクファイルpath, ByVal 対象フォルダ相対path)
            ' The link file's whole content is the target path text, which getリンク先 reads back.
            TextWrite(ランチリンクファイルpath, 対象フォルダ相対path)
        End Sub

        ''' <param name="リンクファイルpath">正規化PATH</param>
        Public Function 登録検査(ByVal リンクファイルpath As Object) As Boolean
            Dim URLfile_短縮化PATH As String = path短縮化(CStr(リンクファイルpath))
            Return Ht.ContainsKey(URLfile_短縮化PATH)
        End Function
        ''' <param name="リンクファイルpath">正規化PATH</param>
        Public Function getリンク先s(ByVal リンクファイルpath As Object) As String
            Dim URLfile_短縮化PATH As String = path短縮化(CStr(リンクファイルpath))
            ' Answers from the in-memory entries, whereas getリンク先 reads the link file on disk.
            Dim 内部リンクの値 As String = CStr(Ht.Item(URLfile_短縮化PATH))
            Return path正規化(内部リンクの値)
        End Function

        ''' <param name="リンクファイルpath">正規化PATH</param>
        Public Function getリンク先(ByVal リンクファイルpath As Object) As String
            Dim 内部リンクの値 As String = TextRead(CStr(リンクファイルpath))
            Return path正規化(内部リンクの値)
        End Function


        ''' <summary>
        ''' Each entry becomes one "key TAB value" line, the format Load parses.
        ''' </summary>
        Public Sub Save()
            Dim Sb As New Text.StringBuilder
            Dim de As DictionaryEntry
            For Each de In Ht
                Sb.Append(de.Key & vbTab & de.Value & vbNewLine)
            Next
            TextWrite(textFilePath, Sb.ToString())
        End Sub
        Public Sub Load()
            ' Clearing first makes Load replace, not merge, the current entries; an empty file
            ' leaves none.
            Ht.Clear()
            Dim fileText As String = TextRead(textFilePath)
            If fileText = "" Then Return
            Dim lines As String() = Split(fileText, vbNewLine)
            For i As Integer = 0 To lines.Length - 1
                If lines(i) <> "" Then
                    Dim values As String() = Split(lines(i), vbTab)
                    ' A line with no tab or with more than one is skipped.
                    If values.Length = 2 Then
                        Ht.Add(values(0), values(1))
                    End If
                End If
            Next
            整理()
        End Sub
        Private Function textFilePath() As String
            Return IO.Path.Combine(基本フォルダ, "@FolderLinks.txt")
        End Function


        ''' <summary>
        ''' Drops entries whose link file no longer exists; keys are collected first and removed
        ''' after the loop, and the file is saved only if something was dropped.
        ''' </summary>
        Public Sub 整理()
            Dim delList As New ArrayList
            For Each de As DictionaryEntry In Ht
                Dim absolutePath As String = path正規化(CStr(de.Key))
                If Not IO.File.Exists(absolutePath) Then delList.Add(de.Key)
            Next
            If delList.Count > 0 Then
                For Each key As String In delList
                    Ht.Remove(key)
                Next
                Save()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Ar holds shortened paths and P is the next write slot, e.g. push A, B, C (P=3), pop gives C,
    ''' pop gives B, push D gives Ar = A, D, C with P=2.
    ''' </summary>
    Class フォルダ履歴
        Private Ar As New ArrayList
        Private P As Integer

        Public Sub clear()
            Ar.Clear()
            P = 0
        End Sub
        Public Sub push(ByVal path As String)
            Dim path短縮化 As String = Module1.path短縮化(path)
            ' P equals Ar.Count here, so the list grows; otherwise an older slot left by pop is
            ' overwritten.
            If P > Ar.Count - 1 Then
                Ar.Add(path短縮化)
            Else
                Ar(P) = path短縮化
            End If
            P += 1
        End Sub
        Public Function pop() As String
            Dim path短縮化 As String
            ' With nothing pushed, pop passes an empty string to path正規化.
            If P = 0 Then
                path短縮化 = ""
            Else
                P -= 1
                path短縮化 = CStr(Ar(P))
            End If
            Return Module1.path正規化(path短縮化)
        End Function
    End Class
End Class
