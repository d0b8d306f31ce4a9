''' <summary>
''' The notice that CBBEST_Click shows on a 32-bit OS when 周辺改善 is checked.
''' </summary>
Public Class Form4

End Class
