''' <summary>
''' Opens the buy window and checks its title, its banner and the start of its feature list, then
''' checks that Button1 closes and disposes it.
''' </summary>
Public Class BuyMeTests
    Inherits Harness

    <Fact>
    Public Sub ShowsTitleBannerAndFeaturesAndCloseClosesIt()
        Dim window As New buyme
        window.Show()
        Pump(100)

        Assert.Equal(APP_TITLE & " - Buy Now!", window.Text)
        Assert.Equal(APP_TITLE, window.Label2.Text)
        Assert.StartsWith("Buy Now to get these great features:" & vbCrLf & "* Unlimited storage", window.TextBox1.Text)
        window.Button1.PerformClick()
        Pump(100)
        Assert.True(window.IsDisposed)
    End Sub
End Class
