''' <summary>
''' Clicks Button2 on a defaulted Main and expects exactly one modal window, a Form3 whose
''' description contains 5.48.
''' </summary>
Public Class VersionTests

    <Fact>
    Public Sub VersionButtonOpensForm3()
        OnUi(Sub()
                 Dim m = NewMain()
                 Dim seen = Modals(Sub() m.Button2.PerformClick())
                 m.Close()
                 Assert.Single(seen)
                 Assert.StartsWith("Form3|", seen(0))
                 Assert.Contains("5.48", seen(0))
             End Sub)
    End Sub
End Class
