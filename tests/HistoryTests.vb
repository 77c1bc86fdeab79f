''' <summary>
''' Checks the history window against URLs saved by a real capture. Captured starts the main screen,
''' copies three URLs, then sets up a history window for the URL kind before showing it. The tests
''' cover the title, the listing, the search filter, copying the selected item, and clearing with
''' the confirmation answered through Answer.
''' </summary>
Public Class HistoryTests
    Inherits Harness

    Private Function Captured() As history
        Start()
        Copy("http://www.example.com/a https://example.org/b ftp://files.example.net/c.zip")
        Dim window As New history
        ' The kind and its label are set before Show. The title and button text below are built
        ' from "URLs".
        window.history_type("url", "URLs")
        window.Show()
        Pump(100)
        Return window
    End Function

    <Fact>
    Public Sub ListsTheSavedItemsOfItsKindAndTheSearchFilters()
        Dim window = Captured()

        Assert.Equal(APP_TITLE & " - URLs History", window.Text)
        Assert.Equal("Copy URLs to Clipboard", window.copybutton.Text)
        Assert.Equal({"http://www.example.com/a", "https://example.org/b", "ftp://files.example.net/c.zip"}, Items(window))
        ' The list refilters on each change of the search text. "files*.zip" shows a wildcard
        ' match, and "example.org[" with an unclosed bracket lists nothing.
        window.textSearch.Text = "example.org"
        Assert.Equal({"https://example.org/b"}, Items(window))
        window.textSearch.Text = "files*.zip"
        Assert.Equal({"ftp://files.example.net/c.zip"}, Items(window))
        window.textSearch.Text = "example.org["
        Assert.Empty(Items(window))
        window.textSearch.Text = ""
        Assert.Equal(3, Items(window).Length)
    End Sub

    <Fact>
    Public Sub CopyTakesTheSelectedItemAndNothingWithoutASelection()
        Dim window = Captured()
        Clipboard.SetDataObject("before")

        ' With no item selected, copying leaves "before" on the clipboard.
        window.copybutton.PerformClick()
        Assert.Equal("before", ClipText())
        window.listHistory.SelectedIndex = 1
        window.copybutton.PerformClick()
        Assert.Equal("https://example.org/b", ClipText())
    End Sub

    <Fact>
    Public Sub ClearHistoryAnsweredNoKeepsItAndYesEmptiesIt()
        Dim window = Captured()

        ' Answer clicks the named button from a timer, because PerformClick waits inside the
        ' message box that Button1 opens.
        Answer("No")
        window.Button1.PerformClick()
        Assert.Equal(3, Items(window).Length)
        Assert.Equal("3", Setting("history", "url-count"))

        Answer("Yes")
        window.Button1.PerformClick()
        Assert.Empty(Items(window))
        ' "Yes" empties the list and also resets the saved count to "0".
        Assert.Equal("0", Setting("history", "url-count"))
    End Sub

    Private Function Items(ByVal window As history) As String()
        Return window.listHistory.Items.Cast(Of String).ToArray()
    End Function
End Class
