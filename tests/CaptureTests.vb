''' <summary>
''' Drives the main screen through the clipboard and checks the grids, the saved settings, the tray
''' icon and the tray menu. Each kind keeps a count under the "history" section and numbered entries
''' from 1 under a "history-" section for that kind. Each test waits for capture by pumping events,
''' because rows appear only on later ticks of the program.
''' </summary>
Public Class CaptureTests
    Inherits Harness

    <Fact>
    Public Sub TextWithUrlsAndAnAddressIsCapturedSavedListedAndFlashed()
        Dim f = Start()
        Clipboard.SetDataObject("see http://www.example.com/a and https://example.org/b?x=1 or mail bob@example.net")
        ' Capture happens while events are pumped, not inside SetDataObject, so the test waits up
        ' to three seconds for both URL rows.
        Assert.True(PumpUntil(Function() Rows(f.datagridURL).Length = 2))

        Assert.True(TrayShows(f, "iconURL"))
        ' Rows keep the order in which the URLs occur in the text, and the query string "?x=1"
        ' stays part of the second URL.
        Assert.Equal({"http://www.example.com/a", "https://example.org/b?x=1"}, Rows(f.datagridURL))
        Assert.Equal({"bob@example.net"}, Rows(f.datagridEmail))
        Assert.Equal("2", Setting("history", "url-count"))
        Assert.Equal("http://www.example.com/a", Setting("history-url", "1"))
        Assert.Equal("https://example.org/b?x=1", Setting("history-url", "2"))
        Assert.Equal("1", Setting("history", "email-count"))
        Assert.Equal("bob@example.net", Setting("history-email", "1"))
        ' The tray menu lists each kind newest first, so b comes before a. The grid and the
        ' numbered settings keep the oldest first.
        Assert.Equal({"Show ClipGuy", "-", "URLs", "https://example.org/b?x=1", "http://www.example.com/a",
                      "-", "E-Mails", "bob@example.net", "-", "FileNames", "-", "Exit"}, TrayMenu(f))

        ' The same values in a new clip are among the last four: nothing is added.
        Copy("again: bob@example.net https://example.org/b?x=1")
        Assert.Equal(2, Rows(f.datagridURL).Length)
        Assert.Single(Rows(f.datagridEmail))
        Assert.Equal("2", Setting("history", "url-count"))
        Assert.Equal("1", Setting("history", "email-count"))
    End Sub

    <Fact>
    Public Sub UrlHoldingAnAddressGoesToEmailsOnly()
        Dim f = Start()
        ' The only address sits inside the query of a URL.
        Clipboard.SetDataObject("http://www.example.com/contact?to=ann@example.com")
        Assert.True(PumpUntil(Function() Rows(f.datagridEmail).Length = 1))

        Assert.Equal({"ann@example.com"}, Rows(f.datagridEmail))
        Assert.Empty(Rows(f.datagridURL))
        ' A count of "0" shows that the URL was not saved as well as not shown.
        Assert.Equal("0", Setting("history", "url-count"))
        Assert.True(TrayShows(f, "iconEMAIL"))
    End Sub

    <Fact>
    Public Sub FileDropFillsTheFileNamesGridHistoryAndMenu()
        Dim f = Start()
        ' A file drop list rather than text fills the file name kind.
        Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, New String() {"/tmp/a.txt", "/tmp/b.txt"}))
        Assert.True(PumpUntil(Function() Rows(f.datagridFilename).Length = 2))

        ' With file names captured, the tray shows the icon resource named "33".
        Assert.True(TrayShows(f, "33"))
        Assert.Equal({"/tmp/a.txt", "/tmp/b.txt"}, Rows(f.datagridFilename))
        Assert.Equal("2", Setting("history", "filename-count"))
        Assert.Equal("/tmp/a.txt", Setting("history-filename", "1"))
        Assert.Equal("/tmp/b.txt", Setting("history-filename", "2"))
        Assert.Equal({"Show ClipGuy", "-", "URLs", "-", "E-Mails", "-", "FileNames", "/tmp/b.txt", "/tmp/a.txt", "-", "Exit"}, TrayMenu(f))
    End Sub

    <Fact>
    Public Sub AfterTwelveCapturesANewClipOpensBuyNowInsteadOfBeingCaptured()
        Dim f = Start()
        ' Start leaves one Buy Now window open. It is closed here so the later count starts from
        ' zero.
        OpenForms(APP_TITLE & " - Buy Now!")(0).Close()
        ' One clip holding twelve distinct URLs, "/1" to "/12", fills the grid to exactly 12 rows.
        Copy(String.Join(" ", Enumerable.Range(1, 12).Select(Function(i) "http://www.example.com/" & i)))
        Assert.Equal(12, Rows(f.datagridURL).Length)

        ' A blank clip ends before the limit is checked.
        Copy("   ")
        Assert.Empty(OpenForms(APP_TITLE & " - Buy Now!"))

        ' This clip has content, so the limit applies: neither the URL nor the address is
        ' captured, and one Buy Now window opens.
        Copy("http://www.example.com/13 carl@example.com")
        Assert.Equal(12, Rows(f.datagridURL).Length)
        Assert.Empty(Rows(f.datagridEmail))
        Assert.Equal("12", Setting("history", "url-count"))
        Assert.Single(OpenForms(APP_TITLE & " - Buy Now!"))
    End Sub
End Class
