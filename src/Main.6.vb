Option Compare Text
Imports System
Imports System.ComponentModel.ByteConverter

Imports System.Drawing.Imaging
Imports System.IO.Path
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the settings saved in the registry at the last exit into the controls. It also sets
    ''' which input boxes are enabled so that they match the restored check boxes and radios.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '位置
        If Me.Location.X <= 0 Or Me.Location.Y <= 0 Then
            ' Because the test uses Or, a location with either coordinate at zero or below is
            ' replaced as a whole. For example, (300, -4) becomes (-10, 0), and so does (0, 200).
            ' Only a location with both coordinates positive is kept.
            Me.Location = New System.Drawing.Point(-10, 0)
        End If

        ' From here to the end, a failing statement is skipped and loading continues, so a stored
        ' value that cannot be read, compared or assigned never stops the window from opening. The
        ' position check above runs before this line and is not covered by it.
        On Error Resume Next
        Application.EnableVisualStyles()

        '------前回終了時の設定を取り出す

        'Step1
        r1 = GetSetting("RCKP", "Step1", "key", "C:\")
        ' GetSetting reads a string from the registry area kept for the application name RCKP. It
        ' returns the default given here when the section or key does not exist yet, so on first
        ' run key2 gives "C:\" and pass gives "1".
        r10 = GetSetting("RCKP", "Step1", "key2", "C:\")
        r11 = GetSetting("RCKP", "Step1", "pass", "1")

        'Step2
        r2 = GetSetting("RCKP", "Step2", "opt1", "1")
        ' This value is copied unchanged into TxtFuka.Text further down. On first run the box
        ' therefore shows "_R", whether or not the r7 block enables it.
        r3 = GetSetting("RCKP", "Step2", "opt2", "_R")

        r4 = GetSetting("RCKP", "Step2", "opt3", "C:\")
        ' These four keys feed CB_OpenFolder, CB_html, Txt_html and CB_openhtml. Three of them
        ' default to "2", and in their blocks 2 means unchecked, so on first run the folder and
        ' HTML options start off.
        r17 = GetSetting("RCKP", "Step2", "OpenFolder", "2")
        r18 = GetSetting("RCKP", "Step2", "html", "2")
        r19 = GetSetting("RCKP", "Step2", "mojihtml", "Resize")
        r20 = GetSetting("RCKP", "Step2", "openhtml", "2")

        ' Registry key names are not case sensitive, so "step2" and "Step2" read the same section.
        ' The same holds for step3, step4 and step5.
        r24 = GetSetting("RCKP", "step2", "ext", "1")
        ' renamecheck uses the 1/2 coding, where 2 means unchecked and disables TxtRename.
        ' renametxt defaults to an empty string, which goes into TxtRename.Text as it is.
        r25 = GetSetting("RCKP", "step2", "renamecheck", "2")
        r26 = GetSetting("RCKP", "step2", "renametxt", "")

        ' Both keys use the 0/1 coding, where 0 means unchecked. ExifTime is restored into
        ' CBTimeS, not into a control named after the key.
        r29 = GetSetting("RCKP", "step2", "log", "0")
        r30 = GetSetting("RCKP", "step2", "ExifTime", "0")

        ' topmost feeds CBtopmost and topmostG feeds CBkakunintopmost. In both, 0 clears the check
        ' box and 1 sets it.
        r32 = GetSetting("RCKP", "Step2", "topmost", "0")
        r33 = GetSetting("RCKP", "Step2", "topmostG", "0")

        ' The keys in this group mix codings. fuka2 uses 1 for checked and 2 for unchecked, while
        ' ExFilenameFuka, Exfilename and Subfolder use 0 and 1.
        r34 = GetSetting("RCKP", "Step2", "fuka2", "2")
        r35 = GetSetting("RCKP", "Step2", "fuka2txt", "")
        ' ExFilenameFuka does not map to a single check box. 0 checks CBMF2 and 1 checks CBMF1, as
        ' the r36 block below shows.
        r36 = GetSetting("RCKP", "Step2", "ExFilenameFuka", "0")
        r37 = GetSetting("RCKP", "Step2", "Exfilename", "0")
        r38 = GetSetting("RCKP", "Step2", "Subfolder", "0")

        ' Listdel defaults to "2", which leaves the Listdel control unchecked on first run.
        r46 = GetSetting("RCKP", "Step2", "Listdel", "2")
        r52 = GetSetting("RCKP", "step2", "GPS", "0")
        ' dialog_end and dialog_end_beep are applied in a fixed order. The beep check box is set
        ' first, and then dialog_end can disable it.
        r56 = GetSetting("RCKP", "step2", "dialog_end", "0")
        r57 = GetSetting("RCKP", "step2", "dialog_end_beep", "0")

        ' rckp_fin defaults to "0", so CB_fin starts unchecked on first run.
        r58 = GetSetting("RCKP", "step2", "rckp_fin", "0")

        'Step3
        r5 = GetSetting("RCKP", "Step3", "opt", "7")
        ' TxtFree is the only size box with a non-zero default ("300"). Every other Free, Per, W
        ' and H key defaults to "0".
        r8 = GetSetting("RCKP", "Step3", "Free", "300")
        r12 = GetSetting("RCKP", "Step3", "Free2", "0")
        ' The JPEG quality is read from section Step5 even though it sits among the Step3 values.
        ' The section named here is the one that is read, so changing it without moving the stored
        ' value falls back to 80.
        r13 = GetSetting("RCKP", "Step5", "Conp", "80")
        ' Free3, Per and Free4 fill TxtFree3, TxtPer and TxtFree4 in the first size set. Which of
        ' these boxes is enabled is decided separately by r53.
        r14 = GetSetting("RCKP", "Step3", "Free3", "0")
        r15 = GetSetting("RCKP", "Step3", "Per", "0")
        r16 = GetSetting("RCKP", "step3", "Free4", "0")

        ' RBF_W and RBF_H fill the width and height boxes Txt_W and Txt_H. Both are enabled only
        ' when r53 is 13.
        r21 = GetSetting("RCKP", "step3", "RBF_W", "0")
        r22 = GetSetting("RCKP", "step3", "RBF_H", "0")

        ' Step3/opt2 (r53) chooses the size mode radio. Step3/opt (r5) chooses the preset radio.
        ' Both default to "7", but r5 sends 7 to RBVGA through its Case Else, while r53 maps 7 to
        ' RBFree.
        r53 = GetSetting("RCKP", "Step3", "opt2", "7")

        ' The B keys mirror the first set, including width and height, and end up in the boxes
        ' with the B suffix.
        r39 = GetSetting("RCKP", "Step3", "FreeB", "0")
        r40 = GetSetting("RCKP", "Step3", "Free2B", "0")
        r41 = GetSetting("RCKP", "Step3", "Free3B", "0")
        r42 = GetSetting("RCKP", "Step3", "PerB", "0")
        r43 = GetSetting("RCKP", "step3", "Free4B", "0")

        r44 = GetSetting("RCKP", "step3", "RBF_WB", "0")
        r45 = GetSetting("RCKP", "step3", "RBF_HB", "0")

        ' The C set has no width or height keys, so it restores only five text boxes.
        r47 = GetSetting("RCKP", "Step3", "FreeC", "0")
        r48 = GetSetting("RCKP", "Step3", "Free2C", "0")
        r49 = GetSetting("RCKP", "Step3", "Free3C", "0")
        r50 = GetSetting("RCKP", "Step3", "PerC", "0")
        r51 = GetSetting("RCKP", "step3", "Free4C", "0")

        'Step4
        r6 = GetSetting("RCKP", "Step4", "opt", "1")
        ' CSS is matched against three exact strings. Anything else, including an empty value,
        ' shows as "4:4:4" in CBhdq.
        r54 = GetSetting("RCKP", "step4", "CSS", "4:4:4")
        ' CBCS defaults to "0", which on first run leaves CBCS unchecked and CBhdq disabled.
        r55 = GetSetting("RCKP", "step4", "CBCS", "0")

        'Step5
        r7 = GetSetting("RCKP", "Step2", "opt4", "1")
        ' Kakucho is applied at the very end of the method. Its default "1" checks RBJpg.
        r9 = GetSetting("RCKP", "Step5", "Kakucho", "1")
        ' Exif uses the 1/2 coding, so the default "1" checks CBExif.
        r23 = GetSetting("RCKP", "step5", "Exif", "1")
        ' Size defaults to "2", which leaves CB_SIZE unchecked and Txt_Size and Label8 disabled.
        ' Size_n still puts "50" into Txt_Size.
        r27 = GetSetting("RCKP", "step5", "Size", "2")
        r28 = GetSetting("RCKP", "step5", "Size_n", "50")
        ' Best uses the 0/1 coding and feeds CBBEST.
        r31 = GetSetting("RCKP", "step5", "Best", "0")


        'End
        Select Case r58
            ' Like the other 0/1 blocks below, a value that matches no Case leaves the check box
            ' in the state it already had.
            Case 0
                CB_fin.Checked = False
            Case 1
                CB_fin.Checked = True
        End Select


        Select Case r57
            Case 0
                CB_end_beep.Checked = False
            Case 1
                CB_end_beep.Checked = True
        End Select


        ' This runs after the r57 block. Checking cb_dialog_end disables CB_end_beep but keeps the
        ' checked value that r57 restored.
        Select Case r56
            Case 0
                cb_dialog_end.Checked = False
                CB_end_beep.Enabled = True
            Case 1
                cb_dialog_end.Checked = True
                CB_end_beep.Enabled = False
        End Select

        '4:4:4 4:2:2 4:1:1
        Select Case r54
            ' A stored value of "4:2:2" selects that text. Something like "4:2:0" falls to Case
            ' Else and shows "4:4:4".
            Case "4:4:4"
                CBhdq.Text = "4:4:4"

            Case "4:2:2"
                CBhdq.Text = "4:2:2"

            Case "4:1:1"
                CBhdq.Text = "4:1:1"
            Case Else
                CBhdq.Text = "4:4:4"
        End Select


        '****** (1)GPS判定
        Select Case r52
            ' The GPS key uses the 0/1 coding. Any other stored value leaves CB_GPS in the state
            ' it already had.
            Case 0
                CB_GPS.Checked = False
            Case 1
                CB_GPS.Checked = True
        End Select

        '****** (2)サブフォルダ判定
        Select Case r38
            ' Subfolder restores CBSubfolder with the same 0/1 coding.
            Case 0
                CBSubfolder.Checked = False
            Case 1
                CBSubfolder.Checked = True
        End Select

        '******        判定
        Select Case r37
            ' CBMF1 and CBMF2 are enabled only while CBFNEX is checked. A value other than 0 or 1
            ' leaves both their enabled states and CBFNEX as they were.
            Case 0
                CBFNEX.Checked = False
                CBMF1.Enabled = False
                CBMF2.Enabled = False
            Case 1
                CBFNEX.Checked = True
                CBMF1.Enabled = True
                CBMF2.Enabled = True
        End Select

        '******        判定1、日付
        Select Case r36
            ' This runs after the r37 block, so the pair gets its check state even when it was
            ' just disabled. Only one of the two is written: 0 checks CBMF2 and leaves CBMF1
            ' untouched, and 1 does the reverse.
            Case 0
                CBMF2.Checked = True
            Case 1
                CBMF1.Checked = True
        End Select

        '******前面に表示判定
        Select Case r33
            ' topmostG restores CBkakunintopmost. This block only sets the check box.
            Case 0
                CBkakunintopmost.Checked = False
            Case 1
                CBkakunintopmost.Checked = True
        End Select

        '******前面に表示判定
        Select Case r32
            ' topmost restores CBtopmost in the same way, through its Checked value only.
            Case 0
                CBtopmost.Checked = False
            Case 1
                CBtopmost.Checked = True
        End Select


        '******BEST判定
        Select Case r31
            ' Best restores CBBEST with the 0/1 coding.
            Case 0
                CBBEST.Checked = False
            Case 1
                CBBEST.Checked = True
        End Select

        '******TimeS判定
        Select Case r30
            ' The ExifTime key drives CBTimeS.
            Case 0
                CBTimeS.Checked = False
            Case 1
                CBTimeS.Checked = True
        End Select

        '******LOG判定
        Select Case r29
            ' The log key drives CB_log. A value other than 0 or 1 leaves it in the state it
            ' already had.
            Case 0
                CB_log.Checked = False
            Case 1
                CB_log.Checked = True
        End Select

        '****** (4)SIZE判定
        Select Case r27
            ' The Size key uses 1 for on, which enables both Txt_Size and its label Label8, and 2
            ' for off, which disables both. Any other value leaves all three controls as they
            ' were.
            Case 1
                CB_SIZE.Checked = True
                Txt_Size.Enabled = True
                Label8.Enabled = True

            Case 2
                CB_SIZE.Checked = False
                Txt_Size.Enabled = False
                Label8.Enabled = False
        End Select

        '******      reName判定
        Select Case r25
            ' With 1, CBRename is checked and TxtRename accepts input. With 2, it is unchecked and
            ' the box is disabled.
            Case 1
                CBRename.Checked = True
                TxtRename.Enabled = True

            Case 2
                CBRename.Checked = False
                TxtRename.Enabled = False
        End Select

        ' Text values are assigned whether or not their boxes were just disabled, so a disabled
        ' box still shows its last saved content.
        TxtRename.Text = r26
        Txt_Size.Text = r28
        TxtFuka2.Text = r35
        '******拡張子判定

        Select Case r24
            ' The stored numbers do not follow the radio names: 1 checks RBext3, 2 checks RBext1
            ' and 3 checks RBext2. The default "1" therefore selects RBext3.
            Case 1
                RBext3.Checked = True

            Case 2
                RBext1.Checked = True

            Case 3
                RBext2.Checked = True
        End Select

        '******html確認判定
        Select Case r20
            ' This block sets only whether CB_openhtml is checked. Whether it is enabled is
            ' decided by the r18 block and then again by the r2 block.
            Case 1
                CB_openhtml.Checked = True

            Case 2
                CB_openhtml.Checked = False

        End Select
        ' The HTML title text is restored even when HTML output is off. The default is "Resize".
        Txt_html.Text = r19

        '****** (1)html判定
        Select Case r18
            ' The enabled states set here are provisional, because the r2 block below can change
            ' CB_openhtml and Txt_html again. For example, r18 = 1 with r2 = 1 leaves CB_html
            ' checked but CB_openhtml disabled.
            Case 1
                CB_html.Checked = True
                Txt_html.Enabled = True
                CB_openhtml.Enabled = True

            Case 2
                CB_html.Checked = False
                Txt_html.Enabled = False
                CB_openhtml.Enabled = False
        End Select




        '****** (5)保存先　開く判定
        Select Case r17
            ' OpenFolder uses 1 for checked and 2 for unchecked. The r2 block decides later
            ' whether CB_OpenFolder is enabled.
            Case 1
                CB_OpenFolder.Checked = True

            Case 2
                CB_OpenFolder.Checked = False
        End Select

        ' Listdel is restored only as a check state, with 1 for checked and 2 for unchecked.
        Select Case r46
            Case 1
                Listdel.Checked = True

            Case 2
                Listdel.Checked = False
        End Select

        ' The default for this key is "1", so on first run Cpass starts checked.
        Select Case r11
            Case 1
                Cpass.Checked = True

            Case 2
                Cpass.Checked = False
        End Select

        ' This block must stay after the r18 block, because branches 2 and 3 read CB_html.Checked
        ' as r18 left it. Branch 1 disables CB_openhtml again even when r18 enabled it, and leaves
        ' CB_html.Enabled as it was.
        Select Case r2
            Case 1
                RBMotoR.Checked = True
                Button1.Enabled = False
                Label1.Enabled = False
                Label1.BackColor = Color.Gainsboro
                CB_OpenFolder.Enabled = False
                CB_openhtml.Enabled = False

            ' Branches 2 and 3 differ only in Button1 and Label1. Branch 2 keeps them disabled and
            ' grey, and branch 3 enables them and colours Label1 LightSteelBlue. Both enable
            ' CB_OpenFolder and run the same HTML test.
            Case 2
                RBDR.Checked = True
                Button1.Enabled = False
                Label1.Enabled = False
                Label1.BackColor = Color.Gainsboro
                CB_OpenFolder.Enabled = True
                ' RBTif is restored from r9 only at the end of this method, so this test sees the
                ' file type radio as it stands before r9 is applied.
                If RBTif.Checked Then
                    CB_html.Enabled = False
                Else
                    CB_html.Enabled = True
                    ' When CB_html is unchecked, this inner test does nothing, so Txt_html and
                    ' CB_openhtml stay disabled as the r18 block left them. For example, r18 = 2
                    ' with r2 = 2 gives an enabled but unchecked CB_html with both dependents
                    ' disabled.
                    If CB_html.Checked Then
                        Txt_html.Enabled = True
                        CB_openhtml.Enabled = True
                    End If
                End If

            ' This is the same HTML test as branch 2. Button1 and Label1 are enabled here, so the
            ' folder shown in Label1 can be used in this mode.
            Case 3
                RBCustom.Checked = True
                Button1.Enabled = True
                Label1.Enabled = True
                Label1.BackColor = Color.LightSteelBlue
                CB_OpenFolder.Enabled = True
                If RBTif.Checked Then
                    CB_html.Enabled = False
                Else
                    CB_html.Enabled = True
                    If CB_html.Checked Then
                        Txt_html.Enabled = True
                        CB_openhtml.Enabled = True
                    End If
                End If
        End Select

        ' These text values come straight from the registry. CBcl receives the quality string
        ' without a range check, so a stored "80" shows as "80".
        TxtFuka.Text = r3
        CBcl.Text = r13
        ' RB_R is always checked and is not restored from the registry.
        RB_R.Checked = True

        ' The stored codes have gaps: 1 to 6, 8, 14, 15 and 21 to 28. Any other code, including
        ' the default "7", selects RBVGA, so "7" gives VGA and "9" does too.
        Select Case r5
            Case 1
                ' With the default "7", none of the listed codes match and the Case Else below
                ' checks RBVGA.
                RBXGA.Checked = True

            Case 2
                RBSVGA.Checked = True

            Case 3
                RBVGA.Checked = True

            Case 4
                RBHVGA.Checked = True

            Case 5
                RBQVGA.Checked = True

            Case 6
                RBSS.Checked = True

            Case 14
                RBUXGA.Checked = True

            Case 15
                RBSXGA.Checked = True

            Case 8
                RBMoto.Checked = True

            Case 21
                ' Codes 21 to 28 select the radios with the 32 suffix, in the same order as codes
                ' 1 to 6, 14 and 15. So 21 gives RBXGA32 as 1 gives RBXGA, and 27 gives RBUXGA32
                ' as 14 gives RBUXGA.
                RBXGA32.Checked = True

            Case 22
                RBSVGA32.Checked = True

            Case 23
                RBVGA32.Checked = True

            Case 24
                RBHVGA32.Checked = True

            Case 25
                RBQVGA32.Checked = True

            Case 26
                RBSS32.Checked = True

            Case 27
                RBUXGA32.Checked = True

            Case 28
                RBSXGA32.Checked = True
            Case Else
                RBVGA.Checked = True

        End Select

        ' Codes 7 and 9 to 13 belong to the first size set, 16 to 21 to the B set, and 22 to 26 to
        ' the C set, which has no width and height boxes. Each branch enables only the text box of
        ' the radio it checks and disables all the others. An unknown code behaves like 7.
        Select Case r53
            Case 7
                RBFree.Checked = True
                TxtFree.Enabled = True
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

            Case 9
                RBFree2.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = True
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

            Case 10
                RBFree3.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = True
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

            Case 11
                RBPer.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = True
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 12
                RBFree4.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = True
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 13
                ' Code 13 is the one branch in the first set that enables two boxes, Txt_W and
                ' Txt_H.
                RBF.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = True
                Txt_H.Enabled = True

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

            Case 16
                RBFreeB.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = True
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 17
                RBFree2B.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = True
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

            Case 18
                RBFree3B.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = True
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

            Case 19
                RBPerB.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = True
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 20
                RBFree4B.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = True
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 21
                ' Code 21 is the B set's width and height mode, and it enables the pair Txt_WB and
                ' Txt_HB.
                RBFB.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = True
                Txt_HB.Enabled = True

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 22
                ' Codes 22 to 26 select the C set. Each enables just one of its five boxes,
                ' because that set has no width or height boxes.
                RBFreeC.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = True
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 23
                RBFree2C.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = True
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 24
                RBFree3C.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = True
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False
            Case 25
                RBPerC.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = True
            Case 26
                RBFree4C.Checked = True
                TxtFree.Enabled = False
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = True
                TxtPerC.Enabled = False

            Case Else
                ' This branch is identical to Case 7. An unreadable or unexpected code such as 30
                ' ends with RBFree checked and only TxtFree enabled.
                RBFree.Checked = True
                TxtFree.Enabled = True
                TxtFree2.Enabled = False
                TxtFree3.Enabled = False
                TxtFree4.Enabled = False
                TxtPer.Enabled = False
                Txt_W.Enabled = False
                Txt_H.Enabled = False

                TxtFreeB.Enabled = False
                TxtFree2B.Enabled = False
                TxtFree3B.Enabled = False
                TxtFree4B.Enabled = False
                TxtPerB.Enabled = False
                Txt_WB.Enabled = False
                Txt_HB.Enabled = False

                TxtFreeC.Enabled = False
                TxtFree2C.Enabled = False
                TxtFree3C.Enabled = False
                TxtFree4C.Enabled = False
                TxtPerC.Enabled = False

        End Select


        ' Stored values 1 to 4 all give the same result, RB1 checked and m_Hokan =
        ' HighQualityBicubic. Any other value leaves both unchanged.
        Select Case r6
            Case 1
                RB1.Checked = True
                m_Hokan = Drawing2D.InterpolationMode.HighQualityBicubic

            Case 2
                RB1.Checked = True
                m_Hokan = Drawing2D.InterpolationMode.HighQualityBicubic

            Case 3
                RB1.Checked = True
                m_Hokan = Drawing2D.InterpolationMode.HighQualityBicubic

            Case 4
                RB1.Checked = True
                m_Hokan = Drawing2D.InterpolationMode.HighQualityBicubic

        End Select

        '****** (4)付加情報入力判定
        Select Case r7
            ' r7 comes from Step2/opt4 and drives CBFuka and TxtFuka together. TxtFuka already
            ' holds the text from r3, which stays visible even when this block disables the box.
            Case 1
                CBFuka.Checked = True
                TxtFuka.Enabled = True

            Case 2
                CBFuka.Checked = False
                TxtFuka.Enabled = False
        End Select

        '****** (4)付加情報入力判定
        Select Case r34
            ' fuka2 defaults to "2", so on first run CBFuka2 is unchecked and TxtFuka2 is
            ' disabled. The box still shows the text restored from fuka2txt.
            Case 1
                CBFuka2.Checked = True
                TxtFuka2.Enabled = True

            Case 2
                CBFuka2.Checked = False
                TxtFuka2.Enabled = False
        End Select

        '****** (4)付加情報入力判定
        Select Case r23
            ' The Exif key uses 1 for checked and 2 for unchecked. Any other value leaves CBExif
            ' as it was.
            Case 1
                CBExif.Checked = True

            Case 2
                CBExif.Checked = False

        End Select

        'End

        TxtFree.Text = r8
        ' All 19 size boxes receive their saved text after the r53 block has set which one is
        ' enabled. A disabled box therefore keeps its value for when its radio is chosen again. On
        ' first run this gives TxtFree "300" and "0" in every other box.
        TxtFree2.Text = r12

        TxtFree3.Text = r14

        TxtPer.Text = r15
        TxtFree4.Text = r16

        Txt_W.Text = r21
        Txt_H.Text = r22

        TxtFreeB.Text = r39
        TxtFree2B.Text = r40
        TxtFree3B.Text = r41
        TxtPerB.Text = r42
        TxtFree4B.Text = r43


        Txt_WB.Text = r44
        Txt_HB.Text = r45

        TxtFreeC.Text = r47
        TxtFree2C.Text = r48

        TxtFree3C.Text = r49

        TxtPerC.Text = r50
        TxtFree4C.Text = r51

        ' Label1 shows the folder from Step2/opt3, default "C:\", in every mode. The r2 block only
        ' changes whether it is enabled and its colour.
        Label1.Text = r4
        ' Label4 is always reset to "0" and is not read from the registry.
        Label4.Text = "0"


        'CBCS
        Select Case r55
            ' Value 0 disables CBhdq but leaves CBCS.Enabled as it was. Value 1 also enables CBCS
            ' itself. In both cases CBhdq keeps the text that the r54 block chose.
            Case 0
                CBCS.Checked = False
                CBhdq.Enabled = False
            Case 1
                CBCS.Checked = True
                CBCS.Enabled = True
                CBhdq.Enabled = True
        End Select

        '閉じる時拡張子
        Select Case r9
            ' This is the last step in the method. Codes 1 to 5 select JPG, PNG, BMP, GIF and TIF
            ' in that order, and any other value leaves the format radio as it was.
            Case 1
                RBJpg.Checked = True

            Case 2
                RBPng.Checked = True

            Case 3
                RBBmp.Checked = True

            Case 4
                RBGif.Checked = True

            Case 5
                RBTif.Checked = True

        End Select

    End Sub

End Class
