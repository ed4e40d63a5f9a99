''' <summary>
''' Lets the user edit a named button appearance definition kept in ボタン情報 and preview it on
''' Buttonサンプル and on the colour buttons. Loading a definition copies its values into the controls
''' while the 読み込み中 flag is set. After that, each control's change handler writes the edit back into
''' ボタン情報, updates the sample and calls 適用依頼, which starts Timer適用 so that Form1 is rebuilt on the
''' next tick. Any applied edit shows Button保存, and saving or loading a definition hides it again,
''' so its visibility marks unsaved changes. The chosen definition name is kept in My.Settings.ボタン定義
''' and is loaded again by 初期化 when the form opens.
''' </summary>
Public Class Form設定_ボタン表現
    ''' <summary>
    ''' True only while 読み込み設定 copies stored values into the controls. 適用依頼 and サイズ変更 check it so
    ''' that the change events fired by that copy neither start a rebuild nor overwrite the stored
    ''' size.
    ''' </summary>
    Dim 読み込み中 As Boolean
    Dim 初期化中 As Boolean = False

    Private Sub Form設定_ボタン表現_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        初期化()
    End Sub

    ''' <summary>
    ''' Fills the definition list, then shows and loads the saved definition name. The save button
    ''' is hidden because the freshly loaded values match what is stored.
    ''' </summary>
    Public Sub 初期化()
        初期化中 = True
        ボタン情報.setComboBox(ComboBox定義名)

        ' Focus goes to the close button so that ComboBox定義名 is not focused when its Text is set
        ' next; its SelectedIndexChanged handler reacts only while the list is focused.
        Button閉じる.Select()
        Dim n As String = My.Settings.ボタン定義
        ComboBox定義名.Text = n

        読み込み設定(n)
        Button保存.Visible = False
        初期化中 = False
    End Sub

    Private Sub Form設定_ボタン表現_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the flag Form1 keeps for this window, then disposes the form.
        Form1.FM_設定_ボタン表現_isOpen = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Maps the nine position words shown in the combo boxes to ContentAlignment. For example "左下"
    ''' gives BottomLeft, and any other text, including an empty box, gives MiddleRight.
    ''' </summary>
    Function ContentAlignment_FromString(位置指定 As String) As ContentAlignment
        Select Case 位置指定
            Case "左上" : Return ContentAlignment.TopLeft
            Case "上" : Return ContentAlignment.TopCenter
            Case "右上" : Return ContentAlignment.TopRight
            Case "左" : Return ContentAlignment.MiddleLeft
            Case "中央" : Return ContentAlignment.MiddleCenter
            Case "右" : Return ContentAlignment.MiddleRight
            Case "左下" : Return ContentAlignment.BottomLeft
            Case "下" : Return ContentAlignment.BottomCenter
            Case "右下" : Return ContentAlignment.BottomRight
            Case Else : Return ContentAlignment.MiddleRight
        End Select
    End Function
    ''' <summary>
    ''' Inverse of ContentAlignment_FromString, so a value survives a round trip through the combo
    ''' box text: BottomLeft gives "左下", which gives BottomLeft again. Unmatched values give "右",
    ''' which maps back to the same MiddleRight default.
    ''' </summary>
    Function ContentAlignment_toString(位置指定 As ContentAlignment) As String
        Select Case 位置指定
            Case ContentAlignment.TopLeft : Return "左上"
            Case ContentAlignment.TopCenter : Return "上"
            Case ContentAlignment.TopRight : Return "右上"
            Case ContentAlignment.MiddleLeft : Return "左"
            Case ContentAlignment.MiddleCenter : Return "中央"
            Case ContentAlignment.MiddleRight : Return "右"
            Case ContentAlignment.BottomLeft : Return "左下"
            Case ContentAlignment.BottomCenter : Return "下"
            Case ContentAlignment.BottomRight : Return "右下"
            Case Else : Return "右"
        End Select
    End Function
    ''' <summary>
    ''' Gives the word shown in ComboBoxアイコン配置 for a text/image layout; for example ImageAboveText
    ''' gives "上", and unmatched values give "左".
    ''' </summary>
    Function textimageRelation_toString(アイコン位置 As ContentAlignment) As String
        Select Case アイコン位置
            Case TextImageRelation.Overlay : Return "重"
            Case TextImageRelation.ImageAboveText : Return "上"
            Case TextImageRelation.TextAboveImage : Return "下"
            Case TextImageRelation.ImageBeforeText : Return "左"
            Case TextImageRelation.TextBeforeImage : Return "右"
            Case Else : Return "左"
        End Select
    End Function
    ''' <summary>
    ''' Reverse mapping of the layout words: "重" gives Overlay, and unknown text gives
    ''' ImageBeforeText, the same result as "左", which is also the fallback word above.
    ''' </summary>
    Function textimageRelation_FromString(アイコン位置 As String) As ContentAlignment
        Dim r As TextImageRelation
        Select Case アイコン位置
            Case "重" : r = TextImageRelation.Overlay
            Case "上" : r = TextImageRelation.ImageAboveText
            Case "下" : r = TextImageRelation.TextAboveImage
            Case "左" : r = TextImageRelation.ImageBeforeText
            Case "右" : r = TextImageRelation.TextBeforeImage
            Case Else : r = TextImageRelation.ImageBeforeText
        End Select
        Return r
    End Function
    ''' <summary>
    ''' Parses the names that 読み込み設定 writes with FlatStyle.ToString, so "Popup" gives Popup; any
    ''' other text gives Flat.
    ''' </summary>
    Function FlatStyle_FromString(FlatStyle As String) As FlatStyle
        Dim style As FlatStyle
        Select Case FlatStyle
            Case "Flat" : style = System.Windows.Forms.FlatStyle.Flat
            Case "Popup" : style = System.Windows.Forms.FlatStyle.Popup
            Case "Standard" : style = System.Windows.Forms.FlatStyle.Standard
            Case "System" : style = System.Windows.Forms.FlatStyle.System
            Case Else : style = System.Windows.Forms.FlatStyle.Flat
        End Select
        Return style
    End Function
    Private Sub 読み込み設定(定義名 As String)
        ' When ボタン情報.読込 reports failure, the method returns without touching the controls, so the
        ' previous values stay on screen.
        If Not ボタン情報.読込(定義名) Then Exit Sub

        読み込み中 = True
        With ボタン情報
            ComboBoxFlatStyle.Text = .FlatStyle.ToString
            ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside
            ' Minimum–Maximum, so a stored width or height must lie within the limits of these
            ' boxes.
            NumericUpDown横幅.Value = .size.Width
            NumericUpDown縦幅.Value = .size.Height

            ComboBoxアイコン配置.Text = textimageRelation_toString(.TextImageRelation)
            ComboBoxアイコン位置.Text = ContentAlignment_toString(.ImageAlign)
            ComboBoxテキスト位置.Text = ContentAlignment_toString(.textAlign)
            CheckBoxスペースで改行.Checked = .NewLineBySpace
            NumericUpDown格子枠幅.Value = .格子幅
            NumericUpDown_Flat枠幅.Value = .枠幅
        End With
        色ボタン設定()
        格子色設定()
        フォント情報表示()
        フラットスタイルをボタンに反映()
        テキスト設定()
        サンプル設定(1)
        読み込み中 = False
    End Sub
    ''' <summary>
    ''' The grid colour goes to the grid button's border and hover background and to Panel格子枠, so
    ''' the button and panel both show it as a swatch.
    ''' </summary>
    Private Sub 格子色設定()
        Dim c = ボタン情報.格子色
        Button格子枠色.FlatAppearance.BorderColor = c
        Button格子枠色.FlatAppearance.MouseOverBackColor = c
        Panel格子枠.BackColor = c
    End Sub
    ''' <summary>
    ''' Paints the sample in state n's colours (0, 1 or 2; any other value changes no colours), then
    ''' applies the shared style, border width, size and font.
    ''' </summary>
    Private Sub サンプル設定(n As Integer)
        With ボタン情報
            Select Case n
                Case 0 : Buttonサンプル.ForeColor = Color.Black : Buttonサンプル.FlatAppearance.BorderColor = .枠色0 : Buttonサンプル.BackColor = .backColor0
                Case 1 : Buttonサンプル.ForeColor = .foreColor1 : Buttonサンプル.FlatAppearance.BorderColor = .枠色1 : Buttonサンプル.BackColor = .backColor1
                Case 2 : Buttonサンプル.ForeColor = .foreColor2 : Buttonサンプル.FlatAppearance.BorderColor = .枠色2 : Buttonサンプル.BackColor = .backColor2
            End Select
            Buttonサンプル.FlatStyle = .FlatStyle
            Buttonサンプル.FlatAppearance.BorderSize = .枠幅
            Buttonサンプル.Size = .size
            Buttonサンプル.Font = .font
        End With
    End Sub
    ''' <summary>
    ''' Applies the chosen FlatStyle to the sample and to every colour button, so each colour button
    ''' looks like the button it configures.
    ''' </summary>
    Private Sub フラットスタイルをボタンに反映()
        Dim f As FlatStyle = ボタン情報.FlatStyle
        Buttonサンプル.FlatStyle = f
        Button文字色1.FlatStyle = f
        Button文字色2.FlatStyle = f
        Button背景色0.FlatStyle = f
        Button背景色1.FlatStyle = f
        Button背景色2.FlatStyle = f

        ' FlatAppearance border width and colour only take effect in Flat style, so their controls
        ' are shown only for Flat. NumericUpDown_Flat枠幅_ValueChanged also sets the border colour
        ' buttons' visibility, and whichever of the two runs last decides it.
        Dim v As Boolean = (f = FlatStyle.Flat)
        Label_Flat枠幅.Visible = v
        NumericUpDown_Flat枠幅.Visible = v
        Button枠色0.Visible = v
        Button枠色1.Visible = v
        Button枠色2.Visible = v
        色ボタン設定()
    End Sub
    ''' <summary>
    ''' Repaints each colour button with the colours of the state it edits, so every button previews
    ''' its own state. It is called after any colour, style or width edit.
    ''' </summary>
    Private Sub 色ボタン設定()
        色ボタン設定0(Button背景色0)
        色ボタン設定0(Button枠色0)
        色ボタン設定1(Button背景色1)
        色ボタン設定1(Button文字色1)
        色ボタン設定1(Button枠色1)
        色ボタン設定2(Button背景色2)
        色ボタン設定2(Button文字色2)
        色ボタン設定2(Button枠色2)
    End Sub
    Private Sub 色ボタン設定0(b As Button)
        With ボタン情報
            b.BackColor = .backColor0
            b.FlatAppearance.BorderColor = .枠色0
            b.FlatAppearance.BorderSize = .枠幅
            b.FlatAppearance.BorderSize = .枠幅
        End With
    End Sub
    Private Sub 色ボタン設定1(b As Button)
        With ボタン情報
            b.ForeColor = .foreColor1
            b.BackColor = .backColor1
            b.FlatAppearance.BorderColor = .枠色1
            b.FlatAppearance.BorderSize = .枠幅
        End With
    End Sub
    Private Sub 色ボタン設定2(b As Button)
        With ボタン情報
            b.ForeColor = .foreColor2
            b.BackColor = .backColor2
            b.FlatAppearance.BorderColor = .枠色2
            b.FlatAppearance.BorderSize = .枠幅
        End With
    End Sub
    ''' <summary>
    ''' Used for hover previews. Unlike サンプル設定 it changes only the three colours, and state 0 shows
    ''' gray text.
    ''' </summary>
    Private Sub サンプル色設定(n As Integer)
        With Buttonサンプル
            Select Case n
                Case 0
                    .ForeColor = Color.Gray
                    .BackColor = ボタン情報.backColor0
                    .FlatAppearance.BorderColor = ボタン情報.枠色0
                Case 1
                    .ForeColor = ボタン情報.foreColor1
                    .BackColor = ボタン情報.backColor1
                    .FlatAppearance.BorderColor = ボタン情報.枠色1
                Case 2
                    .ForeColor = ボタン情報.foreColor2
                    .BackColor = ボタン情報.backColor2
                    .FlatAppearance.BorderColor = ボタン情報.枠色2
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The dialog writes the picked colour onto the button itself, and the stored value is then
    ''' read back from the button. On Cancel the button keeps its old colour, so the definition is
    ''' unchanged.
    ''' </summary>
    Private Sub Button文字色1_Click(sender As Object, e As EventArgs) Handles Button文字色1.Click
        SetForeColor(Button文字色1)
        ボタン情報.foreColor1 = Button文字色1.ForeColor
        色ボタン設定()
    End Sub
    Private Sub Button文字色2_Click(sender As Object, e As EventArgs) Handles Button文字色2.Click
        SetForeColor(Button文字色2)
        ボタン情報.foreColor2 = Button文字色2.ForeColor
        色ボタン設定()
    End Sub
    ''' <summary>
    ''' Opens ColorDialog1 preset to the button's current text colour. On OK the colour goes to both
    ''' the edited button and the sample, and a rebuild is requested.
    ''' </summary>
    Private Sub SetForeColor(button As Button)
        With ColorDialog1
            .Color = button.ForeColor '最初に選択されている色を指定
            .FullOpen = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Buttonサンプル.ForeColor = .Color
                button.ForeColor = .Color
                適用依頼()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same read-back pattern as the text colour handlers, here for the background colours of
    ''' states 0 to 2.
    ''' </summary>
    Private Sub Button背景色0_Click(sender As Object, e As EventArgs) Handles Button背景色0.Click
        SetBackColor(Button背景色0)
        ボタン情報.backColor0 = Button背景色0.BackColor
        色ボタン設定()
    End Sub
    Private Sub Button背景色1_Click(sender As Object, e As EventArgs) Handles Button背景色1.Click
        SetBackColor(Button背景色1)
        ボタン情報.backColor1 = Button背景色1.BackColor
        色ボタン設定()
    End Sub
    Private Sub Button背景色2_Click(sender As Object, e As EventArgs) Handles Button背景色2.Click
        SetBackColor(Button背景色2)
        ボタン情報.backColor2 = Button背景色2.BackColor
        色ボタン設定()
    End Sub
    Private Sub SetBackColor(button As Button)
        With ColorDialog1
            .Color = button.BackColor '最初に選択されている色を指定
            .FullOpen = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                button.BackColor = .Color
                Buttonサンプル.BackColor = .Color
                適用依頼()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same read-back pattern for the border colours; Set枠色 reads and writes
    ''' FlatAppearance.BorderColor rather than BackColor.
    ''' </summary>
    Private Sub Button枠色0_Click(sender As Object, e As EventArgs) Handles Button枠色0.Click
        Set枠色(Button枠色0)
        ボタン情報.枠色0 = Button枠色0.FlatAppearance.BorderColor
        色ボタン設定()
    End Sub
    Private Sub Button枠色1_Click(sender As Object, e As EventArgs) Handles Button枠色1.Click
        Set枠色(Button枠色1)
        ボタン情報.枠色1 = Button枠色1.FlatAppearance.BorderColor
        色ボタン設定()
    End Sub
    Private Sub Button枠色2_Click(sender As Object, e As EventArgs) Handles Button枠色2.Click
        Set枠色(Button枠色2)
        ボタン情報.枠色2 = Button枠色2.FlatAppearance.BorderColor
        色ボタン設定()
    End Sub
    Private Sub Set枠色(button As Button)
        With ColorDialog1
            .Color = button.FlatAppearance.BorderColor '最初に選択されている色を指定
            .FullOpen = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                button.FlatAppearance.BorderColor = .Color
                ' The grid border colour does not belong to the sample button, so only the state
                ' border colours are copied onto the sample.
                If button IsNot Button格子枠色 Then Buttonサンプル.FlatAppearance.BorderColor = .Color
                適用依頼()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reuses Set枠色 for the dialog, then stores the result as the grid colour and refreshes both
    ''' grid swatches through 格子色設定.
    ''' </summary>
    Private Sub Button格子枠色_Click(sender As Object, e As EventArgs) Handles Button格子枠色.Click
        Set枠色(Button格子枠色)
        ボタン情報.格子色 = Button格子枠色.FlatAppearance.BorderColor
        格子色設定()
        適用依頼()
    End Sub

    ''' <summary>
    ''' Hovering a colour button previews that state's colours on the sample. This button and the
    ''' other state-1 buttons show state 1; the handlers below show state 2 and state 0.
    ''' </summary>
    Private Sub Button背景色1_MouseEnter(sender As Object, e As EventArgs) Handles Button背景色1.MouseEnter
        サンプル色設定(1)
    End Sub
    Private Sub Button文字色1_MouseEnter(sender As Object, e As EventArgs) Handles Button文字色1.MouseEnter
        サンプル色設定(1)
    End Sub
    Private Sub Button文字色2_MouseEnter(sender As Object, e As EventArgs) Handles Button文字色2.MouseEnter
        サンプル色設定(2)
    End Sub
    Private Sub Button背景色2_MouseEnter(sender As Object, e As EventArgs) Handles Button背景色2.MouseEnter
        サンプル色設定(2)
    End Sub

    Private Sub Button背景色0_MouseEnter(sender As Object, e As EventArgs) Handles Button背景色0.MouseEnter
        サンプル色設定(0)
    End Sub
    Private Sub Button枠色0_MouseEnter(sender As Object, e As EventArgs) Handles Button枠色0.MouseEnter
        サンプル色設定(0)
    End Sub
    Private Sub Button枠色1_MouseEnter(sender As Object, e As EventArgs) Handles Button枠色1.MouseEnter
        サンプル色設定(1)
    End Sub
    Private Sub Button枠色2_MouseEnter(sender As Object, e As EventArgs) Handles Button枠色2.MouseEnter
        サンプル色設定(2)
    End Sub

    ''' <summary>
    ''' A font change calls 適用 directly, so Form1 is rebuilt at once instead of on the next timer
    ''' tick.
    ''' </summary>
    Private Sub Buttonフォント変更_Click(sender As Object, e As EventArgs) Handles Buttonフォント変更.Click
        With FontDialog1
            .Font = Buttonサンプル.Font
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Buttonサンプル.Font = .Font
                ボタン情報.font = .Font
                フォント情報表示()
                適用()
            End If
        End With
    End Sub
    Private Sub フォント情報表示()
        Labelフォント情報.Text = Buttonサンプル.Font.Name + " " + Buttonサンプル.Font.Size.ToString
    End Sub

    ''' <summary>
    ''' Stores the grid width and only requests a rebuild; the sample button has no grid, so nothing
    ''' is repainted here.
    ''' </summary>
    Private Sub NumericUpDown格子枠幅_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown格子枠幅.ValueChanged
        ボタン情報.格子幅 = NumericUpDown格子枠幅.Value
        適用依頼()
    End Sub

    ''' <summary>
    ''' The combo's Text is mapped through ContentAlignment_FromString, so any text other than the
    ''' nine position words results in MiddleRight.
    ''' </summary>
    Private Sub ComboBoxテキスト位置_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxテキスト位置.SelectedIndexChanged
        ボタン情報.textAlign = ContentAlignment_FromString(ComboBoxテキスト位置.Text)
        Buttonサンプル.TextAlign = ボタン情報.textAlign
        適用依頼()
    End Sub

    Private Sub ComboBoxアイコン位置_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxアイコン位置.SelectedIndexChanged
        ボタン情報.ImageAlign = ContentAlignment_FromString(ComboBoxアイコン位置.Text)
        Buttonサンプル.ImageAlign = ボタン情報.ImageAlign
        適用依頼()
    End Sub

    Private Sub ComboBoxアイコン配置_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxアイコン配置.SelectedIndexChanged
        ボタン情報.TextImageRelation = textimageRelation_FromString(ComboBoxアイコン配置.Text)
        Buttonサンプル.TextImageRelation = ボタン情報.TextImageRelation
        適用依頼()
    End Sub

    ''' <summary>
    ''' Changing the style also shows or hides the Flat-only border controls through
    ''' フラットスタイルをボタンに反映.
    ''' </summary>
    Private Sub ComboBoxFlatStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFlatStyle.SelectedIndexChanged
        ボタン情報.FlatStyle = FlatStyle_FromString(ComboBoxFlatStyle.Text)
        フラットスタイルをボタンに反映()
        適用依頼()
    End Sub
    Private Sub ComboBoxサンプルテキスト_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxサンプルテキスト.TextChanged
        テキスト設定()
    End Sub
    ''' <summary>
    ''' The sample text comes from the sample combo and is passed through 文字列整形 with the
    ''' space-newline flag, so the sample follows the current checkbox state.
    ''' </summary>
    Private Sub テキスト設定()
        Dim s As String = ComboBoxサンプルテキスト.Text
        s = 文字列整形(s, CheckBoxスペースで改行.Checked)
        Buttonサンプル.Text = s
    End Sub

    Private Sub CheckBoxスペースで改行_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxスペースで改行.CheckedChanged
        ボタン情報.NewLineBySpace = CheckBoxスペースで改行.Checked
        テキスト設定()
        適用依頼()
    End Sub

    ''' <summary>
    ''' The border width drives the sample and the colour buttons. A width of 0 draws no flat
    ''' border, so the border colour buttons are hidden; any width above 0 shows them.
    ''' </summary>
    Private Sub NumericUpDown_Flat枠幅_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Flat枠幅.ValueChanged
        ボタン情報.枠幅 = NumericUpDown_Flat枠幅.Value
        Buttonサンプル.FlatAppearance.BorderSize = ボタン情報.枠幅
        色ボタン設定()

        Dim V As Boolean = (ボタン情報.枠幅 > 0)
        Button枠色0.Visible = V
        Button枠色1.Visible = V
        Button枠色2.Visible = V
        適用依頼()
    End Sub
    Private Sub NumericUpDown横幅_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown横幅.ValueChanged
        サイズ変更()
    End Sub

    Private Sub NumericUpDown縦幅_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown縦幅.ValueChanged
        サイズ変更()
    End Sub

    ''' <summary>
    ''' The button size follows both boxes, and the rebuild is requested like the other changes.
    ''' While a definition loads, the boxes are set one by one, so the size it holds is kept.
    ''' </summary>
    Private Sub サイズ変更()
        If Not 読み込み中 Then ボタン情報.size = New Size(NumericUpDown横幅.Value, NumericUpDown縦幅.Value)
        Buttonサンプル.Size = ボタン情報.size
        適用依頼()
    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' For a new name, the user is asked to confirm; the definition is then written, the name list
    ''' is refreshed, and the name becomes the saved current definition. An existing name is
    ''' overwritten without asking. The save button is hidden afterwards even when the add is
    ''' cancelled.
    ''' </summary>
    Private Sub Button保存_Click(sender As Object, e As EventArgs) Handles Button保存.Click
        Dim 定義名 As String = ComboBox定義名.Text
        If Not ボタン情報.exist(定義名) Then
            If MsgBoxOkCancel("ボタン定義「" + 定義名 + "」を新規追加します", "追加確認") = Windows.Forms.DialogResult.OK Then
                ボタン情報.書込(定義名)
                ボタン情報.setComboBox(ComboBox定義名)
                My.Settings.ボタン定義 = 定義名
            End If
        Else
            ボタン情報.書込(定義名)
        End If
        Button保存.Visible = False
    End Sub

    ''' <summary>
    ''' Requests are ignored while the form cannot take focus, such as during Load before it is
    ''' shown, and while a definition loads. Otherwise Timer適用 is started. Start on a running
    ''' WinForms timer adds no extra tick, so edits made before the tick are applied together in one
    ''' rebuild.
    ''' </summary>
    Private Sub 適用依頼()
        If Not Me.CanFocus Then Exit Sub
        If Not 読み込み中 Then Timer適用.Start()
    End Sub
    ''' <summary>
    ''' The timer is stopped first so that one request leads to one rebuild.
    ''' </summary>
    Private Sub Timer適用_Tick(sender As Object, e As EventArgs) Handles Timer適用.Tick
        Timer適用.Stop()
        適用()
    End Sub
    Private Sub 適用()
        ' Shows the save button because the applied values now differ from those last loaded or
        ' saved.
        Button保存.Visible = True
        Form1_再構築()
    End Sub
    Private Sub Form1_再構築()
        Form1.再構築()
        ' Activate brings this window back to the foreground after Form1 has been rebuilt.
        Me.Activate()
    End Sub

    Private Sub ComboBox定義名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox定義名.SelectedIndexChanged
        ' Reacts only to a user choice: the list must be focused and have an item selected, so
        ' Text set in code does not load a definition.
        If ComboBox定義名.Focused And ComboBox定義名.SelectedIndex >= 0 Then
            Dim 定義名 As String = ComboBox定義名.Text
            My.Settings.ボタン定義 = 定義名
            読み込み設定(定義名)
            ' A freshly loaded definition needs no save. Form1 is rebuilt at once instead of
            ' through the timer, because 読み込み設定 sets 読み込み中 and so issues no rebuild request of its
            ' own.
            Button保存.Visible = False
            Form1_再構築()
        End If

    End Sub

    Private Sub Buttonボタン定義_Click(sender As Object, e As EventArgs) Handles Buttonボタン定義.Click
        Form1.実行(ButtonDefPath)
    End Sub

    Private Sub ComboBox定義名_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox定義名.KeyPress
        ' Typing in the name box shows the save button, so the typed name can be saved as a new
        ' definition.
        Button保存.Visible = True
    End Sub
End Class
