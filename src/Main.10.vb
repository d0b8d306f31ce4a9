' Saves the form's option controls when the window closes, and keeps those controls' enabled and
' visible states consistent while the user edits them. On close, each checkbox, radio set and text
' box is first turned into a numeric code or string in a reg field, and only then are all fields
' written with SaveSetting under the RCKP application. The output-format handlers (JPG, PNG, BMP,
' TIF) switch on or off the options that only JPG output offers, and make the HTML controls follow
' CB_html. Button3 picks the source folder, stores it under Step1/key2 and passes it to GetFiles;
' Button2 opens Form3 modally.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two phases: read every control into its reg field, then write all fields. Encodings
    ''' differ per key: 1/2 for Fuka, rename, password and folder options, 1/0 for most later
    ''' checkboxes, and inverted for CBMF2. Each mapping must stay as written for a stored value to
    ''' keep its meaning.
    ''' </summary>
    Private Sub Main_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        reg1 = m_MotoDir

        ' Radio codes use separate Ifs with no Else. If no button in a set is checked, the reg
        ' field keeps its earlier value and is saved unchanged. If more than one were checked, the
        ' last matching If would win.
        If RBMotoR.Checked Then
            reg2 = 1
        End If
        If RBDR.Checked Then
            reg2 = 2
        End If
        If RBCustom.Checked Then
            reg2 = 3
        End If

        reg3 = TxtFuka.Text
        reg35 = TxtFuka2.Text

        ' The paired If / If Not behaves as If/Else: checked stores 1 and unchecked stores 2;
        ' CBFuka2 below does the same.
        If CBFuka.Checked Then
            reg7 = 1
        End If
        If Not CBFuka.Checked Then
            reg7 = 2
        End If
        If CBFuka2.Checked Then
            reg34 = 1
        End If
        If Not CBFuka2.Checked Then
            reg34 = 2
        End If

        ' Text boxes are copied as raw strings with no parsing or range checks, so an empty or
        ' non-numeric entry is saved exactly as typed.
        reg8 = TxtFree.Text 'RBF
        reg12 = TxtFree2.Text 'RBFree2
        reg14 = TxtFree3.Text 'RBFree3
        reg15 = TxtPer.Text 'RBPer
        reg16 = TxtFree4.Text 'RBFree4
        reg21 = Txt_W.Text
        reg22 = Txt_H.Text

        ' The B and C sets mirror the first set of size fields and go to keys with a B or C
        ' suffix; the C set has no width/height boxes.
        reg39 = TxtFreeB.Text 'RBF
        reg40 = TxtFree2B.Text 'RBFree2
        reg41 = TxtFree3B.Text 'RBFree3
        reg42 = TxtPerB.Text 'RBPer
        reg43 = TxtFree4B.Text 'RBFree4
        reg44 = Txt_WB.Text
        reg45 = Txt_HB.Text

        reg47 = TxtFreeC.Text 'RBF
        reg48 = TxtFree2C.Text 'RBFree2
        reg49 = TxtFree3C.Text 'RBFree3
        reg50 = TxtPerC.Text 'RBPer
        reg51 = TxtFree4C.Text 'RBFree4

        reg54 = CBhdq.Text 'CSS 圧縮率

        reg13 = CBcl.Text

        If CBCS.Checked = False Then
            reg55 = 0
        Else
            reg55 = 1
        End If

        If CBRename.Checked Then
            reg25 = 1
        Else
            reg25 = 2
        End If

        reg26 = TxtRename.Text

        '2020-01-01 追加
        'reg27チェックボックス
        'reg28テキストの中
        reg28 = Txt_Size.Text


        ' reg5 is one code shared by all the size radio buttons. The 3:2 variants of the first six
        ' sizes add 20 (RBXGA 1 → RBXGA32 21, RBSS 6 → RBSS32 26), while UXGA and SXGA go 14 → 27
        ' and 15 → 28; 7 and 9–13 are never stored in reg5. The order of the blocks sets priority
        ' if several are checked.
        If RBXGA.Checked Then
            reg5 = 1
        End If
        If RBSVGA.Checked Then
            reg5 = 2
        End If
        If RBVGA.Checked Then
            reg5 = 3
        End If
        If RBHVGA.Checked Then
            reg5 = 4
        End If
        If RBQVGA.Checked Then
            reg5 = 5
        End If
        If RBSS.Checked Then
            reg5 = 6
        End If

        If RBUXGA.Checked Then
            reg5 = 14
        End If
        If RBSXGA.Checked Then
            reg5 = 15
        End If

        If RBMoto.Checked Then
            reg5 = 8
        End If

        '3:2のサイズ
        If RBXGA32.Checked Then
            reg5 = 21
        End If
        If RBSVGA32.Checked Then
            reg5 = 22
        End If
        If RBVGA32.Checked Then
            reg5 = 23
        End If
        If RBHVGA32.Checked Then
            reg5 = 24
        End If
        If RBQVGA32.Checked Then
            reg5 = 25
        End If
        If RBSS32.Checked Then
            reg5 = 26
        End If
        If RBUXGA32.Checked Then
            reg5 = 27
        End If
        If RBSXGA32.Checked Then
            reg5 = 28
        End If

        ' reg53 holds the custom-size mode across three sets. The base set uses 7 and 9–13,
        ' skipping 8, which reg5 uses for RBMoto. The B set runs 16–21 and the C set 22–26, each
        ' in the order Free, Free2, Free3, Per, Free4, F; the C set has no F button. Codes such as
        ' 22 overlap reg5 codes but are saved under a different key (Step3/opt2 rather than
        ' Step3/opt).
        If RBFree.Checked Then
            reg53 = 7
        End If
        If RBFreeB.Checked Then
            reg53 = 16
        End If
        If RBFreeC.Checked Then
            reg53 = 22
        End If
        If RBFree2.Checked Then
            reg53 = 9
        End If
        If RBFree2B.Checked Then
            reg53 = 17
        End If
        If RBFree2C.Checked Then
            reg53 = 23
        End If
        If RBFree3.Checked Then
            reg53 = 10
        End If
        If RBFree3B.Checked Then
            reg53 = 18
        End If
        If RBFree3C.Checked Then
            reg53 = 24
        End If
        If RBFree4.Checked Then
            reg53 = 12
        End If
        If RBFree4B.Checked Then
            reg53 = 20
        End If
        If RBFree4C.Checked Then
            reg53 = 26
        End If
        If RBPer.Checked Then
            reg53 = 11
        End If
        If RBPerB.Checked Then
            reg53 = 19
        End If
        If RBPerC.Checked Then
            reg53 = 25
        End If
        If RBF.Checked Then
            reg53 = 13
        End If
        If RBFB.Checked Then
            reg53 = 21
        End If

        ' reg6 stores 1–4 for RB1–RB4; reg9 below stores the output format as JPG 1, PNG 2, BMP 3,
        ' GIF 4, TIF 5.
        If RB1.Checked Then
            reg6 = 1
        End If
        If RB2.Checked Then
            reg6 = 2
        End If
        If RB3.Checked Then
            reg6 = 3
        End If
        If RB4.Checked Then
            reg6 = 4
        End If
        If RBJpg.Checked Then
            reg9 = 1
        End If
        If RBPng.Checked Then
            reg9 = 2
        End If
        If RBBmp.Checked Then
            reg9 = 3
        End If
        If RBGif.Checked Then
            reg9 = 4
        End If
        If RBTif.Checked Then
            reg9 = 5
        End If

        If Cpass.Checked Then
            reg11 = 1
        Else
            reg11 = 2
        End If

        If CB_OpenFolder.Checked Then
            reg17 = 1
        Else
            reg17 = 2
        End If
        If CB_html.Checked Then
            reg18 = 1
        Else
            reg18 = 2
        End If
        reg19 = Txt_html.Text
        If CB_openhtml.Checked Then
            reg20 = 1
        Else
            reg20 = 2
        End If

        If CBExif.Checked Then
            reg23 = 1
        Else
            reg23 = 2
        End If


        If CB_GPS.Checked Then
            reg52 = 1
        Else
            reg52 = 0
        End If

        ' The codes do not follow the button numbers: RBext3 stores 1, RBext1 stores 2 and RBext2
        ' stores 3.
        If RBext3.Checked Then
            reg24 = 1
        End If
        If RBext1.Checked Then
            reg24 = 2
        End If
        If RBext2.Checked Then
            reg24 = 3
        End If

        '2006/12/29
        If CB_SIZE.Checked Then
            reg27 = 1
        Else
            reg27 = 2
        End If

        'リサイズログを取る
        If CB_log.Checked Then
            reg29 = 1
        Else
            reg29 = 0
        End If

        If CBTimeS.Checked Then
            reg30 = 1
        Else
            reg30 = 0
        End If

        If CBBEST.Checked Then
            reg31 = 1
        Else
            reg31 = 0
        End If

        If CBtopmost.Checked Then
            reg32 = 1
        Else
            reg32 = 0
        End If

        If CBkakunintopmost.Checked Then
            reg33 = 1
        Else
            reg33 = 0
        End If

        ' This is inverted compared with the other checkboxes: checked stores 0 and unchecked
        ' stores 1.
        If CBMF2.Checked Then
            reg36 = 0
        Else
            reg36 = 1
        End If

        If CBFNEX.Checked Then
            reg37 = 1
        Else
            reg37 = 0
        End If

        If CBSubfolder.Checked Then
            reg38 = 1
        Else
            reg38 = 0
        End If

        If Listdel.Checked = True Then
            reg46 = 1
        Else
            reg46 = 2
        End If

        If cb_dialog_end.Checked Then
            reg56 = 1
        Else
            reg56 = 0
        End If

        If CB_end_beep.Checked Then
            reg57 = 1
        Else
            reg57 = 0
        End If

        'もしCB_finがOnならreg58を書き込む
        If CB_fin.Checked Then
            reg58 = 1
        Else
            reg58 = 0
        End If

        '終了時にレジストリを保存
        SaveSetting("RCKP", "Step2", "opt1", reg2)
        SaveSetting("RCKP", "Step2", "opt2", reg3)

        SaveSetting("RCKP", "Step3", "opt", reg5)
        SaveSetting("RCKP", "Step3", "opt2", reg53)

        SaveSetting("RCKP", "Step4", "opt", reg6)

        SaveSetting("RCKP", "Step2", "opt4", reg7)
        SaveSetting("RCKP", "Step3", "Free", reg8)
        SaveSetting("RCKP", "Step3", "Free2", reg12)
        SaveSetting("RCKP", "Step5", "Kakucho", reg9)
        SaveSetting("RCKP", "Step1", "pass", reg11)
        SaveSetting("RCKP", "Step5", "Conp", reg13)
        SaveSetting("RCKP", "Step3", "Free3", reg14)
        SaveSetting("RCKP", "Step3", "Per", reg15)
        SaveSetting("RCKP", "Step3", "Free4", reg16)

        SaveSetting("RCKP", "Step2", "OpenFolder", reg17)
        SaveSetting("RCKP", "Step2", "html", reg18)
        SaveSetting("RCKP", "Step2", "mojihtml", reg19)
        SaveSetting("RCKP", "Step2", "openhtml", reg20)
        SaveSetting("RCKP", "Step3", "RBF_W", reg21)
        SaveSetting("RCKP", "Step3", "RBF_H", reg22)
        ' Section names vary in case (step5 vs Step5, step2 vs Step2), but registry key names are
        ' case-insensitive, so both spellings reach the same section.
        SaveSetting("RCKP", "step5", "Exif", reg23)
        SaveSetting("RCKP", "step2", "ext", reg24)
        SaveSetting("RCKP", "step2", "renamecheck", reg25)
        SaveSetting("RCKP", "step2", "renametxt", reg26)

        SaveSetting("RCKP", "step5", "Size", reg27)
        SaveSetting("RCKP", "step5", "Size_n", reg28)

        SaveSetting("RCKP", "step2", "log", reg29)

        SaveSetting("RCKP", "step2", "ExifTime", reg30)
        SaveSetting("RCKP", "step5", "Best", reg31)

        SaveSetting("RCKP", "step2", "topmost", reg32)

        SaveSetting("RCKP", "Step2", "topmostG", reg33)

        SaveSetting("RCKP", "Step2", "fuka2", reg34)
        SaveSetting("RCKP", "Step2", "fuka2txt", reg35)

        SaveSetting("RCKP", "Step2", "ExFilenameFuka", reg36)

        SaveSetting("RCKP", "Step2", "Exfilename", reg37)

        SaveSetting("RCKP", "Step2", "Subfolder", reg38)

        '2020-10-05
        SaveSetting("RCKP", "Step3", "FreeB", reg39)
        SaveSetting("RCKP", "Step3", "Free2B", reg40)
        SaveSetting("RCKP", "Step3", "Free3B", reg41)
        SaveSetting("RCKP", "Step3", "PerB", reg42)
        SaveSetting("RCKP", "Step3", "Free4B", reg43)
        SaveSetting("RCKP", "Step3", "RBF_WB", reg44)
        SaveSetting("RCKP", "Step3", "RBF_HB", reg45)

        SaveSetting("RCKP", "Step2", "Listdel", reg46)

        '2021-04-10
        SaveSetting("RCKP", "Step3", "FreeC", reg47)
        SaveSetting("RCKP", "Step3", "Free2C", reg48)
        SaveSetting("RCKP", "Step3", "Free3C", reg49)
        SaveSetting("RCKP", "Step3", "PerC", reg50)
        SaveSetting("RCKP", "Step3", "Free4C", reg51)

        '2022-09-07
        SaveSetting("RCKP", "Step2", "GPS", reg52)


        '2023-08-20
        SaveSetting("RCKP", "Step4", "CSS", reg54)
        SaveSetting("RCKP", "Step4", "CBCS", reg55)

        SaveSetting("RCKP", "Step2", "dialog_end", reg56)
        SaveSetting("RCKP", "Step2", "dialog_end_beep", reg57)

        SaveSetting("RCKP", "Step2", "rckp_fin", reg58)
    End Sub

    ''' <summary>
    ''' Opens Form3 as a modal dialog, so this handler waits until Form3 closes.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        'Form3を手作りする場合
        Dim fm3 As New Form3()
        fm3.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, when closed, so it is released
        ' explicitly here.
        fm3.Dispose()

    End Sub

    ''' <summary>
    ''' Exactly one of the two list boxes is visible after each change: ListBox1 when Cpass is
    ''' checked, ListBox2 otherwise. Because this runs only on a change, it does not set the
    ''' visibility before Cpass first changes.
    ''' </summary>
    Private Sub Cpass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cpass.CheckedChanged
        Select Case Cpass.Checked
            Case True
                ListBox1.Visible = True
                ListBox2.Visible = False
            Case False
                ListBox1.Visible = False
                ListBox2.Visible = True
        End Select

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim fbd As New FolderBrowserDialog

        ' m_DD is reloaded from Step1/key2 (default C:\) before the dialog opens. After Cancel it
        ' therefore holds the saved folder rather than any earlier in-memory value.
        m_DD = GetSetting("RCKP", "Step1", "key2", "C:\")
        fbd.SelectedPath = m_DD

        '上部に表示する説明テキストを指定する
        fbd.Description = "指定したフォルダ内にある画像をリサイズします。"

        If fbd.ShowDialog() = DialogResult.OK Then

            ' On OK the folder is announced, saved, and only then loaded by GetFiles; Cancel skips
            ' all three.
            m_DD = fbd.SelectedPath
            MsgBox("リサイズ対象フォルダに　［" & m_DD & "］　を指定しました。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
            SaveSetting("RCKP", "Step1", "key2", m_DD)
            GetFiles(m_DD)
        End If
    End Sub

    ''' <summary>
    ''' PNG output disables CBcl, Exif, log, CB_SIZE with its text and label, GPS, CBCS and CBhdq.
    ''' Nothing is restored when PNG is unchecked.
    ''' </summary>
    Private Sub RBPng_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPng.CheckedChanged
        If RBPng.Checked Then
            CBcl.Enabled = False

            CBExif.Enabled = False
            Label6.Enabled = False
            CB_log.Enabled = False
            CB_SIZE.Enabled = False
            Txt_Size.Enabled = False
            Label8.Enabled = False
            CB_GPS.Enabled = False
            CBCS.Enabled = False
            CBhdq.Enabled = False

            ' Txt_html and CB_openhtml end enabled only when CB_html is both checked and enabled;
            ' the second test overrides the first when CB_html is disabled.
            If CB_html.Checked Then
                Txt_html.Enabled = True
                CB_openhtml.Enabled = True
            Else
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
            End If

            If CB_html.Enabled = False Then
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
            End If

            ' This runs after the HTML tests, so in this pass it changes only CB_html itself.
            If RBMotoR.Checked Then
                CB_html.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' TIF disables the same options as PNG and BMP, and also all three HTML controls regardless of
    ''' CB_html.
    ''' </summary>
    Private Sub RBTif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBTif.CheckedChanged
        If RBTif.Checked Then
            CBcl.Enabled = False

            CBExif.Enabled = False
            Label6.Enabled = False

            CB_html.Enabled = False
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
            CB_log.Enabled = False
            CB_SIZE.Enabled = False
            Txt_Size.Enabled = False

            Label8.Enabled = False
            CB_GPS.Enabled = False

            CBCS.Enabled = False
            CBhdq.Enabled = False


        Else
            ' Leaving TIF re-enables the three HTML controls without checking CB_html. The PNG,
            ' BMP and JPG handlers only ever disable CB_html, so this is the one place here where
            ' CB_html is enabled again.
            CB_html.Enabled = True
            CB_openhtml.Enabled = True
            Txt_html.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Makes the same state changes as the PNG handler, including the HTML and RBMotoR rules.
    ''' </summary>
    Private Sub RBBmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBBmp.CheckedChanged
        If RBBmp.Checked Then
            CBcl.Enabled = False

            CBExif.Enabled = False
            Label6.Enabled = False
            CB_log.Enabled = False
            CB_SIZE.Enabled = False
            Txt_Size.Enabled = False
            Label8.Enabled = False
            CB_GPS.Enabled = False
            CBCS.Enabled = False
            CBhdq.Enabled = False

            If CB_html.Checked Then
                Txt_html.Enabled = True
                CB_openhtml.Enabled = True
            Else
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
            End If

            If CB_html.Enabled = False Then
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
            End If

            If RBMotoR.Checked Then
                CB_html.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' JPG output first re-enables its options, then narrows them: CBCS, Exif and CB_SIZE each
    ''' switch their dependent controls.
    ''' </summary>
    Private Sub RBJpg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBJpg.CheckedChanged
        If RBJpg.Checked Then
            CBcl.Enabled = True
            CBExif.Enabled = True
            Label6.Enabled = True
            CB_log.Enabled = True
            CB_SIZE.Enabled = True
            Txt_Size.Enabled = True
            Label8.Enabled = True
            CBCS.Enabled = True

            ' When CBCS is checked, CBhdq is enabled and Exif, GPS and the size text are disabled.
            ' Otherwise CBhdq is disabled, and Exif and the size text keep the enabled state set
            ' above.
            If CBCS.Checked Then
                CBhdq.Enabled = True

                CBExif.Enabled = False
                Txt_Size.Enabled = False
                Label8.Enabled = False
                CB_GPS.Enabled = False
                '画質指定のコダワリレベルを有効にする
                'CCS 圧縮率(%) を有効にする
            Else
                CBhdq.Enabled = False
            End If

            ' GPS follows the Exif checkbox only while Exif is enabled, so with CBCS checked it
            ' stays disabled.
            If CBExif.Enabled Then
                If CBExif.Checked Then
                    CB_GPS.Enabled = True
                Else
                    CB_GPS.Enabled = False
                End If
            End If

            ' CB_SIZE is always enabled at this point, so this block always runs, and it runs
            ' after the CBCS block. With CBCS and CB_SIZE both checked, Txt_Size and Label8 end
            ' enabled even though the CBCS block disabled them, and CBcl and Label6 end disabled.
            If CB_SIZE.Enabled Then
                If CB_SIZE.Checked Then
                    Txt_Size.Enabled = True
                    Label8.Enabled = True
                    Label6.Enabled = False
                    CBcl.Enabled = False
                Else

                    Txt_Size.Enabled = False
                    Label8.Enabled = False
                End If
            End If

            If CB_html.Checked Then
                Txt_html.Enabled = True
                CB_openhtml.Enabled = True
            Else
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
            End If

            If CB_html.Enabled = False Then
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
            End If

            ' As in the PNG handler, RBMotoR disables CB_html only after the HTML tests have run.
            If RBMotoR.Checked Then
                CB_html.Enabled = False
            End If
        End If
    End Sub

End Class
