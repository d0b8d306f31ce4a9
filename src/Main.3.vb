Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Dim mm As String = "../"
    Dim canceled As Boolean = False

#Region " Windows Form デザイナで生成されたコード "

    Public Sub New()
        ' The base constructor must be called before InitializeComponent so the form exists before
        ' controls are added to it.
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'Form はコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose runs only managed cleanup when disposing is True; from the finalizer path other
        ' managed objects may already be finalized and must not be touched.
        If disposing Then
            ' The container may be Nothing, so guard before disposing it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's handle and child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。

#End Region

End Class
