' Shows resize previews for the image selected in the list. The first handler checks the size
' inputs of whichever option is checked and works out a target width and height from the source's
' proportions. It then redraws the image at that size. For JPEG output it saves the result to a
' temporary file so the preview can report the real file size, quality and chroma subsampling, and
' deletes that file after the dialog closes. A second handler shows a fixed 180-pixel-high
' preview, and a third links a text box's Enabled state to a check box. The handlers share form
' fields for the list index, the target size and the interpolation mode.
Option Compare Text
Option Explicit On
Imports System.IO
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Text
Imports BitMiracle.LibJpeg

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Builds one preview of the selected image at the chosen output size and shows it in a modal
    ''' File_Kakunin dialog. Nothing is written to the source file; any JPEG made for measuring goes
    ''' to the temp folder and is removed again.
    ''' </summary>
    Private Sub リサイズ確認ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles リサイズ確認ToolStripMenuItem.Click

        Dim jpgCS As String

        ' jpgCS is used only for the subsampling label at the end. When CBCS is off, the label
        ' reads 4:2:0 whatever CBhdq holds.
        If CBCS.Checked = True Then
            jpgCS = CBhdq.Text
        Else
            jpgCS = "4:2:0"
        End If

        Dim fileLen As Integer
        Dim saveQ As Integer
        Dim saveExif As String = ""

        ' Only the option that is checked has its text boxes validated, so the boxes of unchecked
        ' options may hold anything without blocking the preview.
        If RBF.Checked = True Then
            If Not IsNumeric(Txt_W.Text) Then
                MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            ' The number check above must come first. Comparing "" or other text that is no
            ' number with the number 0 would fail converting the text rather than return False.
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
            ' Text that is no number, or that rounds below 1 ("00", "0.4"), is rejected here, as
            ' the sizes below convert it to a whole number.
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

        ' The percentage is applied to both sides later, so only whole values of 1 or more get
        ' through.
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

        ' The index comes from ListBox1 or ListBox2 depending on Cpass, but the path below is
        ' always read from ListBox1 at that index.
        If Cpass.Checked = True Then
            listIndex = ListBox1.SelectedIndex
        Else
            listIndex = ListBox2.SelectedIndex
        End If

        If listIndex <> -1 Then
            Cursor.Current = Cursors.WaitCursor
            Dim imgFile As String = ListBox1.Items.Item(listIndex)

            ' A missing file sets canceled before leaving, so callers that check that field can
            ' stop.
            If System.IO.File.Exists(imgFile) = False Then
                MsgBox("' " & imgFile & "' は存在しません。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                canceled = True
                Exit Sub
            End If
            ' Bmp is the drawing source and the donor of Exif property items. It stays alive until
            ' one of the branches below disposes it.
            Dim Bmp As New Bitmap(imgFile) 'ビットマップデータ作成

            ' The size is read from a second load that is disposed at once, so PB1 is not left
            ' holding the file.
            Me.PB1.Image = Image.FromFile(imgFile)

            Dim Hr As Integer = PB1.Image.Size.Width
            Dim Tk As Integer = PB1.Image.Size.Height
            Me.PB1.Image.Dispose()
            ' Bex is height over width. For example, 4000×3000 gives 0.75, and a value above 1
            ' means the image is taller than wide.
            Dim Bex As Double = Tk / Hr
            ' The first tab gives fixed width and height pairs that ignore the source's
            ' proportions. The exception is RBMoto, where Hr * Bex gives back the original height.
            If TabC.SelectedIndex = 0 Then
                If RBMoto.Checked = True Then
                    m_sizeW = Hr
                    m_sizeH = Hr * Bex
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
            If TabC.SelectedIndex = 1 Then
                If RBF.Checked = True Then
                    m_sizeW = Txt_W.Text
                    m_sizeH = Txt_H.Text
                End If
                If RBFB.Checked = True Then
                    m_sizeW = Txt_WB.Text
                    m_sizeH = Txt_HB.Text
                End If
                ' Width is given and height follows the ratio. For a 4000×3000 source with 800
                ' entered, 800 * 0.75 gives a height of 600.
                If RBFree.Checked = True Then
                    m_sizeW = TxtFree.Text
                    m_sizeH = m_sizeW * Bex
                End If
                If RBFreeB.Checked = True Then
                    m_sizeW = TxtFreeB.Text
                    m_sizeH = m_sizeW * Bex
                End If
                If RBFreeC.Checked = True Then
                    m_sizeW = TxtFreeC.Text
                    m_sizeH = m_sizeW * Bex
                End If

                ' Height is given and width follows. For the same source with 600 entered, 600 /
                ' 0.75 gives a width of 800.
                If RBFree2.Checked = True Then
                    m_sizeH = TxtFree2.Text
                    m_sizeW = m_sizeH / Bex
                End If
                If RBFree2B.Checked = True Then
                    m_sizeH = TxtFree2B.Text
                    m_sizeW = m_sizeH / Bex
                End If
                If RBFree2C.Checked = True Then
                    m_sizeH = TxtFree2C.Text
                    m_sizeW = m_sizeH / Bex
                End If
                ' The value goes to the longer side. For a 3000×4000 source (Bex about 1.333) with
                ' 1000 entered, height is 1000 and width 750. A square source (Bex = 1) takes the
                ' width branch, and both sides come out equal.
                If RBFree3.Checked = True Then
                    Select Case Bex
                        Case Is > 1
                            m_sizeH = TxtFree3.Text
                            m_sizeW = m_sizeH / Bex
                        Case Is <= 1
                            m_sizeW = TxtFree3.Text
                            m_sizeH = m_sizeW * Bex
                    End Select
                End If
                If RBFree3B.Checked = True Then
                    Select Case Bex
                        Case Is > 1
                            m_sizeH = TxtFree3B.Text
                            m_sizeW = m_sizeH / Bex
                        Case Is <= 1
                            m_sizeW = TxtFree3B.Text
                            m_sizeH = m_sizeW * Bex
                    End Select
                End If
                If RBFree3C.Checked = True Then
                    Select Case Bex
                        Case Is > 1
                            m_sizeH = TxtFree3C.Text
                            m_sizeW = m_sizeH / Bex
                        Case Is <= 1
                            m_sizeW = TxtFree3C.Text
                            m_sizeH = m_sizeW * Bex
                    End Select
                End If
                ' The value goes to the shorter side, the reverse of the long-side options. For a
                ' 3000×4000 source with 600 entered, width is 600 and height 800.
                If RBFree4.Checked = True Then
                    Select Case Bex
                        Case Is > 1
                            m_sizeW = TxtFree4.Text
                            m_sizeH = m_sizeW * Bex
                        Case Is <= 1
                            m_sizeH = TxtFree4.Text
                            m_sizeW = m_sizeH / Bex
                    End Select
                End If
                If RBFree4B.Checked = True Then
                    Select Case Bex
                        Case Is > 1
                            m_sizeW = TxtFree4B.Text
                            m_sizeH = m_sizeW * Bex
                        Case Is <= 1
                            m_sizeH = TxtFree4B.Text
                            m_sizeW = m_sizeH / Bex
                    End Select
                End If
                If RBFree4C.Checked = True Then
                    Select Case Bex
                        Case Is > 1
                            m_sizeW = TxtFree4C.Text
                            m_sizeH = m_sizeW * Bex
                        Case Is <= 1
                            m_sizeH = TxtFree4C.Text
                            m_sizeW = m_sizeH / Bex
                    End Select
                End If
                ' Both sides scale by the same percentage. For a 4000×3000 source at 25, the
                ' result is 1000×750.
                If RBPer.Checked = True Then
                    m_sizeW = Hr * CInt(TxtPer.Text) * 0.01
                    m_sizeH = Tk * CInt(TxtPer.Text) * 0.01
                End If
                If RBPerB.Checked = True Then
                    m_sizeW = Hr * CInt(TxtPerB.Text) * 0.01
                    m_sizeH = Tk * CInt(TxtPerB.Text) * 0.01
                End If
                If RBPerC.Checked = True Then
                    m_sizeW = Hr * CInt(TxtPerC.Text) * 0.01
                    m_sizeH = Tk * CInt(TxtPerC.Text) * 0.01
                End If
            End If
            ' If TabC is on neither tab, m_sizeW and m_sizeH keep whatever an earlier call left in
            ' them.
            Dim Bm2 As New Bitmap(m_sizeW, m_sizeH)
            Dim g As Graphics = Graphics.FromImage(Bm2)

            ' Plain path: the whole source is scaled straight into Bm2 with the interpolation mode
            ' held in m_Hokan.
            If CBBEST.Checked = False Then
                g.InterpolationMode = m_Hokan
                g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                g.DrawImage(Bmp, 0, 0, m_sizeW, m_sizeH) '描画
                g.Dispose() 'メモリ開放
            Else
                g.InterpolationMode = m_Hokan
                ' Bound holds a 3×3 grid of the source, with alternate tiles mirrored by
                ' TileFlipXY. The edge pixels of the middle copy therefore have mirrored
                ' neighbours to interpolate with, rather than empty area.
                Dim Bound As New Bitmap(Bmp.Width * 3, Bmp.Height * 3)
                Dim Gb As Graphics = Graphics.FromImage(Bound)
                Dim tb As New TextureBrush(Bmp, Drawing2D.WrapMode.TileFlipXY)
                Gb.FillRectangle(tb, New Rectangle(0, 0, Bmp.Width * 3, Bmp.Height * 3))
                g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                ' Each tile is scaled to m_sizeW×m_sizeH, and shifting by one tile to the left and
                ' up lays the middle tile exactly over Bm2.
                g.DrawImage(Bound, m_sizeW * -1, m_sizeH * -1, m_sizeW * 3, m_sizeH * 3) '描画
                Gb.Dispose()
                tb.Dispose()
                Bound.Dispose()
                ' With TileFlipXY, the middle tile of the grid is mirrored on both axes. Flipping
                ' Bm2 on both axes after drawing restores the source's orientation.
                Bm2.RotateFlip(RotateFlipType.RotateNoneFlipXY)
                ' Only this path also puts the result into PicDest.
                Me.PicDest.Image = Bm2
                g.Dispose() 'メモリ開放
            End If
            Dim Fkak As New File_Kakunin()

            If RBJpg.Checked Then
                ' Property items must be copied before Bmp is disposed a few lines below.
                If CBExif.Checked Then
                    saveExif = "  Exif継承：ON"
                    For Each pi As PropertyItem In Bmp.PropertyItems
                        Bm2.SetPropertyItem(pi)
                    Next
                Else
                    saveExif = "  Exif継承：OFF"
                End If
                ' When CBCS is checked, the label reports Exif as OFF whatever CBExif says.
                If CBCS.Checked Then
                    saveExif = "  Exif継承：OFF"
                End If
                Bmp.Dispose()
                ' The target-size path ends in Exit Sub. It always saves through
                ' SaveJPGWithCompressionSetting, so the CBcl quality and the custom subsampling
                ' below are not used there.
                If CB_SIZE.Checked = True Then
                    ' The literal "0" is rejected first. Any other text that is not a number is
                    ' caught by the IsNumeric check.
                    If Txt_Size.Text = "0" Then
                        MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                        Exit Sub
                    End If
                    If Not IsNumeric(Txt_Size.Text) Then
                        MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                        Exit Sub
                    End If
                    ' The size is entered in kilobytes and compared in bytes, so 150 becomes
                    ' 153600.
                    Dim Fsize As Integer = CDbl(Txt_Size.Text) * 1024
                    ' テンポラリディレクトリを取得する
                    Dim tmp As String = System.IO.Path.GetTempPath()

                    ' ファイル名とテンポラリディレクトリのパスを結合する
                    Dim fileName As String = "RCKP_Tmp.jpg"
                    Dim filePath As String = tmp & "\" & fileName
                    Dim i As Integer
                    ' Starting at 101 makes the first pass save at quality 100. Each pass
                    ' overwrites the same temp file and reads its new length, stepping quality
                    ' down by one until the file is smaller than Fsize. For example, if quality
                    ' 100 gives 300000 bytes against a 204800-byte target, the loop keeps going
                    ' until a pass comes in under the target.
                    i = 101
                    Do
                        i = i - 1
                        SaveJPGWithCompressionSetting(Bm2, filePath, i)
                        Dim fi As New System.IO.FileInfo(filePath)
                        fileLen = fi.Length
                        ' Quality 1 is the floor. The loop stops there even if the file is still
                        ' too large, so saveQ can be 1 with a size above the target.
                        If i = 1 Then
                            Exit Do
                        End If
                    Loop While fileLen >= Fsize
                    ' Image.FromFile keeps the temp file open until that image is disposed. That
                    ' is why the dispose comes before DeleteFile.
                    Fkak.PictureBox1.Image = Image.FromFile(filePath)
                    ' The length is converted to whole kilobytes with rounding, so 153000 bytes
                    ' shows as 149.
                    Dim FlenS As Integer = fileLen / 1024
                    saveQ = i
                    ' ファイル名取得'
                    Dim shownName As String = System.IO.Path.GetFileName(imgFile)
                    Fkak.Text = "画像確認 [ " & shownName & " ] "
                    Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                    Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(Hr) & "×" & Str(Tk)
                    Fkak.Label3.Text = "ファイルサイズ：" & Str(FlenS) & "KB" & "  保存品質：" & Str(saveQ) & saveExif
                    Fkak.Label5.Text = "クロマサブサンプリング：" & jpgCS
                    ' ShowDialog blocks until the dialog closes. Only after that are the image,
                    ' the bitmap and the temp file released.
                    Fkak.ShowDialog()
                    Fkak.PictureBox1.Image.Dispose()
                    Bm2.Dispose()
                    Fkak.Dispose()
                    ' ファイルを削除
                    My.Computer.FileSystem.DeleteFile(filePath)
                    Exit Sub
                End If

                Dim tmp2 As String = System.IO.Path.GetTempPath()

                ' ファイル名とテンポラリディレクトリのパスを結合する
                Dim fileName2 As String = "RCKP_Tmp.jpg"
                Dim filePath2 As String = tmp2 & "\" & fileName2

                Dim sval As Integer
                ' The CBcl text is converted to an Integer and used as the quality for either
                ' encoder below.
                sval = CBcl.Text

                Dim sa As Integer '水平
                Dim sb As Integer '垂直
                Dim sc As Integer '水平
                Dim sd As Integer '垂直
                Dim se As Integer '水平
                Dim sf As Integer '垂直


                ' These are JPEG sampling factors for Y, Cb and Cr. A Y horizontal factor of 2 or
                ' 4 against chroma factors of 1 keeps a half or a quarter of the horizontal colour
                ' resolution. Any other CBhdq text leaves all six at zero.
                Select Case CBhdq.Text
                    Case "4:4:4" '水平'垂直'水平'垂直'水平'垂直
                        sa = 1 : sb = 1 : sc = 1 : sd = 1 : se = 1 : sf = 1
                    Case "4:2:2" '水平'垂直'水平'垂直'水平'垂直
                        sa = 2 : sb = 1 : sc = 1 : sd = 1 : se = 1 : sf = 1
                    Case "4:1:1" '水平'垂直'水平'垂直'水平'垂直
                        sa = 4 : sb = 1 : sc = 1 : sd = 1 : se = 1 : sf = 1
                    Case Else
                End Select

                ' Custom subsampling applies the six factors as set. A SmoothingFactor of 0 and
                ' SimpleProgressive False make a non-progressive, unsmoothed file.
                Dim _sampleParam = New CompressionParameters() With {
        .Subsampling = BitMiracle.LibJpeg.Subsampling.Custom,
        .YHSamp = sa,
        .YVSamp = sb,
        .CbHSamp = sc,
        .CbVSamp = sd,
        .CrHSamp = se,
        .CrVSamp = sf,
        .Quality = sval,
        .SmoothingFactor = 0,
        .SimpleProgressive = False
    }

                ' _sampleParam only takes effect through JpegHelper. Without CBCS, only sval
                ' reaches the encoder.
                If CBCS.Checked Then
                    Dim jh As New JpegHelper()
                    jh.save(Bm2, filePath2, _sampleParam)
                Else
                    SaveJPGWithCompressionSetting(Bm2, filePath2, sval)
                End If

                ' The size shown is read back from the saved file, so it matches what the chosen
                ' encoder produced.
                Dim fi1 As New System.IO.FileInfo(filePath2)
                fileLen = fi1.Length
                saveQ = sval
                Fkak.PictureBox1.Image = Image.FromFile(filePath2)
                Dim Flen As Integer = fileLen / 1024
                ' ファイル名取得'
                Dim sFNAM As String = System.IO.Path.GetFileName(imgFile)
                Fkak.Text = "画像確認 [ " & sFNAM & " ] "
                Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(Hr) & "×" & Str(Tk)
                Fkak.Label3.Text = "ファイルサイズ：" & Str(Flen) & "KB" & "  保存品質：" & Str(saveQ) & saveExif
                Fkak.Label5.Text = "クロマサブサンプリング：" & jpgCS
                Fkak.ShowDialog()
                Fkak.PictureBox1.Image.Dispose()
                Bm2.Dispose()
                Fkak.Dispose()
                ' ファイルを削除
                My.Computer.FileSystem.DeleteFile(filePath2)
            Else
                ' Non-JPEG output is shown straight from memory. No file is written, and the size
                ' and quality labels are left unset.
                Fkak.PictureBox1.Image = Bm2
                ' ファイル名取得'
                Dim sFNAM As String = System.IO.Path.GetFileName(imgFile)
                Fkak.Text = "画像確認 [ " & sFNAM & " ] "
                Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(Hr) & "×" & Str(Tk)
                Fkak.ShowDialog()
                Bm2.Dispose()
                Bmp.Dispose()
                Fkak.Dispose()
            End If

        Else
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
        End If
    End Sub

    ''' <summary>
    ''' Shows a quick preview scaled to a fixed height of 180 pixels, keeping the source's
    ''' proportions.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If Cpass.Checked = True Then
            listIndex = ListBox1.SelectedIndex
        Else
            listIndex = ListBox2.SelectedIndex
        End If

        If listIndex <> -1 Then
            Cursor.Current = Cursors.WaitCursor
            Dim imgFile As String = ListBox1.Items.Item(listIndex)
            Dim Bmp As New Bitmap(imgFile) 'ビットマップデータ作成

            Me.PB1.Image = Image.FromFile(imgFile)

            Dim Hr As Integer = PB1.Image.Size.Width
            Dim Tk As Integer = PB1.Image.Size.Height
            Me.PB1.Image.Dispose()
            Dim Bex As Double = Tk / Hr
            m_sizeH = 180
            ' Width follows the ratio: a 4000×3000 source (Bex 0.75) gives 180 / 0.75 = 240.
            m_sizeW = m_sizeH / Bex


            Dim Bm2 As New Bitmap(m_sizeW, m_sizeH)
            Dim g As Graphics = Graphics.FromImage(Bm2)
            g.InterpolationMode = m_Hokan
            ' The drawing starts two pixels before Bm2 and ends one pixel past it on each axis.
            ' Every pixel of Bm2 is covered, and the outermost source rows and columns are cut
            ' off.
            g.DrawImage(Bmp, -2, -2, m_sizeW + 3, m_sizeH + 3) '描画
            g.Dispose()
            Bmp.Dispose()

            Dim Fkak As New File_Kakunin()
            Fkak.PictureBox1.Image = Bm2
            ' ファイル名取得'
            Dim sFNAM As String = System.IO.Path.GetFileName(imgFile)
            Fkak.Text = "画像確認 [ " & sFNAM & " ] "
            Fkak.Label1.Text = "縦優先［180ピクセル］で表示しています。"
            Fkak.ShowDialog()
            Bm2.Dispose()
            Fkak.Dispose()

        Else
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
        End If
    End Sub

    ''' <summary>
    ''' TxtFuka can be edited only while CBFuka is checked.
    ''' </summary>
    Private Sub CBFuka_CheckedChanged_1(sender As Object, e As EventArgs) Handles CBFuka.CheckedChanged
        If CBFuka.Checked = True Then
            TxtFuka.Enabled = True
        Else
            TxtFuka.Enabled = False
        End If
    End Sub

End Class
