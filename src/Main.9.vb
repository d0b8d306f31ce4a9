' Builds a resized preview of a chosen image and shows it in a File_Kakunin dialog, and keeps the
' two parallel file lists that feed it. A double-click reads the path from ListBox1, works out the
' target width and height from whichever size option is checked, and stores them in the shared
' fields m_sizeW and m_sizeH. It then redraws the source at that size using the interpolation in
' m_Hokan; for JPEG output it encodes to a temp file, optionally lowering quality until a byte
' limit is met, before previewing. The drag-drop handlers add dropped paths to both list boxes in
' the same order, so an index from either list names the same file in ListBox1. Option Compare
' Text makes the string comparisons in this file ignore case.
Option Compare Text

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '*****************************************
    ' * ファイル変数
    '*****************************************
    '*****************************************

    '*****************************************
    'リストダブルクリック
    '*****************************************
    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick

        ' Byte length of the encoded temp JPEG, read back after each save.
        Dim FileSize As Integer
        ' Suffix for the dialog's third label; it stays empty on the non-JPEG path, where that
        ' label is never set.
        Dim wExif As String = ""

        ' Byte limit for the file-size mode: the KB value typed in Txt_Size times 1024.
        Dim targetSize As Integer
        Dim quality As Integer

        If Not SizeKakunin() Then Exit Sub

        ' Either list box may supply the index, but the path is always read from ListBox1. This
        ' relies on both lists holding the same entries in the same order.
        If Me.Cpass.Checked = True Then
            listIndex = Me.ListBox1.SelectedIndex
        Else
            listIndex = Me.ListBox2.SelectedIndex
        End If

        If listIndex <> -1 Then

            'カーソルを砂時計にする
            Cursor.Current = Cursors.WaitCursor


            Dim imgFile As String
            Dim srcBmp As Bitmap

            '選択している画像をロードする
            imgFile = Me.ListBox1.Items(listIndex)
            If System.IO.File.Exists(imgFile) = False Then
                MsgBox("' " & imgFile & "' は存在しません。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                Exit Sub
            End If
            ' Bitmap keeps the source file open until it is disposed. Each output branch below
            ' disposes it once it has been drawn, or once its Exif items have been copied.
            srcBmp = New Bitmap(imgFile)

            '元の画像を表示
            Me.PB1.Image = System.Drawing.Image.FromFile(imgFile)

            'オリジナル画像のサイズを取得
            Dim srcW As Integer = Me.PB1.Image.Size.Width
            Dim srcH As Integer = Me.PB1.Image.Size.Height
            Me.PB1.Image.Dispose()
            ' "/" gives a Double here, so a 4000×3000 source yields aspect 0.75 and a portrait
            ' 3000×4000 yields about 1.333. Aspect above 1 means taller than wide.
            Dim aspect As Double = srcH / srcW


            ' Preset tab. Every preset except RBMoto sets a fixed 4:3 or 3:2 size whatever the
            ' source shape. RBMoto rebuilds the source size, since srcW * aspect gives back srcH
            ' up to rounding. If no option on the active tab is checked, m_sizeW and m_sizeH keep
            ' the values from the previous run.
            If Me.TabC.SelectedIndex = 0 Then
                If Me.RBMoto.Checked = True Then
                    m_sizeW = srcW
                    m_sizeH = CInt(srcW * aspect)
                End If

                If Me.RBUXGA.Checked = True Then
                    m_sizeW = 1600
                    m_sizeH = 1200
                End If
                If Me.RBUXGA32.Checked = True Then
                    m_sizeW = 1800
                    m_sizeH = 1200
                End If

                If Me.RBSXGA.Checked = True Then
                    m_sizeW = 1280
                    m_sizeH = 960
                End If
                If Me.RBSXGA32.Checked = True Then
                    m_sizeW = 1440
                    m_sizeH = 960
                End If

                If Me.RBXGA.Checked = True Then
                    m_sizeW = 1024
                    m_sizeH = 768
                End If
                If Me.RBXGA32.Checked = True Then
                    m_sizeW = 1152
                    m_sizeH = 768
                End If

                If Me.RBSVGA.Checked = True Then
                    m_sizeW = 800
                    m_sizeH = 600
                End If
                If Me.RBSVGA32.Checked = True Then
                    m_sizeW = 900
                    m_sizeH = 600
                End If

                If Me.RBVGA.Checked = True Then
                    m_sizeW = 640
                    m_sizeH = 480
                End If
                If Me.RBVGA32.Checked = True Then
                    m_sizeW = 720
                    m_sizeH = 480
                End If

                If Me.RBHVGA.Checked = True Then
                    m_sizeW = 320
                    m_sizeH = 240
                End If
                If Me.RBHVGA32.Checked = True Then
                    m_sizeW = 360
                    m_sizeH = 240
                End If

                If Me.RBQVGA.Checked = True Then
                    m_sizeW = 160
                    m_sizeH = 120
                End If
                If Me.RBQVGA32.Checked = True Then
                    m_sizeW = 180
                    m_sizeH = 120
                End If

                If Me.RBSS.Checked = True Then
                    m_sizeW = 80
                    m_sizeH = 60
                End If
                If Me.RBSS32.Checked = True Then
                    m_sizeW = 90
                    m_sizeH = 60
                End If

            End If


            ' Custom tab. The three variants (plain, B, C) of each mode differ only in which text
            ' box they read.
            If Me.TabC.SelectedIndex = 1 Then

                If Me.RBF.Checked Then
                    m_sizeW = CInt(Txt_W.Text)
                    m_sizeH = CInt(Txt_H.Text)
                End If
                If Me.RBFB.Checked Then
                    m_sizeW = CInt(Txt_WB.Text)
                    m_sizeH = CInt(Txt_HB.Text)
                End If
                ' Width is given and height follows the source ratio: 800 with aspect 0.75 gives
                ' 800×600. CInt rounds halves to even, so 2.5 becomes 2.
                If Me.RBFree.Checked Then
                    m_sizeW = CInt(TxtFree.Text)
                    m_sizeH = CInt(m_sizeW * aspect)
                End If
                If Me.RBFreeB.Checked Then
                    m_sizeW = CInt(TxtFreeB.Text)
                    m_sizeH = CInt(m_sizeW * aspect)
                End If
                If Me.RBFreeC.Checked Then
                    m_sizeW = CInt(TxtFreeC.Text)
                    m_sizeH = CInt(m_sizeW * aspect)
                End If
                ' Height is given and width is derived by dividing: 600 / 0.75 = 800, giving
                ' 800×600.
                If Me.RBFree2.Checked Then
                    m_sizeH = CInt(TxtFree2.Text)
                    m_sizeW = CInt(m_sizeH / aspect)
                End If
                If Me.RBFree2B.Checked Then
                    m_sizeH = CInt(TxtFree2B.Text)
                    m_sizeW = CInt(m_sizeH / aspect)
                End If
                If Me.RBFree2C.Checked Then
                    m_sizeH = CInt(TxtFree2C.Text)
                    m_sizeW = CInt(m_sizeH / aspect)
                End If

                ' The typed value goes to the longer side. For a portrait 3000×4000 (aspect 1.333)
                ' and 800, height = 800 and width = CInt(800 / 1.333) = 600. A square source
                ' counts as landscape.
                If Me.RBFree3.Checked Then
                    Select Case True
                        Case aspect > 1
                            m_sizeH = CInt(TxtFree3.Text)
                            m_sizeW = CInt(m_sizeH / aspect)
                        Case aspect <= 1
                            m_sizeW = CInt(TxtFree3.Text)
                            m_sizeH = CInt(m_sizeW * aspect)
                    End Select
                End If
                If Me.RBFree3B.Checked Then
                    Select Case True
                        Case aspect > 1
                            m_sizeH = CInt(TxtFree3B.Text)
                            m_sizeW = CInt(m_sizeH / aspect)
                        Case aspect <= 1
                            m_sizeW = CInt(TxtFree3B.Text)
                            m_sizeH = CInt(m_sizeW * aspect)
                    End Select
                End If
                If Me.RBFree3C.Checked Then
                    Select Case True
                        Case aspect > 1
                            m_sizeH = CInt(TxtFree3C.Text)
                            m_sizeW = CInt(m_sizeH / aspect)
                        Case aspect <= 1
                            m_sizeW = CInt(TxtFree3C.Text)
                            m_sizeH = CInt(m_sizeW * aspect)
                    End Select
                End If

                ' The typed value goes to the shorter side, the reverse of RBFree3. For the same
                ' 3000×4000 source and 800, width = 800 and height = CInt(800 * 1.333) = 1067.
                If Me.RBFree4.Checked Then
                    Select Case True
                        Case aspect > 1
                            m_sizeW = CInt(TxtFree4.Text)
                            m_sizeH = CInt(m_sizeW * aspect)
                        Case aspect <= 1
                            m_sizeH = CInt(TxtFree4.Text)
                            m_sizeW = CInt(m_sizeH / aspect)
                    End Select
                End If
                If Me.RBFree4B.Checked Then
                    Select Case True
                        Case aspect > 1
                            m_sizeW = CInt(TxtFree4B.Text)
                            m_sizeH = CInt(m_sizeW * aspect)
                        Case aspect <= 1
                            m_sizeH = CInt(TxtFree4B.Text)
                            m_sizeW = CInt(m_sizeH / aspect)
                    End Select
                End If
                If Me.RBFree4C.Checked Then
                    Select Case True
                        Case aspect > 1
                            m_sizeW = CInt(TxtFree4C.Text)
                            m_sizeH = CInt(m_sizeW * aspect)
                        Case aspect <= 1
                            m_sizeH = CInt(TxtFree4C.Text)
                            m_sizeW = CInt(m_sizeH / aspect)
                    End Select
                End If

                ' Percentage of the original size. 50 on a 4000×3000 source gives 4000 * 50 * 0.01
                ' = 2000 by 1500.
                If Me.RBPer.Checked Then
                    m_sizeW = CInt(srcW * CInt(Me.TxtPer.Text) * 0.01)
                    m_sizeH = CInt(srcH * CInt(Me.TxtPer.Text) * 0.01)
                End If
                If Me.RBPerB.Checked Then
                    m_sizeW = CInt(srcW * CInt(Me.TxtPerB.Text) * 0.01)
                    m_sizeH = CInt(srcH * CInt(Me.TxtPerB.Text) * 0.01)
                End If
                If Me.RBPerC.Checked Then
                    m_sizeW = CInt(srcW * CInt(Me.TxtPerC.Text) * 0.01)
                    m_sizeH = CInt(srcH * CInt(Me.TxtPerC.Text) * 0.01)
                End If

            End If

            ' The output canvas is sized from m_sizeW/m_sizeH as left by the branches above.
            Dim drawBMP As New Bitmap(m_sizeW, m_sizeH)
            Dim drawG As Graphics = Graphics.FromImage(drawBMP)


            'CBBESTがOFFの場合
            If Me.CBBEST.Checked = False Then
                drawG.InterpolationMode = m_Hokan

                '縮小してもアンチエイリアスしない
                drawG.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

                drawG.DrawImage(srcBmp, 0, 0, m_sizeW, m_sizeH)
                drawG.Dispose()

                'CBBESTがONの場合
            Else

                ' This path gives the resampler mirrored neighbours at the image borders, so edge
                ' pixels blend with copies of the image itself rather than with the empty area
                ' outside it.
                drawG.InterpolationMode = m_Hokan

                '**************************************************
                '**************************************************
                'クランプタイリングを行う
                'set up new Bitmap
                Dim temp As New Bitmap(srcBmp.Width * 3, srcBmp.Height * 3)
                Dim tempG As Graphics = Graphics.FromImage(temp)
                ' With TileFlipXY, the tiles alternate between normal and mirrored along both
                ' axes. The 3×3 fill therefore has the source mirrored on both axes in its centre
                ' cell, surrounded by mirrored copies.
                Dim tempBrush As New TextureBrush(srcBmp, Drawing2D.WrapMode.TileFlipXY)
                tempG.FillRectangle(tempBrush, New Rectangle(0, 0, srcBmp.Width * 3, srcBmp.Height * 3))
                drawG.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

                '中央を元画像の３倍にして画像をセットする
                '最初に左端上にずらして描画し、
                '回転して４隅に元画像が来るようにする
                drawG.DrawImage(temp, m_sizeW * -1, m_sizeH * -1, m_sizeW * 3, m_sizeH * 3)
                tempG.Dispose()
                tempBrush.Dispose()
                temp.Dispose()

                ' The centre cell drawn above is flipped both ways, so flipping X and Y here
                ' brings the result back to the source's orientation.
                drawBMP.RotateFlip(RotateFlipType.RotateNoneFlipXY)
                drawG.Dispose()
                '**************************************************
                '**************************************************

            End If

            'FormKakunin
            Dim Fkak As New File_Kakunin

            If Me.RBJpg.Checked = True Then

                Dim pi As System.Drawing.Imaging.PropertyItem
                ' Exif items are copied before srcBmp is disposed two lines down, because the
                ' property items can only be read while the source image is still open.
                If Me.CBExif.Checked = True Then   'Exifチェック
                    wExif = "  Exif継承：ON"
                    ' Property items are read from srcBmp because the newly created drawBMP carries
                    ' none.
                    For Each pi In srcBmp.PropertyItems

                        drawBMP.SetPropertyItem(pi)
                    Next

                Else
                    wExif = "  Exif継承：OFF"
                End If
                srcBmp.Dispose()

                If Me.CB_SIZE.Checked = True Then
                    ' The "0" test runs before IsNumeric, so both zero and non-numeric text stop
                    ' the method with the same message.
                    If Me.Txt_Size.Text = "0" Then
                        MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                        Exit Sub
                    End If
                    If Not IsNumeric(Me.Txt_Size.Text) Then
                        MsgBox("有効なファイルサイズを入力してください。", MsgBoxStyle.Exclamation, "リサイズ超簡単！Pro")
                        Exit Sub
                    End If

                    ' The text is converted implicitly to a number. A value of 200 gives 204800
                    ' bytes.
                    targetSize = Me.Txt_Size.Text * 1024

                    Dim tempPath As String = System.IO.Path.GetTempPath()
                    Dim tempFile As String = "RCKP_Tmp.jpg"
                    Dim tempPF As String = tempPath & "\" & tempFile

                    ' Quality drops by one before each save, so the first attempt is at 100. The
                    ' loop stops at the first file under targetSize, or after the attempt at
                    ' quality 1 even if that is still too large. Each pass overwrites the same
                    ' temp file.
                    quality = 101

                    Do
                        quality -= 1
                        SaveJPGWithCompressionSetting(drawBMP, tempPF, quality)
                        Dim myFileinfo As New System.IO.FileInfo(tempPF)
                        FileSize = CInt(myFileinfo.Length)


                    Loop While quality <> 1 AndAlso FileSize >= targetSize

                    ' Image.FromFile keeps the temp file locked. It is disposed right after the
                    ' dialog closes, which leaves the file free to be overwritten on the next
                    ' double-click.
                    Fkak.PictureBox1.Image = System.Drawing.Image.FromFile(tempPF)

                    ' Assigning the Double result to an Integer rounds it: 204700 / 1024 ≈ 199.9
                    ' is shown as 200.
                    Dim sizeKB As Integer = FileSize / 1024

                    Dim sFNAM As String = System.IO.Path.GetFileName(imgFile)

                    Fkak.Text = "画像確認 [ " & sFNAM & " ] "
                    ' Str puts a leading space before non-negative numbers, so these labels read
                    ' like "［ 800× 600］".
                    Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                    Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(srcW) & "×" & Str(srcH)

                    Fkak.Label3.Text = "ファイルサイズ：" & Str(sizeKB) & "KB" & "  保存品質：" & Str(quality) & wExif

                    Fkak.ShowDialog()
                    Fkak.PictureBox1.Image.Dispose()
                    drawBMP.Dispose()
                    Fkak.Dispose()

                Else
                    Dim tempPath As String = System.IO.Path.GetTempPath()
                    Dim tempFile As String = "RCKP_Tmp.jpg"
                    Dim tempPF As String = tempPath & "\" & tempFile
                    ' Without a size limit the quality comes straight from the CBcl combo text,
                    ' and the file is encoded once.
                    quality = CInt(CBcl.Text)

                    SaveJPGWithCompressionSetting(drawBMP, tempPF, quality)

                    Dim myFileinfo As New System.IO.FileInfo(tempPF)
                    FileSize = CInt(myFileinfo.Length)

                    Fkak.PictureBox1.Image = System.Drawing.Image.FromFile(tempPF)

                    Dim sizeKB As Integer = FileSize / 1024

                    Dim sFNAM As String = System.IO.Path.GetFileName(imgFile)

                    Fkak.Text = "画像確認 [ " & sFNAM & " ] "
                    Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                    Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(srcW) & "×" & Str(srcH)

                    Fkak.Label3.Text = "ファイルサイズ：" & Str(sizeKB) & "KB" & "  保存品質：" & Str(quality) & wExif

                    Fkak.ShowDialog()
                    Fkak.PictureBox1.Image.Dispose()
                    drawBMP.Dispose()
                    Fkak.Dispose()
                End If

            Else
                'PictureBox1に表示する
                Fkak.PictureBox1.Image = drawBMP
                Dim sFNAM As String = System.IO.Path.GetFileName(imgFile)

                Fkak.Text = "画像確認 [ " & sFNAM & " ] "
                Fkak.Label1.Text = "［" & Str(m_sizeW) & "×" & Str(m_sizeH) & "］で表示しています。"
                Fkak.Label2.Text = "オリジナル画像サイズ：" & Str(srcW) & "×" & Str(srcH)

                Fkak.ShowDialog()
                drawBMP.Dispose()
                srcBmp.Dispose()
                Fkak.Dispose()

            End If


        Else
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
        End If

    End Sub
    ''' <summary>
    ''' Drops are accepted only if the data carries file paths; other data is refused with
    ''' DragDropEffects.None.
    ''' </summary>
    Private Sub ListBox2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox2.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If


    End Sub
    Private Sub ListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop

        Dim fileArray As String()
        fileArray = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        ' Dropped paths go to both lists in the same order, keeping them parallel for the
        ' double-click handler.
        Me.ListBox2.Items.AddRange(fileArray)
        Me.ListBox1.Items.AddRange(fileArray)
        '---------------------
        '画像ファイル以外削除
        '---------------------
        Dim i As Integer
        With ListBox1

            ' The For bound is fixed when the loop starts, so the guard on the next line ends it
            ' once removals have shortened the list. After a removal, i is stepped back so the
            ' entry that moved into slot i is checked too. With [a.jpg, b.txt, c.png], b.txt is
            ' removed at i = 1, and c.png is then checked at i = 1.
            For i = 0 To .Items.Count - 1
                If i > .Items.Count - 1 Then Exit For

                Dim filePath As String = CStr(.Items(i))
                ' ファイルの拡張子を調べる

                Dim dot As String

                dot = UCase(System.IO.Path.GetExtension(filePath))

                ' ファイルの拡張子が画像以外なら削除する
                If dot <> ".JPG" And dot <> ".JPEG" And dot <> ".BMP" And dot <> ".PNG" And dot <> ".GIF" And dot <> ".TIF" And dot <> ".TIFF" Then
                    Me.ListBox2.Items.Remove(filePath)
                    Me.ListBox1.Items.Remove(filePath)
                    i = i - 1
                End If


            Next
        End With

        '------------------------------
        'ファイル数更新
        '------------------------------
        Dim iCount As Integer = Me.ListBox1.Items.Count
        ' Label4 shows how many files remain after filtering.
        Me.Label4.Text = CStr(iCount)


    End Sub
    ''' <summary>
    ''' Same as ListBox1_DragDrop, but it iterates ListBox2 when filtering and counts ListBox2. The
    ''' result matches, since both lists receive identical additions and removals.
    ''' </summary>
    Private Sub ListBox2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox2.DragDrop

        Dim fileArray As String()
        fileArray = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        Me.ListBox2.Items.AddRange(fileArray)
        Me.ListBox1.Items.AddRange(fileArray)
        '---------------------
        '画像ファイル以外削除
        '---------------------
        Dim i As Integer
        With ListBox2

            For i = 0 To .Items.Count - 1
                If i > .Items.Count - 1 Then Exit For

                Dim filePath As String = CStr(.Items(i))
                ' ファイルの拡張子を調べる

                Dim dot As String

                dot = UCase(System.IO.Path.GetExtension(filePath))

                ' ファイルの拡張子が画像以外なら削除する
                If dot <> ".JPG" And dot <> ".JPEG" And dot <> ".BMP" And dot <> ".PNG" And dot <> ".GIF" And dot <> ".TIF" And dot <> ".TIFF" Then
                    Me.ListBox2.Items.Remove(filePath)
                    Me.ListBox1.Items.Remove(filePath)
                    i = i - 1
                End If


            Next
        End With

        '------------------------------
        'ファイル数更新
        '------------------------------
        Dim iCount As Integer = Me.ListBox2.Items.Count
        Me.Label4.Text = CStr(iCount)

    End Sub
End Class
