''' <summary>
''' Checks start-up. The window takes APP_TITLE and is hidden, and clipboard content already present
''' is not captured. All three counts read "0", one Buy Now window opens, and the tray menu holds
''' only Show and Exit. Help About opens a window that Button1 closes.
''' </summary>
Public Class StartTests
    Inherits Harness

    <Fact>
    Public Sub StartHidesTheWindowAndShowsBuyNowWithoutCapturingTheClipboard()
        Clipboard.SetDataObject("already there: http://www.example.com/old")
        Dim f = Start()
        Pump(300)

        Assert.Equal(APP_TITLE, f.Text)
        Assert.False(f.Visible)
        Assert.Equal("0", Setting("history", "url-count"))
        Assert.Equal("0", Setting("history", "email-count"))
        Assert.Equal("0", Setting("history", "filename-count"))
        Assert.Single(OpenForms(APP_TITLE & " - Buy Now!"))
        Assert.Equal({"Show ClipGuy", "-", "Exit"}, TrayMenu(f))
        Assert.Empty(Rows(f.datagridURL))
    End Sub

    <Fact>
    Public Sub StartsAndRunsOnAnEmptyClipboard()
        Dim f = Start()
        Pump(300)
        ' Start-up on an empty clipboard still leaves capture working for the next clip.
        Copy("http://www.example.com/")

        Assert.Equal({"http://www.example.com/"}, Rows(f.datagridURL))
    End Sub

    <Fact>
    Public Sub HelpAboutOpensTheAboutWindowAndCloseClosesIt()
        Dim f = Start()
        ' MenuItem3 opens the About window.
        f.MenuItem3.PerformClick()
        Pump(200)

        Dim window As about = Assert.Single(OpenForms(APP_TITLE & " - About"))
        Assert.Equal(APP_TITLE, window.Label2.Text)
        window.Button1.PerformClick()
        Pump(100)
        Assert.Empty(OpenForms(APP_TITLE & " - About"))
    End Sub
End Class
