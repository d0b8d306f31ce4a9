' Option Compare Text makes string comparisons in this file ignore case, including the Select Case
' on CBhdq.Text. The Kakunin click handler checks the size settings for whichever radio buttons
' are checked and loads the file selected in the list. It works out a target width and height,
' draws a resized bitmap and shows it in a File_Kakunin preview dialog. For JPEG output, the
' bitmap is first encoded to a temp file so the preview shows the compressed result. Quality
' either steps down from 100 until the file is under a size limit, or is fixed, with optional
' chroma subsampling through BitMiracle LibJpeg. The handler writes the form fields listIndex,
' m_sizeW, m_sizeH and canceled, and reads m_Hokan for interpolation.
Option Compare Text

Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Work runs in a fixed order: input checks, file lookup, sizing, drawing, then one of three
    ''' preview paths. These are JPEG with a size limit, JPEG at a set quality, or the in-memory
    ''' bitmap for other formats.
    ''' </summary>
    Private Sub Kakunin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kakunin.Click

        'HDQクロマサブサンプリングを選択されていたら
        Dim HDQ As String
        ' HDQ only feeds the preview label. When CBCS is off, the label reads "4:2:0" whatever
        ' CBhdq shows.
        If CBCS.Checked = True Then
            HDQ = CBhdq.Text
        Else
            HDQ = "4:2:0"
        End If

        Dim jpegsize As Integer
        Dim sizeKB As Integer
        Dim quality As Integer
        Dim comment As String = ""

        ' In the first fixed-size mode, each side must be numeric and nonzero before tab 1 copies
        ' it into m_sizeW and m_sizeH.
        If RBF.Checked = True Then
            If Not IsNumeric(Txt_W.Text) Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            ' The text is converted to a number for this comparison, so the number check above must
            ' stay first. Converting empty or other text that is no number throws.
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

        ' The same two checks apply to the second fixed-size pair.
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
            ' Text that is no number, or one that rounds below 1 (such as "00" or "0.4"), would fail
            ' to convert or give a side of 0 below.
            If Not IsNumeric(TxtFree.Text) OrElse CInt(TxtFree.Text) < 1 Then
                MsgBox("横サイズ優先に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
        End If
        ' The same rule covers height priority, long side, short side and percent, and the B and C
        ' copies below. Only checked radio buttons are tested, so the text of unchecked modes may
        ' hold anything.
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

        ' The index comes from ListBox1 or ListBox2 depending on Cpass, but the path is always
        ' read from ListBox1 at that index, so the two lists must stay index-aligned.
        If Cpass.Checked = True Then
            listIndex = ListBox1.SelectedIndex
        Else
            listIndex = ListBox2.SelectedIndex
        End If

        ' SelectedIndex is -1 when nothing is selected.
        If listIndex = -1 Then
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor


        'ファイルが存在していることを確認する
        Dim f As String = ListBox1.Items(listIndex)
        ' A missing file sets the shared canceled flag before leaving. No bitmap has been opened
        ' yet at this point.
        If File.Exists(f) = False Then
            MsgBox("' " & f & "' は存在しません。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
            canceled = True
            Exit Sub
        End If

        Dim srcBmp As System.Drawing.Bitmap
        ' srcBmp stays open through drawing and the EXIF copy. The JPEG path disposes it once its
        ' property items are copied; otherwise it is disposed at the end.
        srcBmp = New Bitmap(f)

        ' Width and height are read from a separate load through PB1, whose image is disposed
        ' right after.
        PB1.Image = Image.FromFile(f)
        Dim srcW As Integer
        srcW = PB1.Image.Size.Width
        Dim srcH As Integer
        srcH = PB1.Image.Size.Height
        PB1.Image.Dispose()

        Dim aspect As Double
        ' Height over width as a Double, e.g. 3000×2000 gives 0.6667 and 2000×3000 gives 1.5.
        ' Above 1 means portrait.
        aspect = srcH / srcW

        ' On tab 0 each checked preset sets a fixed pair. If no preset radio is checked, m_sizeW
        ' and m_sizeH keep whatever values they held before.
        If TabC.SelectedIndex = 0 Then
            If RBMoto.Checked = True Then
                m_sizeW = srcW
                ' Equals srcH apart from rounding of the ratio.
                m_sizeH = srcW * aspect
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

        ' On tab 1 the text boxes are converted to numbers on assignment, relying on the checks at
        ' the top of the method.
        If TabC.SelectedIndex = 1 Then
            If RBF.Checked = True Then
                m_sizeW = Txt_W.Text
                m_sizeH = Txt_H.Text
            End If
            If RBFB.Checked = True Then
                m_sizeW = Txt_WB.Text
                m_sizeH = Txt_HB.Text
            End If
            ' Width priority keeps the ratio: height = width × aspect, e.g. 800 on a 3000×2000
            ' source gives about 533.
            If RBFree.Checked = True Then
                m_sizeW = TxtFree.Text
                m_sizeH = m_sizeW * aspect
            End If
            If RBFreeB.Checked = True Then
                m_sizeW = TxtFreeB.Text
                m_sizeH = m_sizeW * aspect
            End If
            If RBFreeC.Checked = True Then
                m_sizeW = TxtFreeC.Text
                m_sizeH = m_sizeW * aspect
            End If
            ' Height priority: width = height ÷ aspect, e.g. 600 on a 3000×2000 source gives 600 ÷
            ' 0.6667 = 900.
            If RBFree2.Checked = True Then
                m_sizeH = TxtFree2.Text
                m_sizeW = m_sizeH / aspect
            End If
            If RBFree2B.Checked = True Then
                m_sizeH = TxtFree2B.Text
                m_sizeW = m_sizeH / aspect
            End If
            If RBFree2C.Checked = True Then
                m_sizeH = TxtFree2C.Text
                m_sizeW = m_sizeH / aspect
            End If
            ' Long side: for portrait (aspect > 1) the value becomes the height, otherwise the
            ' width, squares included. E.g. 1200 on 2000×3000 gives H 1200, W 800.
            If RBFree3.Checked = True Then
                If aspect > 1 Then
                    m_sizeH = TxtFree3.Text
                    m_sizeW = m_sizeH / aspect
                ElseIf aspect <= 1 Then
                    m_sizeW = TxtFree3.Text
                    m_sizeH = m_sizeW * aspect
                End If
            End If
            If RBFree3B.Checked = True Then
                If aspect > 1 Then
                    m_sizeH = TxtFree3B.Text
                    m_sizeW = m_sizeH / aspect
                ElseIf aspect <= 1 Then
                    m_sizeW = TxtFree3B.Text
                    m_sizeH = m_sizeW * aspect
                End If
            End If
            If RBFree3C.Checked = True Then
                If aspect > 1 Then
                    m_sizeH = TxtFree3C.Text
                    m_sizeW = m_sizeH / aspect
                ElseIf aspect <= 1 Then
                    m_sizeW = TxtFree3C.Text
                    m_sizeH = m_sizeW * aspect
                End If
            End If
            ' Short side is the mirror case: for landscape or square the value becomes the height.
            ' E.g. 600 on 3000×2000 gives H 600, W 900.
            If RBFree4.Checked = True Then
                If aspect > 1 Then
                    m_sizeW = TxtFree4.Text
                    m_sizeH = m_sizeW * aspect
                ElseIf aspect <= 1 Then
                    m_sizeH = TxtFree4.Text
                    m_sizeW = m_sizeH / aspect
                End If
            End If
            If RBFree4B.Checked = True Then
                If aspect > 1 Then
                    m_sizeW = TxtFree4B.Text
                    m_sizeH = m_sizeW * aspect
                ElseIf aspect <= 1 Then
                    m_sizeH = TxtFree4B.Text
                    m_sizeW = m_sizeH / aspect
                End If
            End If
            If RBFree4C.Checked = True Then
                If aspect > 1 Then
                    m_sizeW = TxtFree4C.Text
                    m_sizeH = m_sizeW * aspect
                ElseIf aspect <= 1 Then
                    m_sizeH = TxtFree4C.Text
                    m_sizeW = m_sizeH / aspect
                End If
            End If
            ' Percent scales both source sides, e.g. 50 on 3000×2000 gives 1500×1000.
            If RBPer.Checked = True Then
                m_sizeW = srcW * CInt(TxtPer.Text) * 0.01
                m_sizeH = srcH * CInt(TxtPer.Text) * 0.01
            End If
            If RBPerB.Checked = True Then
                m_sizeW = srcW * CInt(TxtPerB.Text) * 0.01
                m_sizeH = srcH * CInt(TxtPerB.Text) * 0.01
            End If
            If RBPerC.Checked = True Then
                m_sizeW = srcW * CInt(TxtPerC.Text) * 0.01
                m_sizeH = srcH * CInt(TxtPerC.Text) * 0.01
            End If
        End If

        Dim resizeImage As Bitmap
        ' Bitmap throws ArgumentException if either side is below 1, which the earlier checks
        ' guard for the text-driven modes.
        resizeImage = New Bitmap(m_sizeW, m_sizeH)

        Dim g As Graphics = Graphics.FromImage(resizeImage)

        ' Without CBBEST the source is drawn straight onto the target with m_Hokan interpolation,
        ' and the jump skips the edge-padding steps.
        If CBBEST.Checked = False Then

            '補間方法を指定する
            g.InterpolationMode = m_Hokan
            g.PixelOffsetMode = PixelOffsetMode.HighQuality

            g.DrawImage(srcBmp, 0, 0, m_sizeW, m_sizeH)

            g.Dispose()

            GoTo AA
        End If

        ' With CBBEST the source is tiled 3×3 with TileFlipXY, so the middle tile is ringed by
        ' mirrored copies. Interpolation at the borders then samples image pixels rather than the
        ' empty area outside the bitmap. bmpnew holds nine times the source pixels.
        g.InterpolationMode = m_Hokan

        Dim bmpnew As Bitmap
        bmpnew = New Bitmap(srcBmp.Width * 3, srcBmp.Height * 3)

        Dim g2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmpnew)
        Dim tBrush As New TextureBrush(srcBmp, WrapMode.TileFlipXY)

        g2.FillRectangle(tBrush, New Rectangle(0, 0, srcBmp.Width * 3, srcBmp.Height * 3))

        g.PixelOffsetMode = PixelOffsetMode.HighQuality
        ' Drawing at triple size shifted by minus one target width and height puts the middle tile
        ' exactly on the target. E.g. for 800×533 the 2400×1599 draw starts at (-800,-533).
        g.DrawImage(bmpnew, -m_sizeW, -m_sizeH, m_sizeW * 3, m_sizeH * 3)
        g2.Dispose()
        tBrush.Dispose()
        bmpnew.Dispose()


        ' With TileFlipXY the middle tile of a 3×3 grid is flipped both ways, so flipping the
        ' result on both axes restores the original orientation.
        resizeImage.RotateFlip(RotateFlipType.RotateNoneFlipXY)

        g.Dispose()

AA:

        ' The preview dialog; its PictureBox1 and labels are filled on each of the three paths
        ' below.
        Dim Fkak As New File_Kakunin

        If RBJpg.Checked = True Then

            ' Each source property item is copied onto resizeImage as it stands. The comment text
            ' set here is appended to Label3 on the JPEG paths.
            If CBExif.Checked = True Then

                comment = "  Exif継承：ON"

                'EXIFを継承する場合
                Dim pi As PropertyItem
                For Each pi In srcBmp.PropertyItems
                    resizeImage.SetPropertyItem(pi)
                Next

            Else

                comment = "  Exif継承：OFF"

            End If

            ' When custom chroma subsampling is on, the label always reports EXIF off, whatever
            ' CBExif says.
            If CBCS.Checked = True Then

                comment = "  Exif継承：OFF"

            End If
            ' Only resizeImage is used from here on in the JPEG branch, so the source is released
            ' before encoding.
            srcBmp.Dispose()

            ' ********************************************************************************************************************************************
            'ファイルサイズ指定があった場合の処理
            ' ********************************************************************************************************************************************

            If CB_SIZE.Checked = True Then

                ' The literal "0" is rejected first. IsNumeric then guards the multiplication
                ' below, which converts the text.
                If Txt_Size.Text = "0" Then
                    MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                    Exit Sub
                End If

                If Not IsNumeric(Txt_Size.Text) Then
                    MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                    Exit Sub
                End If

                Dim size_ookisa As Integer
                ' Kilobytes to bytes, e.g. 200 gives 204800.
                size_ookisa = Txt_Size.Text * 1024

                Dim tempPath As String = System.IO.Path.GetTempPath

                Dim file_temp As String
                file_temp = "RCKP_Tmp.jpg"
                Dim file_temp_path As String
                ' Both JPEG branches write to this same fixed temp name and delete it after the
                ' dialog closes.
                file_temp_path = tempPath & "\" & file_temp

                ' Starting at 101 makes the first pass through the loop encode at 100.
                quality = 101

' Each pass rewrites the whole temp file at one step lower quality and measures it, so up to 100
' encodes can run.
Chiisaku:

                quality = quality - 1

                'コントロールに画像を指定する
                SaveJPGWithCompressionSetting(resizeImage, file_temp_path, quality)

                Dim fi As New System.IO.FileInfo(file_temp_path)
                jpegsize = fi.Length

                ' Quality 1 is the floor: the loop stops there even if the file is still over the
                ' limit, so the shown size may exceed the target.
                If quality = 1 Then
                    GoTo Sakuin
                End If

                ' The size must be strictly below the limit. E.g. with a 204800-byte limit, a
                ' 204800-byte file still triggers another, lower-quality pass.
                If jpegsize < size_ookisa Then
                    GoTo Sakuin
                Else
                    GoTo Chiisaku
                End If
Sakuin:

                'コントロールに画像を指定する
                Fkak.PictureBox1.Image = Image.FromFile(file_temp_path)

                ' CInt rounds halves to even, e.g. 204288 bytes is 199.5 KB and shows as 200.
                sizeKB = CInt(jpegsize / 1024)

                Dim file_moto_nasi As String
                file_moto_nasi = IO.Path.GetFileName(f)
                Fkak.Text = "画像確認 [ " & file_moto_nasi & " ] "

                'ラベルに縦横サイズを表示
                Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                ' Str pads non-negative numbers with a leading space, so these labels read like "［
                ' 800× 533］".
                Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(srcW) & "×" & Str(srcH)
                Fkak.Label3.Text = "ファイルサイズ：" & Str(sizeKB) & "KB  保存品質：" & Str(quality) & comment

                'HDQ
                Fkak.Label5.Text = "クロマサブサンプリング：" & HDQ

                ' ShowDialog blocks until the preview closes. Image.FromFile keeps the temp file
                ' locked, so its image must be disposed before DeleteFile or the delete fails.
                Fkak.ShowDialog()
                Fkak.PictureBox1.Image.Dispose()
                resizeImage.Dispose()
                Fkak.Dispose()
                My.Computer.FileSystem.DeleteFile(file_temp_path)

                Exit Sub

            End If

            ' ********************************************************************************************************************************************
            'ファイルサイズ指定がない場合の処理
            ' ********************************************************************************************************************************************

            Dim tempPath2 As String = System.IO.Path.GetTempPath

            Dim file_temp2 As String
            file_temp2 = "RCKP_Tmp.jpg"

            Dim file_temp_path2 As String
            file_temp_path2 = tempPath2 & "\" & file_temp2

            ' Quality for this path comes straight from the CBcl text, with no range check here.
            quality = CBcl.Text

            '-------------------------------------------------
            '　メモリに占める割合
            '　２メガ　　　54％　　　27MB
            '　８メガ　　　23％　　　46MB
            '-------------------------------------------------

            Dim param As Object

            Dim _YHSamp As Integer
            Dim _YVSamp As Integer
            Dim _CbHSamp As Integer
            Dim _CbVSamp As Integer
            Dim _CrHSamp As Integer
            Dim _CrVSamp As Integer

            ' Maps the chosen ratio to per-component sampling factors, e.g. "4:2:2" gives luma 2×1
            ' against chroma 1×1. Any other text, such as "4:2:0", leaves all six factors at 0.
            Select Case CBhdq.Text

                Case "4:4:4"
                    _YHSamp = 1
                    _YVSamp = 1
                    _CbHSamp = 1
                    _CbVSamp = 1
                    _CrHSamp = 1
                    _CrVSamp = 1

                Case "4:2:2"
                    _YHSamp = 2
                    _YVSamp = 1
                    _CbHSamp = 1
                    _CbVSamp = 1
                    _CrHSamp = 1
                    _CrVSamp = 1

                Case "4:1:1"
                    _YHSamp = 4
                    _YVSamp = 1
                    _CbHSamp = 1
                    _CbVSamp = 1
                    _CrHSamp = 1
                    _CrVSamp = 1

            End Select

            ' param is built in every case but is passed on only when CBCS is checked.
            param = New BitMiracle.LibJpeg.CompressionParameters() With {
            .Subsampling = BitMiracle.LibJpeg.Subsampling.Ratio420,
            .YHSamp = _YHSamp, _
            .YVSamp = _YVSamp, _
            .CbHSamp = _CbHSamp, _
            .CbVSamp = _CbVSamp, _
            .CrHSamp = _CrHSamp, _
            .CrVSamp = _CrVSamp, _
            .Quality = quality, _
            .SmoothingFactor = 0, _
            .SimpleProgressive = False _
                    }

            'コントロールに画像を指定する
            If CBCS.Checked = True Then

                Dim jp As New BitMiracle.LibJpeg.JpegHelper
                jp.save(resizeImage, file_temp_path2, param)

            Else
                ' Without custom subsampling only the quality value is handed to the encoder.
                SaveJPGWithCompressionSetting(resizeImage, file_temp_path2, quality)
            End If

            ' The size comes from the written file, so the label shows the real encoded size at
            ' this quality.
            Dim fi2 As New System.IO.FileInfo(file_temp_path2)
            jpegsize = fi2.Length

            'コントロールに画像を指定する
            Fkak.PictureBox1.Image = Image.FromFile(file_temp_path2)

            sizeKB = CInt(jpegsize / 1024)

            Dim file_moto_nasi2 As String
            file_moto_nasi2 = IO.Path.GetFileName(f)
            Fkak.Text = "画像確認 [ " & file_moto_nasi2 & " ] "

            'ラベルに縦横サイズを表示
            Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
            Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(srcW) & "×" & Str(srcH)
            Fkak.Label3.Text = "ファイルサイズ：" & Str(sizeKB) & "KB  保存品質：" & Str(quality) & comment

            'HDQ
            Fkak.Label5.Text = "クロマサブサンプリング：" & HDQ

            Fkak.ShowDialog()
            ' The same order applies as in the size-limit branch: release the locked image, then
            ' the bitmap and dialog, then delete the temp file.
            Fkak.PictureBox1.Image.Dispose()
            resizeImage.Dispose()
            Fkak.Dispose()
            My.Computer.FileSystem.DeleteFile(file_temp_path2)

            Exit Sub

        End If

        'コントロールに画像を指定する
        Fkak.PictureBox1.Image = resizeImage

        ' For non-JPEG output the in-memory bitmap is shown directly and no file is written.
        ' Label3 and Label5 are left unset, and srcBmp is disposed here since the JPEG branch did
        ' not run.
        Dim file_moto_nasi3 As String
        file_moto_nasi3 = IO.Path.GetFileName(f)
        Fkak.Text = "画像確認 [ " & file_moto_nasi3 & " ] "

        'ラベルに縦横サイズを表示
        Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
        Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(srcW) & "×" & Str(srcH)
        Fkak.ShowDialog()
        resizeImage.Dispose()
        srcBmp.Dispose()
        Fkak.Dispose()

    End Sub

End Class
