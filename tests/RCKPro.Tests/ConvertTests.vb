''' <summary>
''' Drives whole conversion runs through the main window's convert button and checks what lands in a
''' fresh destination folder. Each test makes source images in its own folder, lists them with Drop
''' and sets controls as a user would. It then reads back file names, pixel sizes, EXIF-based names
''' and time stamps, the log and the HTML page. Saved gives a stable listing of the destination, and
''' Convert returns what Modals gathered while the button was clicked, so an empty list means the
''' run raised no window. Every test runs inside OnUi and closes its Main.
''' </summary>
Public Class ConvertTests

    ''' <summary>
    ''' The names are sorted ordinally so the expected arrays don't depend on directory enumeration
    ''' order or culture; upper case sorts first, so "B_R.JPG" comes before "a_R.jpg".
    ''' </summary>
    Private Shared Function Saved(dest As String) As String()
        Return Directory.GetFiles(dest).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' Clicks the convert button under Modals and hands back its list, whose entries the tests read
    ''' as the texts of the windows the run raised.
    ''' </summary>
    Private Shared Function Convert(m As RCKPro.Main) As List(Of String)
        Return Modals(Sub() m.BtnHenkan.PerformClick())
    End Function

    <Fact>
    Public Sub ConvertSavesEveryListedFileResizedAndNamed()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 ' Long-side mode on the second tab, where 200 caps the longer side: 400x300
                 ' becomes 200x150 and 300x400 becomes 150x200. The PNG comes out as b_R.jpg, in
                 ' the default JPEG format.
                 m.TabC.SelectedIndex = 1
                 m.RBFree3.Checked = True
                 m.TxtFree3.Text = "200"
                 Drop(m, MakeImage(Path.Combine(src, "a.jpg"), 400, 300), MakeImage(Path.Combine(src, "b.png"), 300, 400))
                 Assert.Empty(Convert(m))
                 Assert.Equal({"a_R.jpg", "b_R.jpg"}, Saved(dest))
                 Using a As New Bitmap(Path.Combine(dest, "a_R.jpg")), b As New Bitmap(Path.Combine(dest, "b_R.jpg"))
                     Assert.Equal(New Size(200, 150), a.Size)
                     Assert.Equal(New Size(150, 200), b.Size)
                 End Using
                 ' After a finished run the convert button is usable again, the stop button is
                 ' hidden and the progress bar is back at zero.
                 Assert.True(m.BtnHenkan.Enabled)
                 Assert.False(m.Btnstop.Visible)
                 Assert.Equal(0, m.PB.Value)
                 m.TabC.SelectedIndex = 0
                 m.Close()
             End Sub)
    End Sub

    ''' <summary>
    ''' Default names add "_R" and keep each extension's case, and rename numbers the list from 001
    ''' in list order. The EXIF date becomes a yyyyMMdd_HHmmss_ prefix only on a.jpg, since B.JPG
    ''' carries no date. Ordinal sorting puts digits before "B" and "B" before "a" or "pre_a".
    ''' </summary>
    <Theory>
    <InlineData("", "B_R.JPG a_R.jpg")>
    <InlineData("rename", "pic001.jpg pic002.JPG")>
    <InlineData("exif with name", "20240506_070809_a_R.jpg B_R.JPG")>
    <InlineData("prefix", "pre_B_R.JPG pre_a_R.jpg")>
    <InlineData("upper", "B_R.JPG a_R.JPG")>
    <InlineData("lower", "B_R.jpg a_R.jpg")>
    Public Sub NamesFollowTheNameOptions(options As String, names As String)
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 Select Case options
                     Case "rename" : m.CBRename.Checked = True : m.TxtRename.Text = "pic" : m.CBFuka.Checked = False
                     Case "exif with name" : m.CBFNEX.Checked = True : m.CBMF1.Checked = True
                     Case "exif alone" : m.CBFNEX.Checked = True : m.CBMF2.Checked = True
                     Case "prefix" : m.CBFuka2.Checked = True : m.TxtFuka2.Text = "pre_"
                     Case "upper" : m.RBext1.Checked = True
                     Case "lower" : m.RBext2.Checked = True
                 End Select
                 Drop(m, WithExifDate(MakeImage(Path.Combine(src, "a.jpg"), 40, 30), "2024:05:06 07:08:09"), MakeImage(Path.Combine(src, "B.JPG"), 40, 30))
                 Convert(m)
                 m.Close()
                 Assert.Equal(names, String.Join(" ", Saved(dest)))
             End Sub)
    End Sub

    <Fact>
    Public Sub TargetSizeLowersTheQualityUntilTheFileFitsAndIsLogged()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 ' "6" means the saved file must stay below 6 × 1024 = 6144 bytes.
                 m.CB_SIZE.Checked = True
                 m.Txt_Size.Text = "6"
                 m.CB_log.Checked = True
                 Drop(m, MakeImage(Path.Combine(src, "a.jpg"), 400, 300))
                 Convert(m)
                 m.Close()
                 Assert.InRange(New FileInfo(Path.Combine(dest, "a_R.jpg")).Length, 1, 6 * 1024 - 1)
                 Dim log As String = File.ReadAllText(Path.Combine(dest, "RCKP_Log.txt"))
                 ' A log line holds the source name, the saved name, the 640×480 size the default
                 ' settings give, then the quality; any quality other than 100 shows the search
                 ' lowered it.
                 Assert.StartsWith("a.jpg" & vbTab & "a_R.jpg" & vbTab & "640×480" & vbTab & "保存品質：", log)
                 Assert.DoesNotContain("保存品質：100" & vbTab, log)
                 Assert.True(Opened(Path.Combine(dest, "RCKP_Log.txt")))
             End Sub)
    End Sub

    <Fact>
    Public Sub MissingFileStopsTheRun()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 Dim gone = MakeImage(Path.Combine(src, "a.jpg"), 40, 30)
                 Drop(m, gone, MakeImage(Path.Combine(src, "b.jpg"), 40, 30))
                 ' The first file is deleted after it is listed. The run shows one message naming
                 ' it and saves nothing, so b.jpg is not converted either: the run ends rather
                 ' than skipping the file.
                 File.Delete(gone)
                 Dim seen = Convert(m)
                 Assert.Single(seen)
                 Assert.Contains("' " & gone & "' は存在しません。", seen(0))
                 Assert.Empty(Saved(dest))
                 Assert.True(m.BtnHenkan.Enabled)
                 m.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunPartWay()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 ' Eight 400x300 files give the run enough work for the click to land before it
                 ' ends.
                 Drop(m, Enumerable.Range(1, 8).Select(Function(i) MakeImage(Path.Combine(src, i & ".jpg"), 400, 300)).ToArray())
                 Dim pressed As Control = Nothing
                 ' A Windows Forms timer ticks only while the UI thread handles messages, so the
                 ' click can only happen if the run lets messages through during its work. Calling
                 ' Stop first keeps the timer to one tick.
                 Dim t As New System.Windows.Forms.Timer With {.Interval = 1}
                 AddHandler t.Tick, Sub()
                                        t.Stop()
                                        ' Where a user clicks: the place that 変換開始 and 変換中止 share.
                                        pressed = m.GP6.GetChildAtPoint(New Point(m.BtnHenkan.Left + m.BtnHenkan.Width \ 2, m.BtnHenkan.Top + m.BtnHenkan.Height \ 2))
                                        CType(pressed, Button).PerformClick()
                                    End Sub
                 ' The timer starts when the stop button appears, that is, once the run has begun.
                 AddHandler m.Btnstop.VisibleChanged, Sub() If m.Btnstop.Visible Then t.Start()
                 Convert(m)
                 ' During the run, the control at the convert button's centre is the stop button.
                 ' Fewer than eight saved files shows that the run ended early.
                 Assert.Same(m.Btnstop, pressed)
                 Assert.InRange(Saved(dest).Length, 0, 7)
                 Assert.False(m.Btnstop.Visible)
                 Assert.True(m.BtnHenkan.Enabled)
                 m.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub HtmlPageLinksEachImageToItsCopiedOriginal()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 ' The extra arguments come in threes of section, key and value, like the Step1
                 ' "key" that the list tests read back with GetSetting. Here they turn on the HTML
                 ' page, title it "album" and open it after the run.
                 Dim m = MainSavingTo(dest, "Step2", "html", "1", "Step2", "mojihtml", "album", "Step2", "openhtml", "1")
                 Drop(m, MakeImage(Path.Combine(src, "a.jpg"), 40, 30))
                 Convert(m)
                 m.Close()
                 Dim page As String = File.ReadAllText(Path.Combine(dest, "album.html"))
                 Assert.Contains("<title>album</title>", page)
                 ' Each image in the page links to a copy of its original under "source", next to
                 ' the resized file.
                 Assert.Contains("<a href=""source/a.jpg""><img src=""a_R.jpg""", page)
                 Assert.True(File.Exists(Path.Combine(dest, "source", "a.jpg")))
                 Assert.True(Opened(Path.Combine(dest, "album.html")))
             End Sub)
    End Sub

    ''' <summary>
    ''' An all-zero EXIF date is not taken as a date. The name falls back to a_R.jpg and the file's
    ''' time stamp is not set from it.
    ''' </summary>
    <Theory>
    <InlineData("2024:05:06 07:08:09", "20240506_070809_R.jpg")>
    <InlineData("0000:00:00 00:00:00", "a_R.jpg")>
    Public Sub NameAndTimeStampTakeTheExifDateWhereItIsOne(taken As String, name As String)
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 m.CBTimeS.Checked = True
                 m.CBFNEX.Checked = True
                 m.CBMF2.Checked = True
                 Drop(m, WithExifDate(MakeImage(Path.Combine(src, "a.jpg"), 40, 30), taken))
                 Assert.Empty(Convert(m))
                 m.Close()
                 Assert.Equal({name}, Saved(dest))
                 ' Two Booleans are compared, so the last write time must equal the EXIF moment
                 ' exactly when the test's date is a real one.
                 Assert.Equal(taken.StartsWith("2024"), File.GetLastWriteTime(Path.Combine(dest, name)) = New Date(2024, 5, 6, 7, 8, 9))
             End Sub)
    End Sub

    <Fact>
    Public Sub EdgeImprovementKeepsTheImageUprightInPreviewAndConversion()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = MainSavingTo(dest)
                 ' With 周辺改善 on and PNG output, the pixel at (20,15) must be orange both in the
                 ' preview and in the saved file, and the saved size must equal the 80x60 source.
                 ' A flipped or mirrored result would put another part of the picture at that
                 ' point.
                 m.RBSS.Checked = True
                 m.RBPng.Checked = True
                 m.CBBEST.Checked = True
                 Drop(m, MakeImage(Path.Combine(src, "a.png"), 80, 60))
                 m.ListBox1.SelectedIndex = 0
                 Dim shown As Color
                 Modals(Sub() m.Kakunin.PerformClick(),
                        Sub(f)
                            ' The pixel is read while the preview is still open, because
                            ' File_Kakunin shows its own 32-bit copy and puts the caller's image
                            ' back at close.
                            shown = CType(CType(f, File_Kakunin).PictureBox1.Image, Bitmap).GetPixel(20, 15)
                            f.Close()
                        End Sub)
                 Convert(m)
                 m.Close()
                 Assert.Equal(Color.Orange.ToArgb(), shown.ToArgb())
                 Using saved As New Bitmap(Path.Combine(dest, "a_R.png"))
                     Assert.Equal(New Size(80, 60), saved.Size)
                     Assert.Equal(Color.Orange.ToArgb(), saved.GetPixel(20, 15).ToArgb())
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AfterTheRunTheCheckedStepsFollow()
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 ' These settings turn on opening the folder, clearing the lists, the end dialog
                 ' and closing the program after the run.
                 Dim m = MainSavingTo(dest, "Step2", "OpenFolder", "1", "Step2", "Listdel", "1", "Step2", "dialog_end", "1", "Step2", "rckp_fin", "1")
                 Drop(m, MakeImage(Path.Combine(src, "a.jpg"), 40, 30), MakeImage(Path.Combine(src, "b.jpg"), 40, 30))
                 Dim seen = Convert(m)
                 ' The end dialog is the run's only window and states how many files were
                 ' converted.
                 Assert.Contains("変換が終了しました。（2 ファイル）", seen.Single())
                 Assert.Equal(0, m.ListBox1.Items.Count + m.ListBox2.Items.Count)
                 Assert.Equal("0", m.Label4.Text)
                 Assert.True(Opened(dest))
                 ' Closing after the run may leave the form either disposed or just hidden, so
                 ' both pass.
                 Assert.True(m.IsDisposed OrElse Not m.Visible)
             End Sub)
    End Sub
End Class
