' Resizes each file listed in ListBox1 in turn and saves it under a built name, format and folder,
' then writes the optional HTML page and log and opens what the options ask for. BtnHenkan_Click
' drives the run. SizeKakunin validates the fields first, HenkanSize fills the shared m_sizeW and
' m_sizeH from each source, and HenkanDraw reads those two fields, so it must run after
' HenkanSize. Opt gates every option, and Hiraku opens the outputs. Between files the loop polls
' the canceled and errorOccurred flags, after Application.DoEvents lets queued clicks run.
Imports System.IO   'ファイルシステム
Imports Microsoft.VisualBasic
Imports System.Net.Sockets
Imports System.Net.Mail

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 「変換開始」: resizes every file of ListBox1 in list order and saves it with the chosen name,
    ''' format and options, then does what 「処理後」 asks. The run stops at a missing file, at
    ''' 「変換中止」 (canceled) or at a failed save (errorOccurred).
    ''' </summary>
    Private Sub BtnHenkan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHenkan.Click
        If Not SizeKakunin() Then Exit Sub
        ' A target size is needed only for JPEG with CB_SIZE; a non-numeric entry or exactly "0"
        ' stops here, before any state changes.
        If RBJpg.Checked AndAlso Opt(CB_SIZE) AndAlso (Txt_Size.Text = "0" OrElse Not IsNumeric(Txt_Size.Text)) Then
            MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
            Exit Sub
        End If
        If ListBox1.Items.Count = 0 Then
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
            Exit Sub
        End If

        ' Both flags are reset so that a stop or failed save from an earlier run cannot end this
        ' one before its first file.
        canceled = False
        errorOccurred = False
        BtnHenkan.Enabled = False
        Btnstop.Visible = True
        Btnstop.Enabled = True
        Btnstop.BringToFront() ' It shares BtnHenkan's place in GP6 and lies beneath it.
        PB.Maximum = ListBox1.Items.Count
        PB.Value = 0
        ' The quality and the two name affixes are read once, so edits made while DoEvents runs
        ' cannot change later files of the same run.
        m_Gashitu = CBcl.Text
        m_Fuka = TxtFuka.Text
        m_Fuka2 = TxtFuka2.Text
        moji = ""
        Dim log As String = ""
        ' done counts only files that were fully saved; it gates the HTML page, the log and the
        ' folder opening after the loop.
        Dim done As Integer = 0

        For n As Integer = 0 To ListBox1.Items.Count - 1
            ' The stop click is handled here, so a cancel takes effect before the next file and
            ' the current one always finishes.
            Application.DoEvents()
            If canceled Or errorOccurred Then Exit For
            Dim imgFile As String = CStr(ListBox1.Items(n))
            ' A missing file ends the whole run rather than being skipped; files already saved are
            ' still counted.
            If Not File.Exists(imgFile) Then
                MsgBox("' " & imgFile & "' は存在しません。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                Exit For
            End If

            Dim srcBmp As New Bitmap(imgFile)
            ' HenkanSize must precede HenkanDraw, which draws at the m_sizeW × m_sizeH this call
            ' sets.
            HenkanSize(srcBmp.Width, srcBmp.Height)
            Dim newImage As Bitmap = HenkanDraw(srcBmp)

            '保存先
            If RBMotoR.Checked Then
                Dirr = Path.Combine(Path.GetDirectoryName(imgFile), "Resize")
            ElseIf RBDR.Checked Then
                Dirr = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "Resize")
            Else
                Dirr = Label1.Text
            End If
            ' With RBMotoR, each file goes to a Resize folder beside its own source, so Dirr can
            ' change from file to file.
            Directory.CreateDirectory(Dirr)

            'ファイル名
            ' The Exif DateTimeOriginal (0x9003) of the source, where it has one that is a date
            ' ("0000:00:00 00:00:00", from a camera whose clock was never set, counts as none).
            Dim hasDate As Boolean = Array.IndexOf(srcBmp.PropertyIdList, &H9003) >= 0
            Dim taken As Date
            If hasDate Then
                ' The Exif text is ASCII and ends in NUL, which is trimmed; a failed exact parse
                ' turns hasDate back to False.
                Dim s As String = System.Text.Encoding.ASCII.GetString(srcBmp.GetPropertyItem(&H9003).Value).Trim(vbNullChar)
                hasDate = Date.TryParseExact(s, "yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, taken)
            End If
            FNE = Path.GetFileNameWithoutExtension(imgFile)
            ' Naming steps apply in order. The rename counter uses the list position, e.g. "trip"
            ' for the 5th file gives "trip005". A shooting date then replaces the name, keeping it
            ' after "_" when CBMF1 is checked, and the prefix and suffix wrap the result.
            If Opt(CBRename) Then FNE = TxtRename.Text & (n + 1).ToString("000")
            If Opt(CBFNEX) AndAlso hasDate Then FNE = taken.ToString("yyyyMMdd_HHmmss") & If(CBMF1.Checked, "_" & FNE, "")
            If Opt(CBFuka2) Then FNE = m_Fuka2 & FNE
            If Opt(CBFuka) Then FNE = FNE & m_Fuka

            '拡張子
            Dim format As Imaging.ImageFormat = Imaging.ImageFormat.Jpeg
            ' JPEG is the default; at most one of the following radio checks replaces it.
            extname = "jpg"
            If RBPng.Checked Then format = Imaging.ImageFormat.Png : extname = "png"
            If RBBmp.Checked Then format = Imaging.ImageFormat.Bmp : extname = "bmp"
            If RBGif.Checked Then format = Imaging.ImageFormat.Gif : extname = "gif"
            If RBTif.Checked Then format = Imaging.ImageFormat.Tiff : extname = "tif"
            Dim srcExt As String = Path.GetExtension(imgFile)
            ' RBext1 always uppercases. RBext3 follows the source only when its extension has a
            ' letter and is all capitals: ".JPG" gives "JPG", while ".Jpg" or ".123" keep
            ' lowercase.
            If RBext1.Checked Or (RBext3.Checked And srcExt = UCase(srcExt) And srcExt <> LCase(srcExt)) Then extname = UCase(extname)
            Dim saveName As String = FNE & "." & extname
            Dim savePath As String = Path.Combine(Dirr, saveName)

            '保存
            Dim quality As Integer = m_Gashitu
            If RBJpg.Checked Then
                ' newImage was drawn fresh and has no source tags, so metadata reaches the output
                ' only through this copy.
                If Opt(CBExif) Then
                    ' GPS情報を削除: the GPS tags (0x0000 to 0x001F) and the GPS IFD pointer (0x8825).
                    For Each pi As Imaging.PropertyItem In srcBmp.PropertyItems
                        If Not (Opt(CB_GPS) AndAlso (pi.Id <= &H1F Or pi.Id = &H8825)) Then newImage.SetPropertyItem(pi)
                    Next
                End If
                If Opt(CB_SIZE) Then
                    ' As in the preview: quality steps down from 100 until the file is under the
                    ' target, or reaches 1.
                    Dim yoso As Double = CDbl(Txt_Size.Text) * 1024
                    ' The target is in bytes, e.g. 200 gives 204800. Starting at 101 makes the
                    ' first save quality 100, and each try overwrites the same path. The loop
                    ' stops at the first result under the target, on an error, or at quality 1,
                    ' which is kept even if still too large.
                    quality = 101
                    Do
                        quality -= 1
                        SaveJPGWithCompressionSetting(newImage, savePath, quality)
                    Loop While quality > 1 AndAlso Not errorOccurred AndAlso New FileInfo(savePath).Length >= yoso
                ElseIf Opt(CBCS) Then
                    ' yh is the luma horizontal factor, e.g. "4:2:2" gives Y 2×1 against Cb and Cr
                    ' 1×1; an unmatched CBhdq text leaves every factor at 0.
                    Dim yh As Integer = 0
                    Select Case CBhdq.Text
                        Case "4:4:4" : yh = 1
                        Case "4:2:2" : yh = 2
                        Case "4:1:1" : yh = 4
                    End Select
                    Dim one As Integer = If(yh = 0, 0, 1)
                    Dim param As New BitMiracle.LibJpeg.CompressionParameters With {.Subsampling = BitMiracle.LibJpeg.Subsampling.Custom, .YHSamp = yh, .YVSamp = one, .CbHSamp = one, .CbVSamp = one, .CrHSamp = one, .CrVSamp = one, .Quality = quality, .SmoothingFactor = 0, .SimpleProgressive = False}
                    Dim jp As New BitMiracle.LibJpeg.JpegHelper
                    jp.save(newImage, savePath, param)
                Else
                    SaveJPGWithCompressionSetting(newImage, savePath, quality)
                End If
            Else
                ' Non-JPEG formats get no quality setting and no copied tags.
                newImage.Save(savePath, format)
            End If
            ' Both bitmaps are released before the error check, so an aborted save still frees
            ' them.
            newImage.Dispose()
            srcBmp.Dispose()
            ' A failed save ends the run; that file is neither counted, logged nor linked.
            If errorOccurred Then Exit For

            If Opt(CBTimeS) AndAlso hasDate Then
                File.SetCreationTime(savePath, taken)
                File.SetLastWriteTime(savePath, taken)
            End If
            If Opt(CB_log) Then
                ' Size is whole kilobytes by integer division, e.g. 153600 bytes gives 150KB; for
                ' non-JPEG output the quality column shows m_Gashitu, which those saves did not
                ' use.
                log &= Path.GetFileName(imgFile) & vbTab & saveName & vbTab & m_sizeW & "×" & m_sizeH & vbTab & "保存品質：" & quality & vbTab & (New FileInfo(savePath).Length \ 1024) & "KB" & vbCrLf
            End If
            If Opt(CB_html) Then
                Dim link As String = parentLink & Path.GetFileName(imgFile)
                ' Outside the source folder the original is copied into Dirr\source, overwriting
                ' any earlier copy, so the page can link to it by a relative path.
                If Not RBMotoR.Checked Then
                    Directory.CreateDirectory(Path.Combine(Dirr, "source"))
                    File.Copy(imgFile, Path.Combine(Dirr, "source", Path.GetFileName(imgFile)), True)
                    link = "source/" & Path.GetFileName(imgFile)
                End If
                moji &= "<a href=""" & link & """><img src=""" & saveName & """ alt=""" & saveName & """></a>" & vbCrLf
            End If
            done += 1
            PB.PerformStep()
        Next

        '処理後
        If done > 0 Then
            If Opt(CB_html) Then
                ' The page and the log are written into Dirr as left by the last saved file; with
                ' RBMotoR and sources in several folders, that is only the last file's folder.
                htmlfile = Path.Combine(Dirr, Txt_html.Text & ".html")
                File.WriteAllText(htmlfile, "<!DOCTYPE html>" & vbCrLf & "<html><head><meta charset=""utf-8""><title>" & Txt_html.Text & "</title></head><body>" & vbCrLf & moji & "</body></html>" & vbCrLf, System.Text.Encoding.UTF8)
                If Opt(CB_openhtml) Then Hiraku(htmlfile)
            End If
            If Opt(CB_log) Then
                Dim logFile As String = Path.Combine(Dirr, "RCKP_Log.txt")
                File.WriteAllText(logFile, log, System.Text.Encoding.UTF8)
                ' The log is always opened once it is written; only the folder opening has its own
                ' option.
                Hiraku(logFile)
            End If
            If Opt(CB_OpenFolder) Then Hiraku(Dirr)
        End If
        ' The lists are cleared even after a cancel or error, including the files never processed.
        If Opt(Listdel) Then
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label4.Text = "0"
        End If
        ' The dialog wins over the beep when both are checked.
        If Opt(cb_dialog_end) Then
            MsgBox("変換が終了しました。（" & done & " ファイル）", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
        ElseIf Opt(CB_end_beep) Then
            Beep()
        End If
        BtnHenkan.Enabled = True
        Btnstop.Visible = False
        PB.Value = 0
        If Opt(CB_fin) Then Me.Close()
    End Sub

    ''' <summary>
    ''' The size checks and messages of the previews, for the fields of the checked mode: False,
    ''' after the message, where a field holds no number or one that makes a side 0.
    ''' </summary>
    Private Function SizeKakunin() As Boolean
        ' IsNumeric is tested first, so with OrElse the comparison with 0 only ever converts
        ' numeric text; only zero is rejected here.
        If (RBF.Checked AndAlso (Not IsNumeric(Txt_W.Text) OrElse Txt_W.Text = 0 OrElse Not IsNumeric(Txt_H.Text) OrElse Txt_H.Text = 0)) OrElse
           (RBFB.Checked AndAlso (Not IsNumeric(Txt_WB.Text) OrElse Txt_WB.Text = 0 OrElse Not IsNumeric(Txt_HB.Text) OrElse Txt_HB.Text = 0)) Then
            MsgBox("リサイズ後の横サイズと縦サイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
            Return False
        End If
        ' Each row holds a mode's radio button, its text box and the mode name used in the
        ' message, for the plain, B and C groups.
        Dim zeroChecks(,) As Object = {{RBFree, TxtFree, "横サイズ優先"}, {RBFree2, TxtFree2, "縦サイズ優先"}, {RBFree3, TxtFree3, "長辺サイズ優先"}, {RBFree4, TxtFree4, "短辺サイズ優先"}, {RBPer, TxtPer, "パーセント指定"},
                                       {RBFreeB, TxtFreeB, "横サイズ優先"}, {RBFree2B, TxtFree2B, "縦サイズ優先"}, {RBFree3B, TxtFree3B, "長辺サイズ優先"}, {RBFree4B, TxtFree4B, "短辺サイズ優先"}, {RBPerB, TxtPerB, "パーセント指定"},
                                       {RBFreeC, TxtFreeC, "横サイズ優先"}, {RBFree2C, TxtFree2C, "縦サイズ優先"}, {RBFree3C, TxtFree3C, "長辺サイズ優先"}, {RBFree4C, TxtFree4C, "短辺サイズ優先"}, {RBPerC, TxtPerC, "パーセント指定"}}
        For i As Integer = 0 To zeroChecks.GetUpperBound(0)
            ' CInt rounds to even, so "0.5" becomes 0 and is refused, while "0.6" becomes 1 and
            ' passes.
            If zeroChecks(i, 0).Checked AndAlso (Not IsNumeric(zeroChecks(i, 1).Text) OrElse CInt(zeroChecks(i, 1).Text) < 1) Then
                MsgBox(zeroChecks(i, 2) & "に「0」は指定できません。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' An option counts only while its box is both checked and enabled.
    ''' </summary>
    Private Function Opt(ByVal box As CheckBox) As Boolean
        ' A box that is checked but disabled counts as off.
        Return box.Checked And box.Enabled
    End Function

    ''' <summary>
    ''' Opens a folder, a page or a text file with the desktop's own program: through the shell on
    ''' Windows, elsewhere through xdg-open, since Mono's shell execute does not hand files on to it.
    ''' </summary>
    Private Sub Hiraku(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Process.Start(target)
        Else
            ' The target is quoted so that paths with spaces reach xdg-open as one argument.
            Process.Start("xdg-open", ControlChars.Quote & target & ControlChars.Quote)
        End If
    End Sub

    ''' <summary>
    ''' Sets m_sizeW and m_sizeH for a w×h source as the previews do: a preset of the first tab, or
    ''' a mode of the second.
    ''' </summary>
    Private Sub HenkanSize(ByVal w As Integer, ByVal h As Integer)
        ' jhs is height over width, e.g. 4000×3000 gives 0.75; on other tabs m_sizeW and m_sizeH
        ' keep the previous file's values.
        Dim jhs As Double = h / w
        If TabC.SelectedIndex = 0 Then
            If RBMoto.Checked Then m_sizeW = w : m_sizeH = CInt(w * jhs)
            Dim presets(,) As Object = {{RBUXGA, 1600, 1200}, {RBUXGA32, 1800, 1200}, {RBSXGA, 1280, 960}, {RBSXGA32, 1440, 960}, {RBXGA, 1024, 768}, {RBXGA32, 1152, 768},
                                        {RBSVGA, 800, 600}, {RBSVGA32, 900, 600}, {RBVGA, 640, 480}, {RBVGA32, 720, 480}, {RBHVGA, 320, 240}, {RBHVGA32, 360, 240},
                                        {RBQVGA, 160, 120}, {RBQVGA32, 180, 120}, {RBSS, 80, 60}, {RBSS32, 90, 60}}
            For i As Integer = 0 To presets.GetUpperBound(0)
                ' A preset ignores the source's shape: RBXGA gives 1024×768 for any source, and it
                ' replaces the RBMoto size.
                If presets(i, 0).Checked Then m_sizeW = presets(i, 1) : m_sizeH = presets(i, 2)
            Next
        End If
        If TabC.SelectedIndex = 1 Then
            If RBF.Checked Then m_sizeW = CInt(Txt_W.Text) : m_sizeH = CInt(Txt_H.Text)
            If RBFB.Checked Then m_sizeW = CInt(Txt_WB.Text) : m_sizeH = CInt(Txt_HB.Text)
            ' 1 width, 2 height, 3 long side, 4 short side, 5 percent.
            Dim modes(,) As Object = {{RBFree, TxtFree, 1}, {RBFreeB, TxtFreeB, 1}, {RBFreeC, TxtFreeC, 1}, {RBFree2, TxtFree2, 2}, {RBFree2B, TxtFree2B, 2}, {RBFree2C, TxtFree2C, 2},
                                      {RBFree3, TxtFree3, 3}, {RBFree3B, TxtFree3B, 3}, {RBFree3C, TxtFree3C, 3}, {RBFree4, TxtFree4, 4}, {RBFree4B, TxtFree4B, 4}, {RBFree4C, TxtFree4C, 4},
                                      {RBPer, TxtPer, 5}, {RBPerB, TxtPerB, 5}, {RBPerC, TxtPerC, 5}}
            For i As Integer = 0 To modes.GetUpperBound(0)
                If modes(i, 0).Checked Then
                    Dim v As Integer = CInt(modes(i, 1).Text)
                    Dim mode As Integer = modes(i, 2)
                    ' A portrait source (jhs > 1) has its long side in the height.
                    If mode = 3 Then mode = If(jhs > 1, 2, 1)
                    If mode = 4 Then mode = If(jhs > 1, 1, 2)
                    Select Case mode
                        Case 1 : m_sizeW = v : m_sizeH = CInt(v * jhs)
                        Case 2 : m_sizeH = v : m_sizeW = CInt(v / jhs)
                        ' Percent scales each side, e.g. 25 on 4000×3000 gives 1000×750.
                        Case 5 : m_sizeW = CInt(w * v * 0.01) : m_sizeH = CInt(h * v * 0.01)
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws the source at m_sizeW × m_sizeH with m_Hokan, through the mirrored 3×3 tile when
    ''' 周辺改善 is checked, as the previews do.
    ''' </summary>
    Private Function HenkanDraw(ByVal srcBmp As Bitmap) As Bitmap
        Dim newImage As New Bitmap(m_sizeW, m_sizeH)
        Dim t As Graphics = Graphics.FromImage(newImage)
        t.InterpolationMode = m_Hokan
        t.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        If CBBEST.Checked = False Then
            t.DrawImage(srcBmp, 0, 0, m_sizeW, m_sizeH)
        Else
            ' The tile grid is three times the source in each direction, so it holds nine
            ' source-sized copies in memory.
            Dim tmpimg As New Bitmap(srcBmp.Width * 3, srcBmp.Height * 3)
            Dim t2 As Graphics = Graphics.FromImage(tmpimg)
            Dim brush As New TextureBrush(srcBmp, Drawing2D.WrapMode.TileFlipXY)
            t2.FillRectangle(brush, New Rectangle(0, 0, srcBmp.Width * 3, srcBmp.Height * 3))
            brush.Dispose()
            t2.Dispose()
            ' The mirrored neighbours give the edge pixels real data to interpolate from. The grid
            ' is drawn at three times the output size, shifted so that only its centre tile lands
            ' in newImage.
            t.DrawImage(tmpimg, m_sizeW * -1, m_sizeH * -1, m_sizeW * 3, m_sizeH * 3)
            ' With TileFlipXY the centre tile is flipped on both axes, which equals a 180° turn,
            ' so this rotation restores the upright image.
            newImage.RotateFlip(RotateFlipType.Rotate180FlipNone)
            tmpimg.Dispose()
        End If
        t.Dispose()
        Return newImage
    End Function

End Class
