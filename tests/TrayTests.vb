''' <summary>
''' Checks the tray menu after a capture. "Show ClipGuy" makes the window visible, and clicking a
''' recent entry puts it back on the clipboard. That copy is not captured again: one e-mail row
''' remains and the icon stays "clipboard".
''' </summary>
Public Class TrayTests
    Inherits Harness

    <Fact>
    Public Sub ShowShowsTheWindowAndARecentEntryGoesBackOnTheClipboardWithoutACapture()
        Dim f = Start()
        Copy("http://www.example.com/a bob@example.net")
        Assert.True(PumpUntil(Function() TrayShows(f, "clipboard")))

        TrayItem(f, "Show ClipGuy").PerformClick()
        TrayItem(f, "bob@example.net").PerformClick()
        Pump(400)

        Assert.True(f.Visible)
        Assert.Equal("bob@example.net", ClipText())
        Assert.True(TrayShows(f, "clipboard"))
        Assert.Single(Rows(f.datagridEmail))
    End Sub

    Private Function TrayItem(ByVal f As mainscreen, ByVal text As String) As MenuItem
        ' Matches by exact menu text. First throws if no item has that text.
        Return Tray(f).ContextMenu.MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = text)
    End Function
End Class
