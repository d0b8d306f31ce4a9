Imports System.IO   'ファイルシステム
Imports Microsoft.VisualBasic
Imports System.Net.Sockets
Imports System.Net.Mail

Partial Public Class Main
    Inherits System.Windows.Forms.Form

End Class
