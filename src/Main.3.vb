Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as the relative path prefix for the parent directory.
    ''' </summary>
    Dim parentLink As String = "../"
    Dim canceled As Boolean = False

#Region " Windows Form デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'Form はコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Cleanup is skipped when no component container exists.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form's Dispose runs whether or not disposing is set, so it can release its own
        ' resources either way.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。

#End Region

End Class
