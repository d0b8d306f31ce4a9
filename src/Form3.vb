''' <summary>
''' The version window that the "v5.48" button opens.
''' </summary>
Public Class Form3

End Class
