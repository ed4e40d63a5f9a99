' Loads a source picture, scales it down to fit a size limit, and writes it into 保存フォルダ in the
' format named by 画像種別. The caller sets the public fields first; 画像作成 then reads the file into an
' independent bitmap, and 画像ファイル作成 gets the scale from 縮小率計算, draws a smaller copy when needed and
' picks an encoder. JPEG output is first flattened onto white by 白塗り, and icon output is written
' byte by byte through アイコン保存. Decode and save errors are caught and reported.
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging


Public Class Class画像作成

    Public 元画像ファイルパス As String
    Public 保存フォルダ As String
    Public フォルダアイコン処理 As Boolean


    ''' <summary>
    ''' Selects what 縮小枠 limits: 横幅指定 the width, 縦幅指定 the height, 対角線長 the diagonal; any other
    ''' value, including this empty default, limits the longer side.
    ''' </summary>
    Public 縮小枠型 As String = ""
    Public 縮小枠 As Integer
    ''' <summary>
    ''' Extension without a dot, such as jpg or png; it sets both the output extension and the
    ''' encoder. Matching is case-sensitive, so an unknown value saves nothing.
    ''' </summary>
    Public 画像種別 As String

    Private 補完方法 As String
    ''' <summary>
    ''' Unknown text, including the empty string that 画像作成 sets, falls to High.
    ''' </summary>
    Private Function get補完種別() As System.Drawing.Drawing2D.InterpolationMode
        Select Case 補完方法
            Case "低品質補間"
                Return Drawing2D.InterpolationMode.Low
            Case "最近傍補間"
                Return Drawing2D.InterpolationMode.NearestNeighbor
            Case "Default"
                Return Drawing2D.InterpolationMode.Default
            Case "Bilinear"
                Return Drawing2D.InterpolationMode.Bilinear
            Case "Bicubic"
                Return Drawing2D.InterpolationMode.Bicubic
            Case "高品質Bilinear"
                Return Drawing2D.InterpolationMode.HighQualityBilinear
            Case "高品質Bicubic"
                Return Drawing2D.InterpolationMode.HighQualityBicubic
            Case "高品質補間"
                Return Drawing2D.InterpolationMode.High
            Case Else
                Return Drawing2D.InterpolationMode.High
        End Select
    End Function

    Private 表示率 As Single

    Private jpg品質 As Integer

    Private 縮小指示 As Boolean

    Private 実行中 As Boolean = False


    Private 中断指示 As Boolean


    '--------------------------------------------------------------------------------------------------------

    Private Function 画像読込() As System.Drawing.Bitmap

        Using inStr As System.IO.FileStream = New System.IO.FileStream(元画像ファイルパス, System.IO.FileMode.Open, System.IO.FileAccess.Read)

            Try

                ' Copying into a new Bitmap detaches the pixels from the stream, so the result
                ' stays usable after both Using blocks close the file.
                Using bmpFile As System.Drawing.Bitmap = System.Drawing.Image.FromStream(inStr)

                    Return New System.Drawing.Bitmap(bmpFile)
                End Using

            Catch ex As Exception
                BeepMsg(元画像ファイルパス & vbCrLf & ex.Message, "")
                ' Nothing tells 画像作成 to stop without writing.
                Return Nothing
            End Try

        End Using

    End Function


    ''' <summary>
    ''' Call after the public fields are set. It takes the JPEG quality from settings, always asks
    ''' for reduction, and disposes the loaded bitmap after saving.
    ''' </summary>
    Public Sub 画像作成(ByVal 作成画像名 As String)

        jpg品質 = My.Settings.sv画像品質
        縮小指示 = True
        補完方法 = ""

        Dim btm0 As System.Drawing.Bitmap = 画像読込()
        If btm0 Is Nothing Then Exit Sub
        画像ファイル作成(作成画像名, btm0)
        btm0.Dispose()

    End Sub


    ''' <summary>
    ''' Returns the scale that brings the chosen measure down to 枠幅, capped at 1 so images are never
    ''' enlarged. For 800x600 with 横幅指定 and 200, 200/800 = 0.25; for 300x400 with 対角線長 and 250,
    ''' sqrt(62500/250000) = 0.5; for 100x50 with the default and 200, 2 is capped to 1.
    ''' </summary>
    Private Function 縮小率計算(ByVal x As Integer, ByVal y As Integer, ByVal 枠幅 As Integer) As Double

        Dim 倍率 As Double

        Select Case 縮小枠型
            Case "横幅指定"
                倍率 = 枠幅 / x
            Case "縦幅指定"
                倍率 = 枠幅 / y
            ' CDbl makes the squares of the image sides Double so they do not overflow Integer.
            Case "対角線長"
                倍率 = Math.Sqrt((枠幅 * 枠幅) / (CDbl(x) * x + CDbl(y) * y))
            Case Else
                倍率 = 枠幅 / Math.Max(x, y)
        End Select

        倍率 = Math.Min(1, 倍率)


        Return 倍率

    End Function

    Private Sub 画像ファイル作成(ByVal ファイル名 As String, ByVal btm0 As System.Drawing.Bitmap)

        '#フォルダ確認
        If System.IO.Directory.Exists(保存フォルダ) = False Then
            MessageBox.Show(保存フォルダ & vbCrLf & "が存在しません", ("保存フォルダ不在"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim 生成名 As String = System.IO.Path.GetFileNameWithoutExtension(ファイル名)
        ' The name's own extension is dropped, so photo.png with 画像種別 jpg becomes photo.jpg.
        Dim 画像ファイルパス As String = System.IO.Path.Combine(保存フォルダ, 生成名 & "." & 画像種別)

        Dim x, y As Integer
        Dim 表示率 As Double

        If 縮小指示 Then
            x = btm0.Width
            y = btm0.Height

            表示率 = 縮小率計算(x, y, 縮小枠)
        Else
            表示率 = 1
        End If

        Dim btm1 As Bitmap

        ' A scale of exactly 1 reuses the loaded bitmap; otherwise btm1 is a new, smaller copy,
        ' and later branches choose between btm0 and btm1 by the same test.
        If 表示率 <> 1 Then

            ' Assigning the Double product to Integer rounds to nearest, so 801 at 0.25 gives 200.
            x = x * 表示率
            y = y * 表示率

            btm1 = New Bitmap(x, y)

            Dim g1 As Graphics = Graphics.FromImage(btm1)

            g1.InterpolationMode = get補完種別()
            g1.DrawImage(btm0, 0, 0, x, y)

            g1.Dispose()

        Else
            btm1 = Nothing
        End If


        Try

            If 画像種別 = "jpg" Then

                Dim btm2 As Bitmap

                If 表示率 = 1 Then
                    ' JPEG has no alpha channel, so the picture is drawn over white first and
                    ' transparent areas come out white.
                    btm2 = 白塗り(btm0)
                Else
                    btm2 = 白塗り(btm1)
                End If

                '画像の保存に関する情報
                Dim ep As New EncoderParameters(1)
                '画像の品質に関するパラメータを設定
                ep.Param(0) = New EncoderParameter(Encoder.Quality, jpg品質)
                'ImageCodecInfoの配列を取得 
                Dim ImageEncoders As ImageCodecInfo() = ImageCodecInfo.GetImageEncoders()

                Try
                    ' The first encoder whose MIME type is image/jpeg is used with the settings
                    ' quality; if none matches, nothing is written.
                    For Each ImageEncoder As ImageCodecInfo In ImageEncoders
                        'TIFF,JPEG,BMP,PNGそれぞれ判定
                        If ImageEncoder.MimeType = "image/jpeg" Then
                            btm2.Save(画像ファイルパス, ImageEncoder, ep)
                            Exit For
                        End If
                    Next
                Finally
                    ' btm2 is a fresh copy from 白塗り, so it is disposed here whatever Save does.
                    btm2.Dispose()
                End Try

            Else

                '----------------
                Dim 画像形式 As ImageFormat

                Select Case 画像種別
                    Case "bmp"
                        画像形式 = ImageFormat.Bmp
                    Case "gif"
                        画像形式 = ImageFormat.Gif
                    Case "tif"
                        画像形式 = ImageFormat.Tiff
                    Case "png"
                        画像形式 = ImageFormat.Png
                    Case "ico"
                        ' GDI+ has no icon encoder, so the icon file is written here.
                        アイコン保存(If(表示率 = 1, btm0, btm1), 画像ファイルパス)
                        画像形式 = Nothing

                    ' Any other type leaves 画像形式 Nothing, so the check below skips saving without
                    ' a message.
                    Case Else
                        画像形式 = Nothing

                End Select

                If IsNothing(画像形式) = False Then
                    If 表示率 = 1 Then
                        btm0.Save(画像ファイルパス, 画像形式)
                    Else
                        btm1.Save(画像ファイルパス, 画像形式)
                    End If
                End If
            End If

        Catch ex As Exception
            BeepMsg(ex.Message, "画像保存エラー")
        End Try

        ' btm1 exists only when scaling happened, matching the test that created it.
        If 表示率 <> 1 Then
            btm1.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Writes an icon file that holds the picture as its one image, stored as PNG, which icon files
    ''' may hold. A side of 256 is written as 0, as the format asks.
    ''' </summary>
    Private Sub アイコン保存(ByVal btm As Bitmap, ByVal path As String)
        ' File.Create replaces any existing file, and disposing the writer closes it.
        Using png As New MemoryStream, w As New BinaryWriter(File.Create(path))
            btm.Save(png, ImageFormat.Png)
            ' Header: reserved, type 1 (icon), 1 image. Entry: width, height, no palette, reserved,
            ' 1 plane, 32 bits per pixel, then the image's length and its offset after these 22 bytes.
            w.Write(New Byte() {0, 0, 1, 0, 1, 0, CByte(btm.Width Mod 256), CByte(btm.Height Mod 256), 0, 0, 1, 0, 32, 0})
            w.Write(CInt(png.Length))
            w.Write(22)
            w.Write(png.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Returns a new bitmap of the same size with the source drawn over a white fill; the caller
    ''' owns and must dispose it.
    ''' </summary>
    Public Function 白塗り(ByVal sourceImage As Bitmap) As Bitmap

        Dim 幅 As Integer = sourceImage.Width
        Dim 高さ As Integer = sourceImage.Height

        Dim btm As New Bitmap(幅, 高さ)
        Dim g As Graphics = Graphics.FromImage(btm)

        Dim rect As New Rectangle(0, 0, 幅, 高さ)
        g.FillRectangle(Brushes.White, rect)
        g.DrawImage(sourceImage, rect)

        g.Dispose()

        Return btm

    End Function

End Class
