''' <summary>
''' The preview window: the converted image at its own size, with the lines its callers write.
''' </summary>
Public Class File_Kakunin

    ' Mono's Windows Forms does not paint 24-bit images on X11 (a JPEG loaded from a file is one), so
    ' the window shows a 32-bit copy of the image its caller set.
    Private Sub File_Kakunin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image = New Bitmap(PictureBox1.Image)
    End Sub

End Class
