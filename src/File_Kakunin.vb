''' <summary>
''' The preview window: the converted image at its own size, with the lines its callers write.
''' </summary>
Public Class File_Kakunin

    ' Mono's Windows Forms does not paint 24-bit images on X11 (a JPEG loaded from a file is one), so
    ' the window shows a 32-bit copy of the image its caller set. At close it disposes the copy and
    ' puts the caller's image back, for the caller to dispose.
    Private callersImage As Image

    Private Sub File_Kakunin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        callersImage = PictureBox1.Image
        If callersImage IsNot Nothing Then PictureBox1.Image = New Bitmap(callersImage)
    End Sub

    Private Sub File_Kakunin_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        If callersImage IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = callersImage
        End If
    End Sub

End Class
