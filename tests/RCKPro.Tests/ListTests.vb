''' <summary>
''' Checks every way files enter and leave the two file lists: the file dialog, the folder dialog
''' with or without subfolders, drag and drop onto either list, and the remove and clear commands.
''' ListBox1 holds full paths and ListBox2 bare names; the two change together, and Label4 shows
''' their count. Names reduces either list to space-joined file names so one expected string fits
''' both. Shown reads what a file dialog displays.
''' </summary>
Public Class ListTests

    Private Shared Function Names(lb As ListBox) As String
        ' GetFileName leaves ListBox2's bare names as they are and strips the folders from
        ' ListBox1's paths.
        Return String.Join(" ", lb.Items.Cast(Of String)().Select(Function(f) Path.GetFileName(f)))
    End Function

    ''' <summary>The file names that a file dialog's view shows.</summary>
    Private Shared Function Shown(c As Control) As IEnumerable(Of String)
        ' Recurses through nested controls and collects the item texts of every ListView it meets.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) If(TypeOf x Is ListView, CType(x, ListView).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text), Shown(x)))
    End Function

    <Fact>
    Public Sub FileChoiceListsThePickedFiles()
        OnUi(Sub()
                 Dim src = NewFolder()
                 Dim a = MakeImage(Path.Combine(src, "a.jpg"), 40, 30), b = MakeImage(Path.Combine(src, "b.png"), 40, 30)
                 MakeImage(Path.Combine(src, "C.JPG"), 40, 30)
                 ' d.txt must not appear in the dialog, while C.JPG must, so the dialog's filter
                 ' ignores case.
                 File.WriteAllText(Path.Combine(src, "d.txt"), "not an image")
                 Dim m = MainWith("Step1", "key", src)
                 Dim listed As String = ""
                 ' Open is pressed after the dialog has made its thumbnails: pressed while Mono makes
                 ' them, it waits on that thread forever.
                 Modals(Sub() m.BtnSouce.PerformClick(),
                        Sub(f)
                            ' The timer is disposed on its first tick, so it fires only once.
                            Dim later As New System.Windows.Forms.Timer With {.Interval = 500}
                            AddHandler later.Tick, Sub()
                                                       later.Dispose()
                                                       listed = String.Join(" ", Shown(f).OrderBy(Function(x) x, StringComparer.Ordinal))
                                                       ' Picks the plain ComboBox with empty text; the
                                                       ' exact type check excludes derived combo types. It
                                                       ' types two quoted names into it, the form for
                                                       ' choosing several files at once.
                                                       f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = """a.jpg"" ""b.png"""
                                                       Press(f, "Open")
                                                   End Sub
                            later.Start()
                        End Sub)
                 m.Close()
                 Assert.Equal("C.JPG a.jpg b.png", listed)
                 Assert.Equal({a, b}, m.ListBox1.Items.Cast(Of String)())
                 Assert.Equal({"a.jpg", "b.png"}, m.ListBox2.Items.Cast(Of String)())
                 Assert.Equal("2", m.Label4.Text)
                 ' The chosen folder is stored under the key the Main was made with.
                 Assert.Equal(src, GetSetting("RCKP", "Step1", "key", ""))
             End Sub)
    End Sub

    ''' <summary>
    ''' Only .jpg, .png and .tiff files are listed, in either case, and c.txt never. The expected
    ''' order groups the files by extension, jpg then png then tiff, with each top-level file before
    ''' the subfolder one.
    ''' </summary>
    <Theory>
    <InlineData(False, "G7.JPG b.png i9.tiff")>
    <InlineData(True, "G7.JPG d.jpg b.png H8.PNG i9.tiff")>
    Public Sub FolderChoiceListsItsImages(subfolders As Boolean, listed As String)
        OnUi(Sub()
                 Dim src = NewFolder()
                 MakeImage(Path.Combine(src, "G7.JPG"), 40, 30)
                 MakeImage(Path.Combine(src, "b.png"), 40, 30)
                 File.Copy(Path.Combine(src, "b.png"), Path.Combine(src, "i9.tiff"))
                 File.WriteAllText(Path.Combine(src, "c.txt"), "not an image")
                 Directory.CreateDirectory(Path.Combine(src, "sub"))
                 MakeImage(Path.Combine(src, "sub", "d.jpg"), 40, 30)
                 MakeImage(Path.Combine(src, "sub", "H8.PNG"), 40, 30)
                 Dim m = MainWith("Step1", "key2", src)
                 m.CBSubfolder.Checked = subfolders
                 Dim seen = Modals(Sub() m.Button3.PerformClick(), Sub(f) Press(f, "OK"))
                 m.Close()
                 ' seen(1) is the second text collected during the folder choice.
                 Assert.Contains("リサイズ対象フォルダに　［" & src & "］　を指定しました。", seen(1))
                 Assert.Equal(listed, Names(m.ListBox2))
                 Assert.Equal(listed, Names(m.ListBox1))
                 ' Label4 counts the listed names: three without subfolders, five with them.
                 Assert.Equal(CStr(listed.Split(" "c).Length), m.Label4.Text)
             End Sub)
    End Sub

    <Theory>
    <InlineData("ListBox1")>
    <InlineData("ListBox2")>
    Public Sub DropKeepsOnlyImages(target As String)
        OnUi(Sub()
                 Dim m = NewMain()
                 Dim lb As ListBox = If(target = "ListBox1", m.ListBox1, m.ListBox2)
                 ' The paths need not exist. The drop keeps a.jpg, b.PNG and d.TIFF by extension
                 ' alone and leaves out c.txt and the extensionless e.
                 Dim files As New DataObject(DataFormats.FileDrop, {"/p/a.jpg", "/p/b.PNG", "/p/c.txt", "/p/d.TIFF", "/p/e"})
                 Dim enter As New DragEventArgs(files, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
                 Raise(lb, "OnDragEnter", enter)
                 ' A file drop is accepted as Copy. Plain text is refused with None even though
                 ' the caller offered Copy.
                 Assert.Equal(DragDropEffects.Copy, enter.Effect)
                 Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "a.jpg"), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
                 Raise(lb, "OnDragEnter", text)
                 Assert.Equal(DragDropEffects.None, text.Effect)
                 Raise(lb, "OnDragDrop", New DragEventArgs(files, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
                 m.Close()
                 ' A drop on either list fills both lists.
                 Assert.Equal("a.jpg b.PNG d.TIFF", Names(m.ListBox1))
                 Assert.Equal("a.jpg b.PNG d.TIFF", Names(m.ListBox2))
                 Assert.Equal("3", m.Label4.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RemovalKeepsBothListsAndTheCountInStep()
        OnUi(Sub()
                 Dim m = NewMain()
                 Drop(m, "/p/1.jpg", "/p/2.jpg", "/p/3.jpg", "/p/4.jpg", "/p/5.jpg", "/p/6.jpg", "/p/7.jpg")
                 m.ListBox1.SetSelected(0, True)
                 m.ListBox1.SetSelected(2, True)
                 ' Selecting rows 0 and 2 of 1.jpg to 7.jpg removes 1.jpg and 3.jpg. The same rows
                 ' then hold 2.jpg and 5.jpg, which the Delete key removes.
                 m.Button5.PerformClick()
                 Assert.Equal("2.jpg 4.jpg 5.jpg 6.jpg 7.jpg", Names(m.ListBox2))
                 m.ListBox1.SetSelected(0, True)
                 m.ListBox1.SetSelected(2, True)
                 Raise(m.ListBox1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                 Assert.Equal("4.jpg 6.jpg 7.jpg", Names(m.ListBox2))
                 ' Unchecking Cpass shows ListBox2, where row 1 is now 6.jpg; the menu removes it
                 ' from both lists.
                 m.Cpass.Checked = False
                 m.ListBox2.SelectedIndex = 1
                 m.リストから削除ToolStripMenuItem.PerformClick()
                 Assert.Equal("4.jpg 7.jpg", Names(m.ListBox1))
                 Assert.Equal("4.jpg 7.jpg", Names(m.ListBox2))
                 Assert.Equal("2", m.Label4.Text)
                 ' With nothing selected, the menu only shows a message.
                 Assert.Contains("対象ファイルを選択してください。", Modals(Sub() m.リストから削除ToolStripMenuItem.PerformClick()).Single())
                 m.BtnClear.PerformClick()
                 m.Close()
                 Assert.Equal(0, m.ListBox1.Items.Count)
                 Assert.Equal(0, m.ListBox2.Items.Count)
                 Assert.Equal("0", m.Label4.Text)
             End Sub)
    End Sub
End Class
