Imports System.Reflection

''' <summary>
''' Each test gets a launch folder of its own and the launcher that the program creates: the
''' default instance of Form1, shown, so that its Load runs as at start. Closing it at the end lets
''' the next test get a new one.
''' </summary>
Public MustInherit Class Launcher
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance builds its own box name, so every test starts from an empty folder.
    ''' </summary>
    Protected ReadOnly Box As String = Path.Combine(Path.GetTempPath(), "hbl-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Created lazily by Form, so entries written by Entry before first use are read by Load.
    ''' </summary>
    Private _form As HandBoxLaunch.Form1

    Protected Sub New()
        Directory.CreateDirectory(Box)
        ' Reset drops changes earlier tests saved, such as layout or keys, before the box path is
        ' set.
        HandBoxLaunch.My.MySettings.Default.Reset()
        HandBoxLaunch.My.MySettings.Default.LunchBoxPath = Box
    End Sub

    Protected ReadOnly Property Form As HandBoxLaunch.Form1
        Get
            If _form Is Nothing Then
                _form = HandBoxLaunch.My.MyProject.Forms.Form1
                _form.Show()
                ' Pumping messages lets Load and the first layout finish before a test reads any
                ' control.
                Application.DoEvents()
            End If
            Return _form
        End Get
    End Property

    Protected Function Entry(name As String, Optional isFolder As Boolean = False) As String
        Dim p As String = Path.Combine(Box, name)
        If isFolder Then Directory.CreateDirectory(p) Else File.WriteAllText(p, name)
        Return p
    End Function

    Protected Function Button(key As String) As Button
        ' Buttons are named by their key's index in KeyNames. With the default "12345QWERT…", Q is
        ' index 5, so its button is named "5". A key missing from KeyNames gives -1, and First
        ' throws.
        Return Form.Controls.OfType(Of Button)().First(Function(b) b.Name = CStr(HandBoxLaunch.My.MySettings.Default.KeyNames.IndexOf(key)))
    End Function

    Protected Shared Sub WaitFor(condition As Func(Of Boolean))
        ' Polls for up to ten seconds while pumping messages, so timers and watcher callbacks
        ' reach the form. It returns silently on timeout, and callers assert afterwards.
        Dim until As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Protected Function Script(name As String, Optional folder As String = Nothing) As String
        Dim p As String = Path.Combine(If(folder, Box), name)
        ' The script, when run, leaves a file at its own path plus ".ran", which is how launch
        ' tests see that it ran. chmod makes it executable.
        File.WriteAllText(p, "#!/bin/sh" & vbLf & "echo ran > '" & p & ".ran'" & vbLf)
        Process.Start("chmod", "+x '" & p & "'").WaitForExit()
        Return p
    End Function

    ''' <summary>
    ''' Runs the action on the first shown form that fits, once the modal dialog that the next call
    ''' opens is up, and again while that dialog stays open.
    ''' </summary>
    Protected Shared Sub OnDialog(Of T As Form)(action As Action(Of T), Optional fits As Func(Of T, Boolean) = Nothing)
        ' A WinForms timer ticks on the UI thread even while a modal dialog runs its own message
        ' loop, which is how the action reaches a dialog opened by the next call.
        Dim timer As New Timer With {.Interval = 100}
        Dim shown As T = Nothing
        AddHandler timer.Tick, Sub()
                                   If shown Is Nothing Then shown = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (fits Is Nothing OrElse fits(x)))
                                   If shown Is Nothing Then Return
                                   ' The action repeats every tick while the dialog stays visible,
                                   ' so it should end by closing it. Once the dialog is hidden,
                                   ' the timer disposes itself.
                                   If shown.Visible Then action(shown) Else timer.Dispose()
                               End Sub
        timer.Start()
    End Sub

    Protected Sub Drop(target As Control, data As DataObject, Optional effect As DragDropEffects = DragDropEffects.None)
        ' Allows every effect and starts with None. DragEnter lets the control choose an effect,
        ' and a non-None argument overrides that choice before DragDrop.
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        MouseCall(target, "OnDragEnter", e)
        If effect <> DragDropEffects.None Then e.Effect = effect
        MouseCall(target, "OnDragDrop", e)
    End Sub

    Protected Sub Press(keyData As Keys)
        KeyDown(keyData)
        KeyUp(keyData)
        Application.DoEvents()
    End Sub

    Protected Sub KeyDown(keyData As Keys)
        ' Raises the key events on the launcher form through Control's protected handlers,
        ' reaching the form's own handlers as if the keys were typed.
        Call_(GetType(Control), "OnKeyDown", New KeyEventArgs(keyData))
    End Sub

    Protected Sub KeyUp(keyData As Keys)
        Call_(GetType(Control), "OnKeyUp", New KeyEventArgs(keyData))
    End Sub

    Protected Sub MouseCall(control As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
        Application.DoEvents()
    End Sub

    Protected Sub Hover(key As String)
        ' The hovered button becomes the launcher's selection, and most key commands then act on
        ' that frame.
        MouseCall(Button(key), "OnMouseHover", EventArgs.Empty)
    End Sub

    Protected Sub HotKeyMessage(lParam As IntPtr)
        ' &H312 is WM_HOTKEY. The lParam carries the modifiers in its low word and the key in its
        ' high word, as the tests' values show.
        Dim m As Message = Message.Create(Form.Handle, &H312, New IntPtr(1), lParam)
        GetType(HandBoxLaunch.Form1).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {m})
        Application.DoEvents()
    End Sub

    Protected Function Field(name As String) As Object
        Dim f As FieldInfo = GetType(HandBoxLaunch.Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        ' Falls back to a non-public property when no field has that name.
        If f Is Nothing Then Return GetType(HandBoxLaunch.Form1).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Form)
        Return f.GetValue(Form)
    End Function

    Private Function Call_(type As Type, name As String, ParamArray args() As Object) As Object
        ' Matching on the argument types picks the KeyEventArgs overload of the handler.
        Dim m As MethodInfo = type.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, args.Select(Function(a) a.GetType()).ToArray(), Nothing)
        Return m.Invoke(Form, args)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _form IsNot Nothing Then _form.Close()
        Application.DoEvents()
        ' Moves the current directory out of the box so the delete can proceed. An IOException
        ' leaves the folder behind without failing the test.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        Try
            Directory.Delete(Box, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
