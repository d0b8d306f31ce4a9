' Fills two parallel list boxes with image files found under m_DD: full paths go in ListBox1 and
' bare file names in ListBox2, at the same index. Sagasu does the extension matching for each of
' the six patterns GetFiles runs, and it also searches subfolders when CBSubfolder is checked. The
' preview handler and both delete handlers pick an index from ListBox1 or ListBox2, depending on
' Cpass, and rely on that index meaning the same file in both lists. Label4 shows the row count
' after each change.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds rather than replaces: nothing here clears the lists, so a second call appends the same
    ''' files again. Each pattern's paths go to ListBox1 and their names go to ListBox2 in the same
    ''' order, which is what keeps an index valid in both.
    ''' </summary>
    Private Sub GetFiles(ByVal folder As String)
        '指定したフォルダ内の全てのファイル

        If CBSubfolder.Checked = True Then

            files = Sagasu( _
                   m_DD, "*.jpg", System.IO.SearchOption.AllDirectories)
        Else
            files = Sagasu( _
                   m_DD, "*.jpg")

        End If

        For Each f As String In files
            ListBox1.Items.Add(f)
        Next f
        For Each f As String In files
            ListBox2.Items.Add(Path.GetFileName(f))
        Next f

        If CBSubfolder.Checked = True Then

            files1 = Sagasu( _
                   m_DD, "*.gif", System.IO.SearchOption.AllDirectories)
        Else
            files1 = Sagasu( _
                   m_DD, "*.gif")

        End If

        For Each f1 As String In files1
            ListBox1.Items.Add(f1)
        Next f1
        For Each f1 As String In files1
            ListBox2.Items.Add(Path.GetFileName(f1))
        Next f1

        If CBSubfolder.Checked = True Then

            files2 = Sagasu( _
                   m_DD, "*.bmp", System.IO.SearchOption.AllDirectories)
        Else
            files2 = Sagasu( _
                   m_DD, "*.bmp")

        End If

        For Each f2 As String In files2
            ListBox1.Items.Add(f2)
        Next f2
        For Each f2 As String In files2
            ListBox2.Items.Add(Path.GetFileName(f2))
        Next f2

        If CBSubfolder.Checked = True Then

            files3 = Sagasu( _
                   m_DD, "*.png", System.IO.SearchOption.AllDirectories)
        Else
            files3 = Sagasu( _
                   m_DD, "*.png")

        End If

        For Each f3 As String In files3
            ListBox1.Items.Add(f3)


        Next f3
        For Each f3 As String In files3
            ListBox2.Items.Add(Path.GetFileName(f3))

        Next f3

        If CBSubfolder.Checked = True Then

            ' A three-letter extension pattern also matches longer extensions that begin with it
            ' (see Sagasu), so "*.tif" picks up .tiff files too. "*.jpg" does not match .jpeg,
            ' which is why jpeg has its own search below.
            files4 = Sagasu( _
                   m_DD, "*.tif", System.IO.SearchOption.AllDirectories)
        Else
            files4 = Sagasu( _
                   m_DD, "*.tif")

        End If

        For Each f4 As String In files4
            ListBox1.Items.Add(f4)


        Next f4
        For Each f4 As String In files4
            ListBox2.Items.Add(Path.GetFileName(f4))

        Next f4

        If CBSubfolder.Checked = True Then

            files5 = Sagasu( _
                   m_DD, "*.jpeg", System.IO.SearchOption.AllDirectories)
        Else
            files5 = Sagasu( _
                   m_DD, "*.jpeg")

        End If

        For Each f5 As String In files5
            ListBox1.Items.Add(f5)


        Next f5
        For Each f5 As String In files5
            ListBox2.Items.Add(Path.GetFileName(f5))

        Next f5

        ' The total covers all six patterns, so 3 jpg files and 2 png files show 5; the Integer is
        ' converted to text when assigned to Label4.
        Dim count As Integer = ListBox1.Items.Count '一覧追加合計件数
        Label4.Text = count
    End Sub

    ''' <summary>
    ''' Directory.GetFiles as Windows matches these patterns ("*.jpg"): the extension without case,
    ''' a three-letter one also taking longer extensions that begin with it. Mono matches the
    ''' pattern with case and as written.
    ''' </summary>
    Private Function Sagasu(ByVal folder As String, ByVal pattern As String, Optional ByVal opt As SearchOption = SearchOption.TopDirectoryOnly) As String()
        ' Drops the leading "*", so "*.jpg" becomes ".jpg" (4 characters) and "*.jpeg" becomes
        ' ".jpeg" (5).
        Dim ext As String = pattern.Substring(1)
        ' A 4-character extension is matched as a prefix, so ".tif" accepts "scan.TIFF"; any other
        ' length must match whole, so ".jpeg" rejects ".jpg". Every file is listed first with "*"
        ' and then filtered here, so the matching does not depend on the platform's own pattern
        ' rules.
        Return Directory.GetFiles(folder, "*", opt).Where(Function(f) If(ext.Length = 4, Path.GetExtension(f).StartsWith(ext, StringComparison.OrdinalIgnoreCase), Path.GetExtension(f).Equals(ext, StringComparison.OrdinalIgnoreCase))).ToArray()
    End Function

    Private Sub 画像確認ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Cpass.Checked = True Then
            ' Cpass picks which list's selection counts; either way the index is then read from
            ' ListBox1, whose entries are full paths.
            listIndex = ListBox1.SelectedIndex '選択したIndex番号を保存
        Else
            listIndex = ListBox2.SelectedIndex '選択したIndex番号を保存
        End If

        If listIndex <> -1 Then '選択した行が−１でない場合
            Cursor.Current = Cursors.WaitCursor '時計マウスカーソルにする。
            Dim filename As String = ListBox1.Items.Item(listIndex) 'ListBox1から選択行のファイル名を取り出し

            ' bmp is the drawing source; the FromFile copy below is used only to read the size and
            ' is disposed straight after.
            Dim bmp As New Bitmap(filename)

            PB1.Image = Image.FromFile(filename)

            Dim w As Integer
            Dim h As Integer

            w = PB1.Image.Size.Width
            h = PB1.Image.Size.Height
            PB1.Image.Dispose()

            m_sizeH = 180
            ' Height is fixed at 180 and width keeps the aspect ratio: a 1200x800 image gives 180
            ' / (800 / 1200) = 270.
            m_sizeW = CInt(m_sizeH / (h / w)) 'ピクセル指定に変更

            Dim bmp1 As New Bitmap(m_sizeW, m_sizeH)

            ' The destination rectangle starts at -2,-2 and is 3 px larger than the bitmap, so it
            ' overhangs by 2 px on the left and top and by 1 px on the right and bottom; for
            ' 270x180 it spans -2 to 271 by -2 to 181.
            Dim g1 As Graphics = Graphics.FromImage(bmp1)
            '補間方法を指定する
            g1.InterpolationMode = m_Hokan

            '画像を縮小して描画する（枠にピッタリになるように）
            g1.DrawImage(bmp, -2, -2, m_sizeW + 3, m_sizeH + 3)
            g1.Dispose()
            bmp.Dispose()

            Dim sf As New File_Kakunin
            sf.PictureBox1.Image = bmp1

            Dim f1 As String = System.IO.Path.GetFileName(filename)

            sf.Text = "画像確認 [ " & f1 & " ] "
            sf.Label1.Text = "縦優先［180ピクセル］で表示しています。"

            ' ShowDialog blocks until the preview closes, so bmp1 is disposed only after it
            ' returns; disposing it earlier would leave the dialog's PictureBox holding a disposed
            ' image.
            sf.ShowDialog() 'ダイアログ表示
            bmp1.Dispose()
            sf.Dispose()
        Else
            MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
        End If

    End Sub

    ''' <summary>
    ''' Removes the same index from both lists so they stay parallel; which list's selection is read
    ''' depends on Cpass.
    ''' </summary>
    Private Sub リストから削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リストから削除ToolStripMenuItem.Click

        If Cpass.Checked = True Then
            Dim selectedIndex As Integer
            selectedIndex = ListBox1.SelectedIndex '選択したIndex番号を保存

            If selectedIndex <> -1 Then '選択した行が−１でない場合
                ListBox1.Items.RemoveAt(selectedIndex) '選択した行を削除
                ListBox2.Items.RemoveAt(selectedIndex) '選択した行を削除

                Dim count As Integer = ListBox1.Items.Count '一覧追加合計件数
                Label4.Text = count
            Else
                MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
            End If
        Else
            Dim selectedIndex1 As Integer
            selectedIndex1 = ListBox2.SelectedIndex '選択したIndex番号を保存

            If selectedIndex1 <> -1 Then '選択した行が−１でない場合
                ListBox2.Items.RemoveAt(selectedIndex1) '選択した行を削除
                ListBox1.Items.RemoveAt(selectedIndex1) '選択した行を削除

                Dim count As Integer = ListBox1.Items.Count '一覧追加合計件数
                Label4.Text = count
            Else
                MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
            End If
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If Cpass.Checked = True Then

            ' Each pass removes the highest selected row, so the rows still selected keep their
            ' indexes (Mono does not shift them after RemoveAt). The loop ends when no row is
            ' selected, so the Else branch below is never reached inside it.
            While ListBox1.SelectedIndex > -1

                Dim selectedIndex As Integer
                ' The last entry in SelectedIndices is taken as the highest selected row.
                selectedIndex = ListBox1.SelectedIndices(ListBox1.SelectedIndices.Count - 1) '選択したIndex番号を保存

                If selectedIndex <> -1 Then '選択した行が−１でない場合
                    ListBox1.Items.RemoveAt(selectedIndex) '選択した行を削除
                    ListBox2.Items.RemoveAt(selectedIndex) '選択した行を削除

                    Dim count As Integer = ListBox1.Items.Count '一覧追加合計件数
                    Label4.Text = count
                Else
                    MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                End If

            End While

        Else
            ' SelectedIndex is read afresh on each pass, and the loop stops once it returns -1,
            ' that is, when no selected row is left.
            While ListBox2.SelectedIndex > -1

                Dim selectedIndex1 As Integer
                selectedIndex1 = ListBox2.SelectedIndex '選択したIndex番号を保存

                If selectedIndex1 <> -1 Then '選択した行が−１でない場合
                    ListBox2.Items.RemoveAt(selectedIndex1) '選択した行を削除
                    ListBox1.Items.RemoveAt(selectedIndex1) '選択した行を削除

                    ' ListBox2's count equals ListBox1's here, because each pass removes one row
                    ' from both lists.
                    Dim count As Integer = ListBox2.Items.Count '一覧追加合計件数
                    Label4.Text = count
                Else
                    MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                End If
            End While
        End If

    End Sub

End Class
