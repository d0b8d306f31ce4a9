' Settings handlers for the form: four radio buttons each write one image interpolation mode into
' m_Hokan, and three output-mode radio buttons switch which controls are usable. Each of those
' three handlers sets the enabled state of Button1, Label1, the folder checkbox and the HTML
' controls for its mode. RBDR and RBCustom share the same HTML-enabling logic, so a change to one
' usually belongs in both.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Each option stores its own interpolation mode.
    ''' </summary>
    Private Sub RB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1.Click
        m_Hokan = Drawing2D.InterpolationMode.HighQualityBicubic
    End Sub

    Private Sub RB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.Click
        m_Hokan = Drawing2D.InterpolationMode.HighQualityBilinear
    End Sub

    Private Sub RB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB3.Click
        m_Hokan = Drawing2D.InterpolationMode.Bicubic
    End Sub

    Private Sub RB4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB4.Click
        m_Hokan = Drawing2D.InterpolationMode.NearestNeighbor
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim window As New Form3()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly after the dialog returns.
        window.ShowDialog()
        window.Dispose()
    End Sub

    Private Sub RBMotoR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBMotoR.Click
        ' Button1 and Label1 are enabled only by RBCustom; the Gainsboro back colour marks the
        ' label as inactive.
        Button1.Enabled = False
        Label1.Enabled = False
        Label1.BackColor = Color.Gainsboro
        CB_OpenFolder.Enabled = False
        CB_openhtml.Enabled = False
        Txt_html.Enabled = False
        CB_html.Enabled = False
    End Sub

    Private Sub RBDR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBDR.Click
        Button1.Enabled = False
        Label1.Enabled = False
        Label1.BackColor = Color.Gainsboro
        CB_OpenFolder.Enabled = True
        CB_html.Enabled = True
        ' The HTML sub-options follow CB_html's checked state: unchecked leaves CB_openhtml and
        ' Txt_html disabled even though CB_html itself is usable.
        If CB_html.Checked = True Then
            CB_openhtml.Enabled = True
            Txt_html.Enabled = True
        Else
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
        End If
        If CB_html.Enabled = False Then
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
        End If
        ' This check comes last so that when RBTif is checked it overrides the enabling above and
        ' disables all three HTML controls.
        If RBTif.Checked = True Then
            CB_html.Enabled = False
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
        End If
    End Sub

    Private Sub RBCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBCustom.Click
        Button1.Enabled = True
        Label1.Enabled = True
        ' LightSteelBlue restores the active look that the other two modes replace with Gainsboro.
        Label1.BackColor = Color.LightSteelBlue
        CB_OpenFolder.Enabled = True
        CB_html.Enabled = True
        If CB_html.Checked = True Then
            CB_openhtml.Enabled = True
            Txt_html.Enabled = True
        Else
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
        End If
        If CB_html.Enabled = False Then
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
        End If
        ' As in RBDR, RBTif being checked disables the HTML controls regardless of CB_html's
        ' checked state.
        If RBTif.Checked = True Then
            CB_html.Enabled = False
            CB_openhtml.Enabled = False
            Txt_html.Enabled = False
        End If

    End Sub
#End Region
End Class
