''' <summary>
''' Checks how the option controls enable, disable and exclude one another as a user clicks them,
''' and that the save-folder dialog stores its choice. Each test works on a fresh Main and reads
''' Enabled, Checked, Visible or TopMost right after each change. The order of the steps is the
''' order of the rules being checked.
''' </summary>
Public Class OptionTests

    <Fact>
    Public Sub SaveFolderModesSwitchBrowseAndHtmlAndBrowseKeepsTheFolder()
        OnUi(Sub()
                 Dim dest = NewFolder()
                 Dim m = MainWith("Step2", "opt3", dest)
                 m.CB_html.Checked = True
                 ' RBCustom enables the folder button and label together with opening the folder
                 ' and the HTML options. RBDR keeps HTML but turns off the folder choice. RBMotoR
                 ' also turns off opening the folder and the HTML options.
                 m.RBCustom.PerformClick()
                 Assert.True(m.Button1.Enabled AndAlso m.Label1.Enabled AndAlso m.CB_OpenFolder.Enabled AndAlso m.CB_html.Enabled AndAlso m.Txt_html.Enabled)
                 m.RBDR.PerformClick()
                 Assert.False(m.Button1.Enabled OrElse m.Label1.Enabled)
                 Assert.True(m.CB_html.Enabled AndAlso m.CB_openhtml.Enabled)
                 m.RBMotoR.PerformClick()
                 Assert.False(m.CB_OpenFolder.Enabled OrElse m.CB_html.Enabled OrElse m.Txt_html.Enabled OrElse m.CB_openhtml.Enabled)
                 ' With TIFF output the HTML options stay off even in RBCustom mode.
                 m.RBTif.Checked = True
                 m.RBCustom.PerformClick()
                 Assert.False(m.CB_html.Enabled OrElse m.Txt_html.Enabled)
                 Dim seen = Modals(Sub() m.Button1.PerformClick(), Sub(f) Press(f, "OK"))
                 m.Close()
                 Assert.Contains("リサイズ画像保存フォルダに　" & dest & "　を指定しました。", seen(1))
                 Assert.Equal(dest, m.Label1.Text)
                 ' The chosen folder shows in Label1 and is stored under Step2 "opt3".
                 Assert.Equal(dest, GetSetting("RCKP", "Step2", "opt3", ""))
             End Sub)
    End Sub

    <Fact>
    Public Sub FormatChoiceSwitchesTheJpegOptions()
        OnUi(Sub()
                 Dim m = NewMain()
                 m.RBPng.Checked = True
                 ' PNG output turns off the JPEG-only options, and JPEG brings them back.
                 Assert.False(m.CBcl.Enabled OrElse m.CBExif.Enabled OrElse m.CB_log.Enabled OrElse m.CB_SIZE.Enabled OrElse m.CBCS.Enabled)
                 m.RBJpg.Checked = True
                 Assert.True(m.CBcl.Enabled AndAlso m.CBExif.Enabled AndAlso m.CB_log.Enabled AndAlso m.CB_SIZE.Enabled AndAlso m.CBCS.Enabled)
                 m.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ChromaSubsamplingAndTargetSizeExcludeEachOther()
        OnUi(Sub()
                 Dim m = NewMain()
                 ' Target size turns off CBcl. Checking CBCS then unchecks target size, turns off
                 ' CBExif and CB_GPS, and enables CBhdq and CBcl. Checking target size again
                 ' reverses all of this.
                 m.CB_SIZE.Checked = True
                 Assert.False(m.CBcl.Enabled)
                 m.CBCS.Checked = True
                 Assert.False(m.CB_SIZE.Checked OrElse m.CBExif.Enabled OrElse m.CB_GPS.Enabled)
                 Assert.True(m.CBhdq.Enabled AndAlso m.CBcl.Enabled)
                 m.CB_SIZE.Checked = True
                 Assert.False(m.CBCS.Checked OrElse m.CBcl.Enabled OrElse m.CBhdq.Enabled)
                 Assert.True(m.Txt_Size.Enabled AndAlso m.CBExif.Enabled)
                 m.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub OptionsEnableTheirOwnFields()
        OnUi(Sub()
                 Dim m = NewMain()
                 m.CBExif.Checked = False
                 Assert.False(m.CB_GPS.Enabled)
                 m.CBExif.Checked = True
                 Assert.True(m.CB_GPS.Enabled)
                 For Each pair In {Tuple.Create(Of CheckBox, Control)(m.CBRename, m.TxtRename), Tuple.Create(Of CheckBox, Control)(m.CBFuka2, m.TxtFuka2), Tuple.Create(Of CheckBox, Control)(m.CBFNEX, m.CBMF1)}
                     pair.Item1.Checked = True
                     Assert.True(pair.Item2.Enabled)
                     pair.Item1.Checked = False
                     Assert.False(pair.Item2.Enabled)
                 Next
                 ' The end dialog and the end beep exclude each other.
                 m.cb_dialog_end.Checked = True
                 Assert.False(m.CB_end_beep.Enabled)
                 m.Cpass.Checked = False
                 Assert.True(m.ListBox2.Visible AndAlso Not m.ListBox1.Visible)
                 m.CBtopmost.Checked = True
                 Assert.True(m.TopMost)
                 m.CBtopmost.Checked = False
                 Assert.False(m.TopMost)
                 m.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub EdgeImprovementNoticeOnlyOnA32BitOs()
        OnUi(Sub()
                 Dim m = NewMain()
                 ' Raising OnClick toggles the box as a user click does. The notice appears only
                 ' when the OS is 32-bit.
                 Dim seen = Modals(Sub() Raise(m.CBBEST, "OnClick", EventArgs.Empty))
                 Assert.True(m.CBBEST.Checked)
                 Assert.Equal(If(Environment.Is64BitOperatingSystem, 0, 1), seen.Count)
                 m.Close()
                 ' Form4 is also shown directly, so its text is checked on any OS.
                 Dim notice As New Form4()
                 seen = Modals(Sub() Assert.Equal(DialogResult.OK, notice.ShowDialog()), Sub(f) Press(f, "OK"))
                 Assert.Contains("9倍", seen.Single())
             End Sub)
    End Sub
End Class
