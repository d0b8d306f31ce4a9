''' <summary>
''' Checks that each mode of the second size tab gives the same target size in the preview message
''' as in the converted file. It also checks that preview and conversion refuse the same bad values
''' with the same message. SecondTab prepares a Main for a mode by looking up controls by name. Each
''' rule goes through all four preview entries and the convert button, and an empty destination
''' confirms nothing was written.
''' </summary>
Public Class SizeRuleTests

    ''' <summary>A Main saving into dest, on the second size tab with mode's radio checked and value typed.</summary>
    Private Shared Function SecondTab(dest As String, mode As String, value As String) As RCKPro.Main
        Dim m = MainSavingTo(dest)
        m.TabC.SelectedIndex = 1
        ' The radio button is found as "RB" plus the mode. Mode F fills Txt_W and Txt_H from two
        ' space-separated values; any other mode fills "Txt" plus the mode with one value.
        CType(m.Controls.Find("RB" & mode, True).Single(), RadioButton).Checked = True
        Dim boxes As String() = If(mode = "F", {"Txt_W", "Txt_H"}, {"Txt" & mode})
        Dim values As String() = value.Split(" "c)
        For i As Integer = 0 To boxes.Length - 1
            m.Controls.Find(boxes(i), True).Single().Text = values(i)
        Next
        Return m
    End Function

    ''' <summary>
    ''' Free 200 on 300x400 keeps the width at 200 and gives a height of 400 × 200 / 300 ≈ 266.7,
    ''' saved as 267; Free2 fixes the height the same way. Free3 caps the longer side, Free4 150
    ''' turns 400x300 into 200x150, Per 25 gives 100x75, and F sets both sides as given.
    ''' </summary>
    <Theory>
    <InlineData("Free", "200", 400, 300, 200, 150)>
    <InlineData("Free", "200", 300, 400, 200, 267)>
    <InlineData("Free2", "200", 400, 300, 267, 200)>
    <InlineData("Free3", "200", 400, 300, 200, 150)>
    <InlineData("Free3", "200", 300, 400, 150, 200)>
    <InlineData("Free4", "150", 400, 300, 200, 150)>
    <InlineData("Free4", "150", 300, 400, 150, 200)>
    <InlineData("Per", "25", 400, 300, 100, 75)>
    <InlineData("F", "120 90", 300, 400, 120, 90)>
    Public Sub PreviewAndConversionSizeTheSecondTabModesAlike(mode As String, value As String, w As Integer, h As Integer, toW As Integer, toH As Integer)
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = SecondTab(dest, mode, value)
                 Drop(m, MakeImage(Path.Combine(src, "a.jpg"), w, h))
                 m.ListBox1.SelectedIndex = 0
                 Dim seen = Modals(Sub() m.Kakunin.PerformClick())
                 Modals(Sub() m.BtnHenkan.PerformClick())
                 m.TabC.SelectedIndex = 0
                 m.Close()
                 ' Str turns 200 into " 200", matching the spaces the preview message puts before
                 ' each number.
                 Assert.Contains("［" & Str(toW) & "×" & Str(toH) & "］", seen.Single())
                 Using saved As New Bitmap(Path.Combine(dest, "a_R.jpg"))
                     Assert.Equal(New Size(toW, toH), saved.Size)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' Empty text, a letter O typed for a zero, and 0.4 percent are all refused as 0. A missing or
    ''' non-numeric target size and an empty list each have their own message.
    ''' </summary>
    <Theory>
    <InlineData("F", "0 90", "リサイズ後の横サイズと縦サイズを入力してください。")>
    <InlineData("FreeB", "0", "横サイズ優先に「0」は指定できません。")>
    <InlineData("Free2C", "0", "縦サイズ優先に「0」は指定できません。")>
    <InlineData("PerC", "0", "パーセント指定に「0」は指定できません。")>
    <InlineData("Free", "", "横サイズ優先に「0」は指定できません。")>
    <InlineData("F", "12O 90", "リサイズ後の横サイズと縦サイズを入力してください。")>
    <InlineData("Free3", "2OO", "長辺サイズ優先に「0」は指定できません。")>
    <InlineData("Per", "0.4", "パーセント指定に「0」は指定できません。")>
    <InlineData("Free", "200", "有効なファイルサイズを入力してください。")>
    <InlineData("Free", "200", "有効なファイルサイズを入力してください。", "2OO")>
    <InlineData("Free3", "200", "対象ファイルを選択してください。")>
    Public Sub PreviewAndConversionRefuseZeroEmptyAndNonNumericValues(mode As String, value As String, message As String, Optional size As String = "")
        OnUi(Sub()
                 Dim src = NewFolder(), dest = NewFolder()
                 Dim m = SecondTab(dest, mode, value)
                 ' Target size is turned on only for the cases about it, with the optional size
                 ' text.
                 If message.StartsWith("有効") Then m.CB_SIZE.Checked = True : m.Txt_Size.Text = size
                 ' In the no-file case nothing is dropped, so nothing can be selected.
                 If Not message.StartsWith("対象") Then
                     Drop(m, MakeImage(Path.Combine(src, "a.jpg"), 40, 30))
                     m.ListBox1.SelectedIndex = 0
                     m.ListBox2.SelectedIndex = 0
                 End If
                 ' Each of the four entries must raise exactly one window, the refusal message.
                 Dim previews = {"Kakunin", "ListBox1", "ListBox2", "Menu"}.Select(Function(entry) PreviewTests.Preview(m, entry).Single()).ToList()
                 Dim convert = Modals(Sub() m.BtnHenkan.PerformClick())
                 m.TabC.SelectedIndex = 0
                 m.Close()
                 Assert.All(previews, Sub(seen) Assert.Contains(message, seen))
                 Assert.Contains(message, convert.Single())
                 Assert.Empty(Directory.GetFiles(dest))
             End Sub)
    End Sub

    <Fact>
    Public Sub PreviewSearchesTheQualityForTheTargetSize()
        OnUi(Sub()
                 Dim m = NewMain()
                 m.CBExif.Checked = False
                 m.CB_SIZE.Checked = True
                 m.Txt_Size.Text = "6"
                 Drop(m, MakeImage(Path.Combine(NewFolder(), "a.jpg"), 400, 300))
                 m.ListBox1.SelectedIndex = 0
                 Dim written As Long
                 Dim seen = Modals(Sub() m.Kakunin.PerformClick(),
                                   Sub(f)
                                       written = New FileInfo(Path.GetTempPath() & "\RCKP_Tmp.jpg").Length
                                       f.Close()
                                   End Sub)
                 m.Close()
                 ' The temporary file is checked while the preview is open. It must be below 6 KiB
                 ' and the reported quality between 2 and 99, so the search lowered the quality.
                 Assert.InRange(written, 1, 6 * 1024 - 1)
                 Dim quality As Integer = CInt(Text.RegularExpressions.Regex.Match(seen.Single(), "保存品質：\s*(\d+)").Groups(1).Value)
                 Assert.InRange(quality, 2, 99)
             End Sub)
    End Sub
End Class
