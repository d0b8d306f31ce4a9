''' <summary>
''' The preview window: the converted image at its own size, with the lines its callers write.
''' </summary>
Public Class File_Kakunin

End Class
