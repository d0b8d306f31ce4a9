''' <summary>
''' Checks the preview window that four entries open: Kakunin, a double-click on either list, and
''' the menu item. It checks the size the window reports, its messages, the 32-bit image it displays
''' and the JPEG sampling it writes. Preview opens the chosen entry under Modals, lets a test look
''' at the File_Kakunin form, then closes it; the size-rule tests share it. SamplingFactors reads a
''' JPEG's frame header, so both the preview's temporary file and a converted file can be checked.
''' </summary>
Public Class PreviewTests

    ''' <summary>The "Y Cb Cr" sampling factors (H and V) in a JPEG's SOF0 frame header.</summary>
    Private Shared Function SamplingFactors(file As String) As String
        Dim b As Byte() = System.IO.File.ReadAllBytes(file)
        ' Starts after the 2-byte start-of-image marker. It hops from marker to marker by each
        ' segment's big-endian length plus 2 for the marker itself, until it reaches the baseline
        ' frame marker C0.
        Dim i As Integer = 2
        While b(i + 1) <> &HC0
            i += 2 + b(i + 2) * 256 + b(i + 3)
        End While
        ' b(i+9) is the component count. Each component takes 3 bytes from i+10, and the middle
        ' byte holds H in the high nibble and V in the low one, so Y at 2x1 with chroma at 1x1
        ' reads "21 11 11".
        Return String.Join(" ", Enumerable.Range(0, b(i + 9)).Select(Function(c) Hex(b(i + 11 + 3 * c))))
    End Function

    Friend Shared Function Preview(m As RCKPro.Main, entry As String, Optional look As Action(Of File_Kakunin) = Nothing) As List(Of String)
        Return Modals(Sub()
                          Select Case entry
                              Case "Kakunin" : m.Kakunin.PerformClick()
                              Case "ListBox1" : Raise(m.ListBox1, "OnDoubleClick", EventArgs.Empty)
                              Case "ListBox2" : Raise(m.ListBox2, "OnDoubleClick", EventArgs.Empty)
                              Case "Menu" : m.リサイズ確認ToolStripMenuItem.PerformClick()
                          End Select
                      End Sub,
                      Sub(f)
                          ' The look runs before Close, while the window still shows the converted
                          ' image.
                          If look IsNot Nothing Then look(CType(f, File_Kakunin))
                          f.Close()
                      End Sub)
    End Function

    <Theory>
    <InlineData("Kakunin")>
    <InlineData("ListBox1")>
    <InlineData("ListBox2")>
    <InlineData("Menu")>
    Public Sub PreviewShowsTargetAndOriginalSize(entry As String)
        OnUi(Sub()
                 Dim m = NewMain()
                 m.CBExif.Checked = False
                 Drop(m, MakeImage(Path.Combine(NewFolder(), "a.jpg"), 400, 300))
                 m.ListBox1.SelectedIndex = 0
                 m.ListBox2.SelectedIndex = 0
                 Dim shownSize As Size, shownFormat As Imaging.PixelFormat
                 Dim seen = Preview(m, entry, Sub(f)
                                                  shownSize = f.PictureBox1.Image.Size
                                                  shownFormat = f.PictureBox1.Image.PixelFormat
                                              End Sub)
                 m.Close()
                 Assert.Single(seen)
                 ' The default target is 640×480, so a 400x300 original is enlarged. Str puts a
                 ' space before each positive number.
                 Assert.Contains("［ 640× 480］で表示しています。", seen(0))
                 Assert.Contains("オリジナル画像サイズ： 400× 300", seen(0))
                 Assert.Equal(New Size(640, 480), shownSize)
                 ' The window shows a 32-bit ARGB copy rather than the decoded image.
                 Assert.Equal(Imaging.PixelFormat.Format32bppArgb, shownFormat)
             End Sub)
    End Sub

    <Theory>
    <InlineData("Kakunin")>
    <InlineData("ListBox1")>
    <InlineData("ListBox2")>
    <InlineData("Menu")>
    Public Sub PreviewOfAFileGoneSinceItWasListedSaysSo(entry As String)
        OnUi(Sub()
                 Dim m = NewMain()
                 Dim gone = MakeImage(Path.Combine(NewFolder(), "a.jpg"), 40, 30)
                 Drop(m, gone)
                 m.ListBox1.SelectedIndex = 0
                 m.ListBox2.SelectedIndex = 0
                 File.Delete(gone)
                 Dim seen = Preview(m, entry)
                 m.Close()
                 Assert.Contains("' " & gone & "' は存在しません。", seen.Single())
             End Sub)
    End Sub

    <Theory>
    <InlineData("4:4:4", "11 11 11")>
    <InlineData("4:2:2", "21 11 11")>
    Public Sub PreviewAndConversionWriteTheChosenChromaSubsampling(hdq As String, factors As String)
        OnUi(Sub()
                 Dim dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 m.CBCS.Checked = True
                 m.CBhdq.Text = hdq
                 Drop(m, MakeImage(Path.Combine(NewFolder(), "a.jpg"), 400, 300))
                 m.ListBox1.SelectedIndex = 0
                 Dim written As String = ""
                 ' RCKP_Tmp.jpg is read while the preview is open, and the saved a_R.jpg must
                 ' carry the same factors.
                 Dim seen = Preview(m, "Kakunin", Sub(f) written = SamplingFactors(Path.GetTempPath() & "\RCKP_Tmp.jpg"))
                 Modals(Sub() m.BtnHenkan.PerformClick())
                 m.Close()
                 Assert.Contains("クロマサブサンプリング：" & hdq, seen(0))
                 Assert.Equal(factors, written)
                 Assert.Equal(factors, SamplingFactors(Path.Combine(dest, "a_R.jpg")))
             End Sub)
    End Sub
End Class
