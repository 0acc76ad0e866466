' Job 1: the menu opens and its links open their windows.
Public Class StartUpTests
    <Fact>
    Public Sub MenuClosesFromItsCloseButton()
        Dim menu As StartUp = Open(Of StartUp)()
        menu.cmdClose.PerformClick()
        Assert.True(menu.IsDisposed OrElse Not menu.Visible)
    End Sub
End Class
