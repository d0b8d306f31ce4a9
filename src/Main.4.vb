' Saves an image as JPEG at a given quality by finding the JPEG encoder and passing one quality
' parameter; failures are shown to the user and flagged in errorOccurred.
Option Compare Text

Imports System.Drawing
Imports System.IO
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class Main
  Inherits Form

#Region "var"

#End Region

  Private Function GetEncoderInfo(mimeType As String) As ImageCodecInfo
    Dim j As Integer
    Dim encoders As ImageCodecInfo()
    encoders = ImageCodecInfo.GetImageEncoders()
    For j = 0 To encoders.Length - 1
      ' Option Compare Text makes this MIME type match ignore case.
      If encoders(j).MimeType = mimeType Then
        Return encoders(j)
      End If
    Next
    Return Nothing
  End Function

  Private Sub SaveJPGWithCompressionSetting(image As Image, szfilename As String, quality As Long)
    On Error GoTo Errhandle
    Dim eps As New EncoderParameters(1)
    eps.Param(0) = New EncoderParameter(Encoder.Quality, quality)
    Dim ici As ImageCodecInfo = GetEncoderInfo("image/jpeg")
    image.Save(szfilename, ici, eps)
    Exit Sub

Errhandle:
    MsgBox("Error:" + Err.Number.ToString + Err.Description + vbNewLine + "Choose a different name for file.")
    errorOccurred = True
    ' When Save fails, Resume Next continues at Exit Sub, so the method returns with errorOccurred
    ' set.
    Resume Next
  End Sub

End Class
