' Event handlers on the main form keep its option controls consistent and store the user's choices
' in shared form fields. Check boxes turn dependent text boxes, labels and other check boxes on or
' off, and some of them also change each other's state: CB_SIZE and CBCS clear each other, and
' CBExif gates CBCS and CBhdq. Radio buttons write the interpolation mode into m_Hokan and a
' preset width and height in pixels into m_sizeW and m_sizeH, or enable exactly one group of size
' text boxes. The Delete key removes the selected rows from ListBox1 and ListBox2 together so that
' the two lists stay index-aligned. Btnstop records a stop request in canceled.
Option Compare Text

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TxtRename follows CBRename. Disabling the box keeps its Text, so a name typed earlier comes
    ''' back when the box is checked again.
    ''' </summary>
    Private Sub CBRename_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBRename.CheckedChanged
        If CBRename.Checked = True Then
            TxtRename.Enabled = True
        Else
            TxtRename.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' CB_openhtml becomes usable only when CB_html is checked and RBMotoR is not. This handler
    ''' runs only on CB_html changes, so RBMotoR is read as it stands at that moment. Unchecking
    ''' CB_html disables both dependents whatever RBMotoR is.
    ''' </summary>
    Private Sub CB_html_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_html.CheckedChanged
        If CB_html.Checked = True Then
            Txt_html.Enabled = True
            If Not RBMotoR.Checked Then
                CB_openhtml.Enabled = True
            End If

        Else
            Txt_html.Enabled = False
            CB_openhtml.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Checking CB_SIZE hands size control to Txt_Size and clears CBCS. If CBCS was checked,
    ''' clearing it runs CBCS_CheckedChanged's Else branch. That branch sees CB_SIZE already
    ''' checked, so it re-applies the same Txt_Size, Label8, Label6 and CBcl states and then
    ''' disables CBhdq. Unchecking CB_SIZE does not check CBCS again.
    ''' </summary>
    Private Sub CB_SIZE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_SIZE.CheckedChanged
        If CB_SIZE.Checked = True Then
            Label6.Enabled = False
            CBcl.Enabled = False
            Txt_Size.Enabled = True
            Label8.Enabled = True
            ' This line comes after the control states above, so CBCS's handler runs last and its
            ' result stands.
            CBCS.Checked = False
        End If
        ' This is a separate If, but it acts as the Else. The CBCS handler that the line above can
        ' trigger never changes CB_SIZE.Checked, so at most one of the two blocks runs.
        If CB_SIZE.Checked = False Then
            Label6.Enabled = True
            CBcl.Enabled = True
            Txt_Size.Enabled = False
            Label8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' CB_GPS is enabled only while Exif is checked. CBCS and CBhdq are disabled only when Exif and
    ''' CB_SIZE are both checked. With Exif checked and CB_SIZE off they keep their earlier state.
    ''' Unchecking Exif always re-enables both, even if CBCS_CheckedChanged had disabled CBhdq.
    ''' </summary>
    Private Sub CBExif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBExif.CheckedChanged
        If CBExif.Checked = True Then
            CB_GPS.Enabled = True
            If CB_SIZE.Checked = True Then
                CBCS.Enabled = False
                CBhdq.Enabled = False
            End If
        End If
        If CBExif.Checked = False Then
            CB_GPS.Enabled = False
            CBCS.Enabled = True
            CBhdq.Enabled = True
        End If
    End Sub

    Private Sub RB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1.CheckedChanged
        ' Checked is not read, so this also runs when RB1 is being cleared; the value left is from
        ' the handler that runs last.
        m_Hokan = Drawing2D.InterpolationMode.HighQualityBicubic
    End Sub

    ''' <summary>
    ''' This handler writes the same field as RB1_CheckedChanged, and as with RB1, Checked is not
    ''' tested.
    ''' </summary>
    Private Sub RB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.CheckedChanged
        m_Hokan = Drawing2D.InterpolationMode.HighQualityBilinear
    End Sub

    ''' <summary>
    ''' The handler is on Click, so it reacts to clicks on the box and not to Checked being set from
    ''' code. The dialog opens only on a 32-bit operating system and only when the click leaves the
    ''' box checked. ShowDialog blocks this handler until Form4 closes.
    ''' </summary>
    Private Sub CBBEST_Click(sender As System.Object, e As System.EventArgs) Handles CBBEST.Click
        If Environment.Is64BitOperatingSystem = False Then
            If CBBEST.Checked = True Then
                Dim f4 As New Form4
                f4.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' TopMost mirrors the box. Both Ifs test the same Checked value, so exactly one of them runs.
    ''' </summary>
    Private Sub CBtopmost_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBtopmost.CheckedChanged
        If CBtopmost.Checked = True Then
            Me.TopMost = True
        End If
        If CBtopmost.Checked = False Then
            Me.TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' TxtFuka2 is editable only while CBFuka2 is checked. Its text is kept while it is disabled.
    ''' </summary>
    Private Sub CBFuka2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBFuka2.CheckedChanged
        If CBFuka2.Checked = True Then
            TxtFuka2.Enabled = True
        Else
            TxtFuka2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' CBMF1 and CBMF2 are enabled together with CBFNEX and disabled with it. Their Checked values
    ''' are left untouched.
    ''' </summary>
    Private Sub CBFNEX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBFNEX.CheckedChanged
        If CBFNEX.Checked = True Then
            CBMF1.Enabled = True
            CBMF2.Enabled = True
        Else
            CBMF1.Enabled = False
            CBMF2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The handler stops nothing itself. It only sets canceled to True, and disabling the button
    ''' keeps a second click from arriving while the request is pending.
    ''' </summary>
    Private Sub Btnstop_Click(sender As System.Object, e As System.EventArgs) Handles Btnstop.Click
        Btnstop.Enabled = False
        canceled = True
    End Sub

    ''' <summary>
    ''' Only the Delete key is handled; other keys pass through to the ListBox. Cpass chooses which
    ''' list's selection drives the removal. Every removal takes the same index from both lists, so
    ''' the two lists must hold the same number of rows in the same order.
    ''' </summary>
    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListBox1.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim i As Int32
            Dim t As Int32
            ' In this branch ListBox1's selection decides which rows go.
            If Cpass.Checked = True Then
                ' Each pass removes the highest selected row, so the rows still selected keep
                ' their indexes (Mono does not shift them after RemoveAt); the loop ends only when
                ' nothing is left selected.
                Do While ListBox1.SelectedIndex > -1
                    i = ListBox1.SelectedIndices(ListBox1.SelectedIndices.Count - 1)
                    If i <> -1 Then
                        ListBox1.Items.RemoveAt(i)
                        ' This removes the matching row of ListBox2. If ListBox2 has fewer rows
                        ' than ListBox1, RemoveAt throws ArgumentOutOfRangeException and the rows
                        ' removed before that stay removed.
                        ListBox2.Items.RemoveAt(i)
                        t = ListBox1.Items.Count 'アイテム個数
                        ' Label4 shows the remaining row count. Assigning the Integer t to Text
                        ' relies on Visual Basic's implicit number-to-string conversion.
                        Label4.Text = t
                    Else
                        MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                    End If
                Loop
            Else
                ' This is the other branch, where ListBox2's selection decides. Each pass takes
                ' SelectedIndex, which is the lowest selected row, removes it from both lists and
                ' updates the count. The loop repeats until ListBox2 reports no selection (-1).
                Do While ListBox2.SelectedIndex > -1
                    i = ListBox2.SelectedIndex
                    If i <> -1 Then
                        ListBox2.Items.RemoveAt(i)
                        ' This removes the same row from ListBox1 to keep the pair aligned. A
                        ' shorter ListBox1 makes RemoveAt throw here.
                        ListBox1.Items.RemoveAt(i)
                        t = ListBox2.Items.Count 'アイテム個数
                        Label4.Text = t
                    Else
                        MsgBox("対象ファイルを選択してください。", MsgBoxStyle.Information, "リサイズ超簡単！Pro")
                    End If
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' The radio handlers from here to RBFB each enable exactly one input group out of 19 text
    ''' boxes: TxtFree to TxtFree4, TxtPer, Txt_W and Txt_H; their B forms; and TxtFreeC to TxtPerC.
    ''' Every other box is disabled. Each handler writes all 19 states and never reads Checked. So
    ''' it also runs when its button is cleared, and the enabled box left over is the one chosen by
    ''' whichever handler runs last.
    ''' </summary>
    Private Sub RBFree_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFreeB stays enabled.
    ''' </summary>
    Private Sub RBFreeB_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFreeB.CheckedChanged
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
    End Sub

    ''' <summary>
    ''' This is the same pattern; only TxtFreeC stays enabled.
    ''' </summary>
    Private Sub RBFreeC_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFreeC.CheckedChanged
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
    End Sub

    ''' <summary>
    ''' Only TxtFree2 is enabled. Adding a new text box to this set means adding a line for it to
    ''' every one of these radio handlers, or it will keep a stale Enabled state.
    ''' </summary>
    Private Sub RBFree2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree2.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFree2B stays enabled.
    ''' </summary>
    Private Sub RBFree2B_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree2B.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFree2C stays enabled.
    ''' </summary>
    Private Sub RBFree2C_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree2C.CheckedChanged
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
    End Sub

    ''' <summary>
    ''' This is the same pattern; only TxtFree3 stays enabled.
    ''' </summary>
    Private Sub RBFree3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree3.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFree3B stays enabled.
    ''' </summary>
    Private Sub RBFree3B_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree3B.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFree3C stays enabled.
    ''' </summary>
    Private Sub RBFree3C_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree3C.CheckedChanged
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
    End Sub

    ''' <summary>
    ''' This is the same pattern; only TxtFree4 stays enabled.
    ''' </summary>
    Private Sub RBFree4_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree4.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFree4B stays enabled.
    ''' </summary>
    Private Sub RBFree4B_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree4B.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the same pattern; only TxtFree4C stays enabled.
    ''' </summary>
    Private Sub RBFree4C_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFree4C.CheckedChanged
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
    End Sub

    ''' <summary>
    ''' Only TxtPer is enabled.
    ''' </summary>
    Private Sub RBPer_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPer.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' Only TxtPerB is enabled.
    ''' </summary>
    Private Sub RBPerB_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPerB.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' Only TxtPerC is enabled.
    ''' </summary>
    Private Sub RBPerC_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPerC.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This is the one handler in the first group that enables two boxes: width Txt_W and height
    ''' Txt_H together.
    ''' </summary>
    Private Sub RBF_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBF.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' This enables the width and height pair Txt_WB and Txt_HB, with all other boxes off.
    ''' </summary>
    Private Sub RBFB_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFB.CheckedChanged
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
    End Sub
    ''' <summary>
    ''' Empty text becomes "0" so the box never holds an empty string. Setting Text raises
    ''' TextChanged again; that pass sees "0" and stops.
    ''' </summary>
    Private Sub TxtFree_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree.TextChanged
        If TxtFree.Text = "" Then TxtFree.Text = "0"
    End Sub
    ''' <summary>
    ''' This follows the same empty-to-"0" rule as TxtFree. Deleting the last character therefore
    ''' leaves "0" in the box rather than an empty one.
    ''' </summary>
    Private Sub TxtFreeB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFreeB.TextChanged
        If TxtFreeB.Text = "" Then TxtFreeB.Text = "0"
    End Sub
    Private Sub TxtFreeC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFreeC.TextChanged
        If TxtFreeC.Text = "" Then TxtFreeC.Text = "0"
    End Sub
    Private Sub TxtFree2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree2.TextChanged
        If TxtFree2.Text = "" Then TxtFree2.Text = "0"
    End Sub
    Private Sub TxtFree2B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree2B.TextChanged
        If TxtFree2B.Text = "" Then TxtFree2B.Text = "0"
    End Sub
    Private Sub TxtFree2C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree2C.TextChanged
        If TxtFree2C.Text = "" Then TxtFree2C.Text = "0"
    End Sub
    Private Sub TxtFree3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree3.TextChanged
        If TxtFree3.Text = "" Then TxtFree3.Text = "0"
    End Sub
    Private Sub TxtFree3B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree3B.TextChanged
        If TxtFree3B.Text = "" Then TxtFree3B.Text = "0"
    End Sub
    Private Sub TxtFree3C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree3C.TextChanged
        If TxtFree3C.Text = "" Then TxtFree3C.Text = "0"
    End Sub
    Private Sub TxtFree4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree4.TextChanged
        If TxtFree4.Text = "" Then TxtFree4.Text = "0"
    End Sub
    Private Sub TxtFree4B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree4B.TextChanged
        If TxtFree4B.Text = "" Then TxtFree4B.Text = "0"
    End Sub
    Private Sub TxtFree4C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree4C.TextChanged
        If TxtFree4C.Text = "" Then TxtFree4C.Text = "0"
    End Sub
    ''' <summary>
    ''' A cleared percentage box reads "0", not empty, so any later numeric read of TxtPer.Text
    ''' meets a digit string.
    ''' </summary>
    Private Sub TxtPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPer.TextChanged
        If TxtPer.Text = "" Then TxtPer.Text = "0"
    End Sub
    Private Sub TxtPerB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPerB.TextChanged
        If TxtPerB.Text = "" Then TxtPerB.Text = "0"
    End Sub
    Private Sub TxtPerC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPerC.TextChanged
        If TxtPerC.Text = "" Then TxtPerC.Text = "0"
    End Sub
    ''' <summary>
    ''' Width and height boxes get the same rule. An empty Txt_W or Txt_H becomes "0" as soon as it
    ''' is emptied.
    ''' </summary>
    Private Sub Txt_W_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_W.TextChanged
        If Txt_W.Text = "" Then Txt_W.Text = "0"
    End Sub
    Private Sub Txt_H_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_H.TextChanged
        If Txt_H.Text = "" Then Txt_H.Text = "0"
    End Sub
    Private Sub Txt_WB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_WB.TextChanged
        If Txt_WB.Text = "" Then Txt_WB.Text = "0"
    End Sub
    Private Sub Txt_HB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_HB.TextChanged
        If Txt_HB.Text = "" Then Txt_HB.Text = "0"
    End Sub

    ''' <summary>
    ''' These Click handlers write the same numbers as the CheckedChanged handlers further down. A
    ''' CheckedChanged handler also runs when its button is cleared and then writes that button's
    ''' own size. For a mouse click on a radio button, Click is raised after the Checked change, so
    ''' the clicked button's size is the last value written.
    ''' </summary>
    Private Sub RBUXGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBUXGA.Click
        ' 1600 x 1200 has a 4:3 ratio (1600 / 1200 = 4/3).
        m_sizeW = 1600
        m_sizeH = 1200
    End Sub
    Private Sub RBUXGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBUXGA32.Click
        ' This keeps RBUXGA's 1200 height and widens it to 3:2: 1200 × 3 / 2 = 1800.
        m_sizeW = 1800
        m_sizeH = 1200
    End Sub

    Private Sub RBSXGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSXGA.Click
        m_sizeW = 1280
        m_sizeH = 960
    End Sub
    Private Sub RBSXGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSXGA32.Click
        ' The same rule applies: 960 × 3 / 2 = 1440, against 1280 × 960 at 4:3.
        m_sizeW = 1440
        m_sizeH = 960
    End Sub

    Private Sub RBXGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBXGA.Click
        m_sizeW = 1024
        m_sizeH = 768
    End Sub
    Private Sub RBXGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBXGA32.Click
        ' 768 × 3 / 2 = 1152, the 3:2 form of 1024 × 768.
        m_sizeW = 1152
        m_sizeH = 768
    End Sub

    Private Sub RBSVGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSVGA.Click
        m_sizeW = 800
        m_sizeH = 600
    End Sub
    Private Sub RBSVGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSVGA32.Click

        ' 600 × 3 / 2 = 900, the 3:2 form of 800 × 600.
        m_sizeW = 900
        m_sizeH = 600
    End Sub

    Private Sub RBVGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBVGA.Click
        m_sizeW = 640
        m_sizeH = 480
    End Sub
    Private Sub RBVGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBVGA32.Click
        ' 480 × 3 / 2 = 720, the 3:2 form of 640 × 480.
        m_sizeW = 720
        m_sizeH = 480
    End Sub
    Private Sub RBHVGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBHVGA.Click
        m_sizeW = 320
        m_sizeH = 240
    End Sub
    Private Sub RBHVGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBHVGA32.Click
        ' 240 × 3 / 2 = 360, the 3:2 form of 320 × 240.
        m_sizeW = 360
        m_sizeH = 240
    End Sub
    Private Sub RBQVGA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBQVGA.Click
        m_sizeW = 160
        m_sizeH = 120
    End Sub
    Private Sub RBQVGA32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBQVGA32.Click
        ' 120 × 3 / 2 = 180, the 3:2 form of 160 × 120.
        m_sizeW = 180
        m_sizeH = 120
    End Sub

    Private Sub RBSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSS.Click
        m_sizeW = 80
        m_sizeH = 60
    End Sub
    Private Sub RBSS32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSS32.Click
        ' The smallest preset is 80 × 60 at 4:3; this one is 90 × 60 at 3:2.
        m_sizeW = 90
        m_sizeH = 60
    End Sub

    ''' <summary>
    ''' This writes on any Checked change, including when the button is set from code or cleared by
    ''' a sibling. Changing a preset size means editing both this handler and RBUXGA_Click, or a
    ''' click and a code-driven check would give different sizes.
    ''' </summary>
    Private Sub RBUXGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBUXGA.CheckedChanged
        m_sizeW = 1600
        m_sizeH = 1200
    End Sub
    Private Sub RBSXGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSXGA.CheckedChanged
        m_sizeW = 1280
        m_sizeH = 960
    End Sub
    Private Sub RBXGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBXGA.CheckedChanged
        m_sizeW = 1024
        m_sizeH = 768
    End Sub
    Private Sub RBSVGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSVGA.CheckedChanged
        m_sizeW = 800
        m_sizeH = 600
    End Sub
    Private Sub RBVGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBVGA.CheckedChanged
        m_sizeW = 640
        m_sizeH = 480
    End Sub
    Private Sub RBHVGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBHVGA.CheckedChanged
        m_sizeW = 320
        m_sizeH = 240
    End Sub
    Private Sub RBQVGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBQVGA.CheckedChanged
        m_sizeW = 160
        m_sizeH = 120
    End Sub
    Private Sub RBSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSS.CheckedChanged
        m_sizeW = 80
        m_sizeH = 60
    End Sub

    ''' <summary>
    ''' This is the CheckedChanged twin of RBUXGA32_Click, and the numbers must match it.
    ''' </summary>
    Private Sub RBUXGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBUXGA32.CheckedChanged
        m_sizeW = 1800
        m_sizeH = 1200
    End Sub

    Private Sub RBSXGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSXGA32.CheckedChanged
        m_sizeW = 1440
        m_sizeH = 960
    End Sub
    Private Sub RBXGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBXGA32.CheckedChanged
        m_sizeW = 1152
        m_sizeH = 768
    End Sub
    Private Sub RBSVGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSVGA32.CheckedChanged
        m_sizeW = 900
        m_sizeH = 600
    End Sub
    Private Sub RBVGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBVGA32.CheckedChanged
        m_sizeW = 720
        m_sizeH = 480
    End Sub
    Private Sub RBHVGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBHVGA32.CheckedChanged
        m_sizeW = 360
        m_sizeH = 240
    End Sub
    Private Sub RBQVGA32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBQVGA32.CheckedChanged
        m_sizeW = 180
        m_sizeH = 120
    End Sub
    Private Sub RBSS32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSS32.CheckedChanged
        m_sizeW = 90
        m_sizeH = 60
    End Sub

    ''' <summary>
    ''' CBCS and CB_SIZE exclude each other. Checking CBCS clears CB_SIZE; if CB_SIZE was checked,
    ''' its handler's False block re-enables Label6 and CBcl and disables Txt_Size and Label8, the
    ''' same states set here. Checking CBCS also disables the Exif options and enables CBhdq.
    ''' </summary>
    Private Sub CBCS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCS.CheckedChanged
        If CBCS.Checked = True Then
            CBExif.Enabled = False
            CB_GPS.Enabled = False
            CB_SIZE.Checked = False
            Txt_Size.Enabled = False
            Label8.Enabled = False
            CBhdq.Enabled = True
            Label6.Enabled = True
            CBcl.Enabled = True
        Else
            CBExif.Enabled = True
            ' CB_GPS follows CBExif again once CBCS is off, as CBExif_CheckedChanged would set it.
            If CBExif.Checked = True Then
                CB_GPS.Enabled = True
            Else
                CB_GPS.Enabled = False
            End If
            CB_SIZE.Enabled = True
            ' If CB_SIZE is still checked, its dependent controls are restored to the size-driven
            ' layout.
            If CB_SIZE.Checked = True Then
                Txt_Size.Enabled = True
                Label8.Enabled = True
                Label6.Enabled = False
                CBcl.Enabled = False
            End If
            ' CBhdq is disabled whenever CBCS is unchecked. CBExif_CheckedChanged can later enable
            ' it again: unchecking CBExif sets CBhdq.Enabled to True. So CBhdq's final state
            ' depends on which of the two handlers ran last.
            CBhdq.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' CB_end_beep is usable only while cb_dialog_end is unchecked. Its Checked value is not
    ''' changed here.
    ''' </summary>
    Private Sub cb_dialog_end_CheckedChanged(sender As Object, e As EventArgs) Handles cb_dialog_end.CheckedChanged
        If cb_dialog_end.Checked = True Then
            CB_end_beep.Enabled = False
        Else
            CB_end_beep.Enabled = True
        End If
    End Sub

End Class
