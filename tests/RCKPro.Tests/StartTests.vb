''' <summary>
''' Checks what Main shows at startup. With saved settings cleared, a shown Main comes up with fixed
''' defaults. Changes made in a running application come back after a close and a fresh start. Each
''' test runs on the shared window thread through OnUi. The second test runs a full Application.Run,
''' and a Timer edits and then closes that run's form. It then reloads the settings and builds a new
''' Main without clearing them.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartRestoresDefaults()
        OnUi(Sub()
                 ' NewMain clears the saved settings and shows the form, so Main_Load has run with
                 ' nothing stored and falls back to its defaults.
                 Dim m = NewMain()
                 Assert.True(m.Visible)
                 Assert.True(m.RBVGA.Checked)
                 Assert.True(m.RBJpg.Checked)
                 Assert.True(m.RBMotoR.Checked)
                 Assert.False(m.Button1.Enabled)
                 Assert.Equal("80", m.CBcl.Text)
                 Assert.Equal("_R", m.TxtFuka.Text)
                 Assert.Equal("300", m.TxtFree.Text)
                 Assert.Equal("4:4:4", m.CBhdq.Text)
                 Assert.Equal("C:\", m.Label1.Text)
                 Assert.Equal("0", m.Label4.Text)
                 m.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSavedAtCloseAreRestoredAtNextStart()
        OnUi(Sub()
                 ' Clearing first means the later asserts can pass only through what this run
                 ' saved.
                 ClearSettings()
                 ' The tick fires only once Application.Run's message loop is running, and it
                 ' stops itself so the edits happen once.
                 Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
                 AddHandler t.Tick, Sub()
                                        t.Stop()
                                        ' The My.Forms default instance is the form that
                                        ' Application.Run started.
                                        Dim first As RCKPro.Main = RCKPro.My.MyProject.Forms.Main
                                        first.RBPng.Checked = True
                                        first.RBSVGA.Checked = True
                                        first.TxtFuka.Text = "_small"
                                        first.TxtFree3C.Text = "720"
                                        first.CBSubfolder.Checked = True
                                        first.TabC.SelectedIndex = 1
                                        first.Close()
                                    End Sub
                 t.Start()
                 RCKPro.My.MyProject.Application.Run(New String() {})
                 ' Reload rereads what was saved at shutdown in place of values cached earlier in
                 ' this process.
                 RCKPro.My.MySettings.Default.Reload()
                 ' clear:=False keeps the saved values, so Main_Load restores them.
                 Dim m = NewMain(clear:=False)
                 Assert.True(m.RBPng.Checked)
                 Assert.True(m.RBSVGA.Checked)
                 Assert.Equal("_small", m.TxtFuka.Text)
                 Assert.Equal("720", m.TxtFree3C.Text)
                 Assert.True(m.CBSubfolder.Checked)
                 Assert.Equal(1, m.TabC.SelectedIndex)
                 ' Tab set back to 0 and saved, so later starts do not open on the second tab.
                 m.TabC.SelectedIndex = 0
                 m.Close()
                 RCKPro.My.MySettings.Default.Save()
             End Sub)
    End Sub
End Class
