' Previews a resize of the file selected in the list, without saving it anywhere the user chooses.
' First it checks the number typed for whichever size mode is checked. Then it reads the image,
' sets the shared fields m_sizeW and m_sizeH from a preset (tab 0) or a custom mode (tab 1), and
' draws the scaled bitmap. In JPEG mode it encodes to a temp file, either at a fixed quality or by
' lowering quality until the file fits a size limit. It shows the result with its details in a
' File_Kakunin dialog and deletes the temp file once the dialog closes. The other handler only
' sets the drag effect for file drops.
Option Compare Text

Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports BitMiracle.LibJpeg
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

        ' Used only for the dialog's chroma label. When CBCS is unchecked the label reads 4:2:0
        ' whatever CBhdq shows.
        Dim chroma As String
        If CBCS.Checked = True Then
            chroma = CBhdq.Text
        Else
            chroma = "4:2:0"
        End If

        Dim quality As Integer
        Dim j As Integer
        Dim exifLabel As String = ""

        ' IsNumeric must run before the = 0 comparison. That comparison converts the text to a
        ' number and would throw on text such as "abc", so the order keeps the conversion from
        ' ever seeing non-numeric input.
        If RBF.Checked = True Then
            If Not IsNumeric(Txt_W.Text) Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            If Txt_W.Text = 0 Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If

            If Not IsNumeric(Txt_H.Text) Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            If Txt_H.Text = 0 Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        ' Same two-step width and height check as above, for the RBFB fields.
        If RBFB.Checked = True Then
            If Not IsNumeric(Txt_WB.Text) Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            If Txt_WB.Text = 0 Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If

            If Not IsNumeric(Txt_HB.Text) Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            If Txt_HB.Text = 0 Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree.Checked = True Then
            ' Text that is no number, or that CInt rounds below 1 ("00", "0.4"), is rejected in
            ' these modes; the value is converted later with CInt.
            If Not IsNumeric(TxtFree.Text) OrElse CInt(TxtFree.Text) < 1 Then
                MsgBox("横サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree2.Checked = True Then
            If Not IsNumeric(TxtFree2.Text) OrElse CInt(TxtFree2.Text) < 1 Then
                MsgBox("縦サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree3.Checked = True Then
            If Not IsNumeric(TxtFree3.Text) OrElse CInt(TxtFree3.Text) < 1 Then
                MsgBox("長辺サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree4.Checked = True Then
            If Not IsNumeric(TxtFree4.Text) OrElse CInt(TxtFree4.Text) < 1 Then
                MsgBox("短辺サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBPer.Checked = True Then
            If Not IsNumeric(TxtPer.Text) OrElse CInt(TxtPer.Text) < 1 Then
                MsgBox("パーセント指定に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFreeB.Checked = True Then
            If Not IsNumeric(TxtFreeB.Text) OrElse CInt(TxtFreeB.Text) < 1 Then
                MsgBox("横サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree2B.Checked = True Then
            If Not IsNumeric(TxtFree2B.Text) OrElse CInt(TxtFree2B.Text) < 1 Then
                MsgBox("縦サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree3B.Checked = True Then
            If Not IsNumeric(TxtFree3B.Text) OrElse CInt(TxtFree3B.Text) < 1 Then
                MsgBox("長辺サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree4B.Checked = True Then
            If Not IsNumeric(TxtFree4B.Text) OrElse CInt(TxtFree4B.Text) < 1 Then
                MsgBox("短辺サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBPerB.Checked = True Then
            If Not IsNumeric(TxtPerB.Text) OrElse CInt(TxtPerB.Text) < 1 Then
                MsgBox("パーセント指定に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFreeC.Checked = True Then
            If Not IsNumeric(TxtFreeC.Text) OrElse CInt(TxtFreeC.Text) < 1 Then
                MsgBox("横サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree2C.Checked = True Then
            If Not IsNumeric(TxtFree2C.Text) OrElse CInt(TxtFree2C.Text) < 1 Then
                MsgBox("縦サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree3C.Checked = True Then
            If Not IsNumeric(TxtFree3C.Text) OrElse CInt(TxtFree3C.Text) < 1 Then
                MsgBox("長辺サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBFree4C.Checked = True Then
            If Not IsNumeric(TxtFree4C.Text) OrElse CInt(TxtFree4C.Text) < 1 Then
                MsgBox("短辺サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If RBPerC.Checked = True Then
            If Not IsNumeric(TxtPerC.Text) OrElse CInt(TxtPerC.Text) < 1 Then
                MsgBox("パーセント指定に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If

        If Cpass.Checked = True Then
            listIndex = ListBox1.SelectedIndex
        Else
            listIndex = ListBox2.SelectedIndex
        End If

        Dim imgFile As String
        Dim srcBmp As Bitmap
        ' SelectedIndex is -1 when nothing is selected, which falls through to the message at the
        ' end of the method.
        If listIndex <> -1 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            imgFile = CStr(ListBox1.Items(listIndex))
            If Not System.IO.File.Exists(imgFile) Then
                MsgBox("' " & imgFile & "' は存在しません。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                ' Exits with canceled set and before any bitmap is created, so nothing needs
                ' disposing on this path.
                canceled = True
                Exit Sub
            End If

            ' srcBmp stays open as the drawing source and the Exif source. Each branch below
            ' disposes it once.
            srcBmp = New Bitmap(imgFile)

            ' The PictureBox image is loaded only to read the original pixel size and is disposed
            ' right after.
            PB1.Image = Drawing.Image.FromFile(imgFile)
            Dim sizeW As Integer = PB1.Image.Size.Width
            Dim sizeH As Integer = PB1.Image.Size.Height
            PB1.Image.Dispose()
            ' Height-to-width ratio, used by every aspect-keeping mode below. Division with /
            ' gives a Double, so 3000×2000 gives 0.6667 and 2000×3000 gives 1.5.
            Dim jhs As Double = (sizeH / sizeW)
            ' Presets assign fixed pairs and ignore the source ratio. If no branch matches,
            ' m_sizeW and m_sizeH keep the values from the previous call, because they are fields.
            If TabC.SelectedIndex = 0 Then
                If RBMoto.Checked = True Then
                    ' The height is recomputed through jhs, which gives back sizeH up to rounding.
                    m_sizeW = sizeW
                    m_sizeH = CInt(sizeW * jhs)
                End If

                If RBUXGA.Checked = True Then
                    m_sizeW = 1600
                    m_sizeH = 1200
                End If

                If RBUXGA32.Checked = True Then
                    m_sizeW = 1800
                    m_sizeH = 1200
                End If

                If RBSXGA.Checked = True Then
                    m_sizeW = 1280
                    m_sizeH = 960
                End If

                If RBSXGA32.Checked = True Then
                    m_sizeW = 1440
                    m_sizeH = 960
                End If

                If RBXGA.Checked = True Then
                    m_sizeW = 1024
                    m_sizeH = 768
                End If

                If RBXGA32.Checked = True Then
                    m_sizeW = 1152
                    m_sizeH = 768
                End If

                If RBSVGA.Checked = True Then
                    m_sizeW = 800
                    m_sizeH = 600
                End If

                If RBSVGA32.Checked = True Then
                    m_sizeW = 900
                    m_sizeH = 600
                End If

                If RBVGA.Checked = True Then
                    m_sizeW = 640
                    m_sizeH = 480
                End If

                If RBVGA32.Checked = True Then
                    m_sizeW = 720
                    m_sizeH = 480
                End If

                If RBHVGA.Checked = True Then
                    m_sizeW = 320
                    m_sizeH = 240
                End If

                If RBHVGA32.Checked = True Then
                    m_sizeW = 360
                    m_sizeH = 240
                End If

                If RBQVGA.Checked = True Then
                    m_sizeW = 160
                    m_sizeH = 120
                End If

                If RBQVGA32.Checked = True Then
                    m_sizeW = 180
                    m_sizeH = 120
                End If

                If RBSS.Checked = True Then
                    m_sizeW = 80
                    m_sizeH = 60
                End If

                If RBSS32.Checked = True Then
                    m_sizeW = 90
                    m_sizeH = 60
                End If
            End If

            ' Later If blocks overwrite earlier ones, so the last checked option in this list
            ' decides the size.
            If TabC.SelectedIndex = 1 Then

                If RBF.Checked = True Then
                    m_sizeW = CInt(Txt_W.Text)
                    m_sizeH = CInt(Txt_H.Text)
                End If

                If RBFB.Checked = True Then
                    m_sizeW = CInt(Txt_WB.Text)
                    m_sizeH = CInt(Txt_HB.Text)
                End If

                ' Width first, and the height follows the ratio. Example: 800 on a 3000×2000
                ' source gives CInt(800 × 0.6667) = 533.
                If RBFree.Checked = True Then
                    m_sizeW = CInt(TxtFree.Text)
                    m_sizeH = CInt(m_sizeW * jhs)
                End If

                If RBFreeB.Checked = True Then
                    m_sizeW = CInt(TxtFreeB.Text)
                    m_sizeH = CInt(m_sizeW * jhs)
                End If

                If RBFreeC.Checked = True Then
                    m_sizeW = CInt(TxtFreeC.Text)
                    m_sizeH = CInt(m_sizeW * jhs)
                End If

                ' Height first, and the width is divided back out. Example: 600 on 3000×2000 gives
                ' CInt(600 / 0.6667) = 900.
                If RBFree2.Checked = True Then
                    m_sizeH = CInt(TxtFree2.Text)
                    m_sizeW = CInt(m_sizeH / jhs)
                End If

                If RBFree2B.Checked = True Then
                    m_sizeH = CInt(TxtFree2B.Text)
                    m_sizeW = CInt(m_sizeH / jhs)
                End If

                If RBFree2C.Checked = True Then
                    m_sizeH = CInt(TxtFree2C.Text)
                    m_sizeW = CInt(m_sizeH / jhs)
                End If

                ' A ratio above 1 means a portrait image, so the value goes to the height.
                ' Example: 1200 on 2000×3000 gives H 1200 and W 800. Square images take the <= 1
                ' branch and set the width.
                If RBFree3.Checked = True Then
                    Select Case jhs
                        Case Is > 1
                            m_sizeH = CInt(TxtFree3.Text)
                            m_sizeW = CInt(m_sizeH / jhs)
                        Case Is <= 1
                            m_sizeW = CInt(TxtFree3.Text)
                            m_sizeH = CInt(m_sizeW * jhs)
                    End Select
                End If

                If RBFree3B.Checked = True Then
                    Select Case jhs
                        Case Is > 1
                            m_sizeH = CInt(TxtFree3B.Text)
                            m_sizeW = CInt(m_sizeH / jhs)
                        Case Is <= 1
                            m_sizeW = CInt(TxtFree3B.Text)
                            m_sizeH = CInt(m_sizeW * jhs)
                    End Select
                End If

                If RBFree3C.Checked = True Then
                    Select Case jhs
                        Case Is > 1
                            m_sizeH = CInt(TxtFree3C.Text)
                            m_sizeW = CInt(m_sizeH / jhs)
                        Case Is <= 1
                            m_sizeW = CInt(TxtFree3C.Text)
                            m_sizeH = CInt(m_sizeW * jhs)
                    End Select
                End If

                ' The inverse of the long-side rule: in portrait the value sets the width.
                ' Example: 400 on 2000×3000 gives W 400 and H 600.
                If RBFree4.Checked = True Then
                    Select Case jhs
                        Case Is > 1
                            m_sizeW = CInt(TxtFree4.Text)
                            m_sizeH = CInt(m_sizeW * jhs)
                        Case Is <= 1
                            m_sizeH = CInt(TxtFree4.Text)
                            m_sizeW = CInt(m_sizeH / jhs)
                    End Select
                End If

                If RBFree4B.Checked = True Then
                    Select Case jhs
                        Case Is > 1
                            m_sizeW = CInt(TxtFree4B.Text)
                            m_sizeH = CInt(m_sizeW * jhs)
                        Case Is <= 1
                            m_sizeH = CInt(TxtFree4B.Text)
                            m_sizeW = CInt(m_sizeH / jhs)
                    End Select
                End If

                If RBFree4C.Checked = True Then
                    Select Case jhs
                        Case Is > 1
                            m_sizeW = CInt(TxtFree4C.Text)
                            m_sizeH = CInt(m_sizeW * jhs)
                        Case Is <= 1
                            m_sizeH = CInt(TxtFree4C.Text)
                            m_sizeW = CInt(m_sizeH / jhs)
                    End Select
                End If

                ' Each side is scaled on its own. Example: 25 on 3000×2000 gives 750×500.
                If RBPer.Checked = True Then
                    m_sizeW = CInt(sizeW * CInt(TxtPer.Text) * 0.01)
                    m_sizeH = CInt(sizeH * CInt(TxtPer.Text) * 0.01)
                End If

                If RBPerB.Checked = True Then
                    m_sizeW = CInt(sizeW * CInt(TxtPerB.Text) * 0.01)
                    m_sizeH = CInt(sizeH * CInt(TxtPerB.Text) * 0.01)
                End If

                If RBPerC.Checked = True Then
                    m_sizeW = CInt(sizeW * CInt(TxtPerC.Text) * 0.01)
                    m_sizeH = CInt(sizeH * CInt(TxtPerC.Text) * 0.01)
                End If
            End If

            ' The target bitmap has the computed size. The drawing paths below fill it entirely.
            Dim newImage As Bitmap = New Bitmap(m_sizeW, m_sizeH)
            Dim t As Graphics = Graphics.FromImage(newImage)

            ' Plain path: the whole source is scaled straight into the target using the
            ' interpolation stored in m_Hokan.
            If CBBEST.Checked = False Then
                t.InterpolationMode = m_Hokan
                t.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                t.DrawImage(srcBmp, 0, 0, m_sizeW, m_sizeH)
                t.Dispose()
            Else
                t.InterpolationMode = m_Hokan
                Dim tmpimg As New Bitmap(srcBmp.Width * 3, srcBmp.Height * 3)
                Dim t2 As Graphics = Graphics.FromImage(tmpimg)
                ' With TileFlipXY the tile at (0,0) is unflipped, odd columns are flipped
                ' horizontally and odd rows vertically. The centre tile at (1,1) is therefore
                ' turned 180 degrees.
                Dim textBrush As New TextureBrush(srcBmp, Drawing2D.WrapMode.TileFlipXY)
                t2.FillRectangle(textBrush, New Rectangle(0, 0, srcBmp.Width * 3, srcBmp.Height * 3))
                t.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                ' Drawing at (-W, -H) with size 3W × 3H places the centre tile exactly on 0..W,
                ' 0..H.
                t.DrawImage(tmpimg, m_sizeW * -1, m_sizeH * -1, m_sizeW * 3, m_sizeH * 3)
                t2.Dispose()
                textBrush.Dispose()
                tmpimg.Dispose()
                ' Turns the result 180 degrees to undo the double flip of the centre tile.
                newImage.RotateFlip(RotateFlipType.Rotate180FlipNone)
                t.Dispose()
            End If
            Dim ff As New File_Kakunin
            If RBJpg.Checked = True Then
                If CBExif.Checked = True Then
                    Dim propItem As System.Drawing.Imaging.PropertyItem
                    exifLabel = "  Exif継承：ON"
                    For Each propItem In srcBmp.PropertyItems

                        newImage.SetPropertyItem(propItem)
                    Next
                Else
                    exifLabel = "  Exif継承：OFF"
                End If

                ' When CBCS is checked the label always shows OFF, even if the items were copied
                ' above.
                If CBCS.Checked = True Then
                    exifLabel = "　Exif継承：OFF"
                End If
                srcBmp.Dispose()

                If CB_SIZE.Checked = True Then
                    ' The literal "0" check is a plain string comparison and comes before
                    ' IsNumeric, so only the exact text 0 gets this message.
                    If Txt_Size.Text = "0" Then
                        MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                        Exit Sub
                    End If
                    If Not IsNumeric(Txt_Size.Text) Then
                        MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                        Exit Sub
                    End If

                    ' The limit is typed in KB and converted to bytes. Example: 150 gives 153600.
                    Dim yoso As Integer = CInt(CDbl(Txt_Size.Text) * 1024)
                    Dim tempPath As String = System.IO.Path.GetTempPath
                    Dim fn As String = "RCKP_Tmp.jpg"
                    Dim fp As String = tempPath & "\" & fn
                    ' Starts one above 100 because the loop decrements before its first save, so
                    ' the first attempt uses quality 100.
                    quality = 101

' Every pass overwrites the same temp file and re-measures it. The loop ends at the highest
' quality whose file is smaller than yoso, or at quality 1, so it runs at most 100 encodes.
' Example: 400 KB at 100 and 149 KB at 85 with a 150 KB limit stops at 85.
Start:
                    quality -= 1
                    SaveJPGWithCompressionSetting(newImage, fp, quality)
                    Dim fi As New System.IO.FileInfo(fp)
                    j = fi.Length

                    If quality = 1 Then
                        GoTo checkend
                    End If
                    If j >= yoso Then
                        GoTo Start
                    End If

checkend:
                    ff.PictureBox1.Image = Image.FromFile(fp)

                    ' Bytes divided by 1024 give a Double that the Integer assignment rounds.
                    ' Example: 153000 bytes gives 149.4, shown as 149.
                    Dim sizeKB As Integer = j / 1024
                    Dim fileName As String = Path.GetFileName(imgFile)

                    ff.Text = "画像確認 [ " & fileName & " ] "
                    ' Str puts a leading space before non-negative numbers, which shows up inside
                    ' the brackets.
                    ff.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                    ff.Label2.Text = "オリジナル画像サイズ：" & Str(sizeW) & "×" & Str(sizeH)
                    ff.Label3.Text = "ファイルサイズ：" & Str(sizeKB) & "KB  保存品質：" & Str(quality) & exifLabel
                    ff.Label5.Text = "クロマサブサンプリング：" & chroma
                    ff.ShowDialog()
                    ff.PictureBox1.Image.Dispose()
                    newImage.Dispose()
                    ff.Dispose()
                    My.Computer.FileSystem.DeleteFile(fp)

                Else
                    ' Fixed-quality path: one encode at the quality chosen in CBcl, then the same
                    ' dialog.
                    Dim tempPath As String = System.IO.Path.GetTempPath
                    Dim fn As String = "RCKP_Tmp.jpg"
                    Dim fp As String = tempPath & "\" & fn

                    ' CBcl.Text is converted to Integer on assignment and becomes the JPEG quality
                    ' for both encoders below.
                    Dim resz As Integer = CBcl.Text
                    Dim param
                    Dim Y_Hszs As Integer
                    Dim Y_Vszs As Integer
                    Dim Cb_Hszs As Integer
                    Dim Cb_Vszs As Integer
                    Dim Cr_Hszs As Integer
                    Dim Cr_Vszs As Integer
                    ' Factors are luma relative to chroma. 4:2:2 has Y at 2×1 with chroma at 1×1,
                    ' which halves chroma horizontally. 4:1:1 uses Y 4×1, which quarters it. Any
                    ' other text leaves all six at their default of 0.
                    Select Case CBhdq.Text
                        Case "4:4:4"
                            Y_Hszs = 1
                            Y_Vszs = 1
                            Cb_Hszs = 1
                            Cb_Vszs = 1
                            Cr_Hszs = 1
                            Cr_Vszs = 1
                        Case "4:2:2"
                            Y_Hszs = 2
                            Y_Vszs = 1
                            Cb_Hszs = 1
                            Cb_Vszs = 1
                            Cr_Hszs = 1
                            Cr_Vszs = 1
                        Case "4:1:1"
                            Y_Hszs = 4
                            Y_Vszs = 1
                            Cb_Hszs = 1
                            Cb_Vszs = 1
                            Cr_Hszs = 1
                            Cr_Vszs = 1
                    End Select

                    ' These parameters are used only when CBCS is checked. Otherwise the quality
                    ' alone goes to SaveJPGWithCompressionSetting.
                    param = New CompressionParameters With {.Subsampling = Subsampling.Default, .YHSamp = Y_Hszs, .YVSamp = Y_Vszs, .CbHSamp = Cb_Hszs, .CbVSamp = Cb_Vszs, .CrHSamp = Cr_Hszs, .CrVSamp = Cr_Vszs, .Quality = resz, .SmoothingFactor = 0, .SimpleProgressive = False}
                    If CBCS.Checked = True Then
                        Dim jp As New JpegHelper
                        jp.save(newImage, fp, param)
                    Else
                        SaveJPGWithCompressionSetting(newImage, fp, resz)
                    End If


                    ' Whichever encoder ran, the size shown is the length of the file just written
                    ' to fp.
                    Dim fi As New System.IO.FileInfo(fp)
                    j = fi.Length
                    ' Sets quality only so the label prints the level that was used.
                    quality = resz
                    ff.PictureBox1.Image = Image.FromFile(fp)
                    Dim sizeKB As Integer = j / 1024
                    Dim fileName As String = Path.GetFileName(imgFile)
                    ff.Text = "画像確認 [ " & fileName & " ] "
                    ff.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                    ff.Label2.Text = "オリジナル画像サイズ：" & Str(sizeW) & "×" & Str(sizeH)
                    ff.Label3.Text = "ファイルサイズ：" & Str(sizeKB) & "KB  保存品質：" & Str(quality) & exifLabel
                    ff.Label5.Text = "クロマサブサンプリング：" & chroma
                    ff.ShowDialog()
                    ' Disposed before DeleteFile for the same file-lock reason as in the
                    ' size-limit path.
                    ff.PictureBox1.Image.Dispose()
                    newImage.Dispose()
                    ff.Dispose()
                    My.Computer.FileSystem.DeleteFile(fp)
                End If

            Else
                ' Non-JPEG preview: the bitmap is shown as drawn, with no encoding, no Exif copy
                ' and no file-size or chroma labels. It is disposed only after the modal dialog
                ' closes, because the PictureBox shows it directly.
                ff.PictureBox1.Image = newImage
                Dim fileName As String = Path.GetFileName(imgFile)
                ff.Text = "画像確認 [ " & fileName & " ] "
                ff.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                ff.Label2.Text = "オリジナル画像サイズ：" & Str(sizeW) & "×" & Str(sizeH)
                ff.ShowDialog()
                newImage.Dispose()
                srcBmp.Dispose()
                ff.Dispose()
            End If
        Else
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
        End If

    End Sub

    ''' <summary>
    ''' Shows the copy cursor only when the drag carries files. No files are read here, and any
    ''' other data gets no drop effect.
    ''' </summary>
    Private Sub ListBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
End Class
