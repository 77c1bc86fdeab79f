Imports System.Reflection

''' <summary>
''' Checks the main window's copy buttons, column sizing and menus. ClickCell selects a tab and
''' raises the grid's protected OnMouseUp by reflection at a point inside the first cell of a row,
''' as a user's click would. Then the copy button of that tab is pressed.
''' </summary>
Public Class MainWindowTests
    Inherits Harness

    <Fact>
    Public Sub CopyButtonsPutTheClickedRowOnTheClipboardWithoutACapture()
        Dim f = Start()
        f.Show()
        ' Each tab page is shown once, ending on the URL page, before anything is captured.
        For Each page In {2, 1, 0}
            f.maintab.SelectedIndex = page
            Pump(100)
        Next
        Copy("http://www.example.com/a http://www.example.com/b bob@example.net")
        Copy(New DataObject(DataFormats.FileDrop, New String() {"/tmp/a.txt"}))
        ' The wait ends once the tray icon is back to "clipboard" after both captures.
        Assert.True(PumpUntil(Function() TrayShows(f, "clipboard")))

        ' Row 1 is the second URL, so b is expected.
        ClickCell(f, 0, f.datagridURL, 1)
        f.Button1.PerformClick()
        Pump(400)
        Assert.Equal("http://www.example.com/b", ClipText())

        ClickCell(f, 1, f.datagridEmail, 0)
        f.Button4.PerformClick()
        Pump(400)
        Assert.Equal("bob@example.net", ClipText())

        ClickCell(f, 2, f.datagridFilename, 0)
        f.Button6.PerformClick()
        Pump(400)
        Assert.Equal("/tmp/a.txt", ClipText())

        ' Copying rows back does not count as a capture: the icon is unchanged and the counts stay
        ' 2 and 1.
        Assert.True(TrayShows(f, "clipboard"))
        Assert.Equal("2", Setting("history", "url-count"))
        Assert.Equal("1", Setting("history", "email-count"))
    End Sub

    <Fact>
    Public Sub CopyOnAnEmptyGridLeavesTheClipboard()
        ' This text is on the clipboard before Start. Start does not capture it, so the grid is
        ' empty when Button1 is pressed.
        Clipboard.SetDataObject("left alone")
        Dim f = Start()
        f.Show()
        f.Button1.PerformClick()
        Pump(200)

        Assert.Equal("left alone", ClipText())
    End Sub

    <Fact>
    Public Sub ColumnWidthsFollowResizeAndTabChange()
        Dim f = Start()
        f.Show()
        ' After widening by 120, the URL column takes the grid width minus 150. The e-mail tab
        ' follows the same rule, with its Time column at 146.
        f.Width += 120
        Pump(200)
        Assert.Equal(f.datagridURL.Width - 150, f.datagridURL.TableStyles("datatableURL").GridColumnStyles("URL").Width)

        f.maintab.SelectedIndex = 1
        Pump(200)
        Assert.Equal(f.datagridEmail.Width - 150, f.datagridEmail.TableStyles("datatableEMAIL").GridColumnStyles("E-Mail").Width)
        Assert.Equal(146, f.datagridEmail.TableStyles("datatableEMAIL").GridColumnStyles("Time").Width)
    End Sub

    <Fact>
    Public Sub FileHideHidesAndEachHistoryItemShowsBuyNow()
        Dim f = Start()
        f.Show()
        ' MenuItem9 hides the window, and MenuItem6 to MenuItem8 each open a Buy Now window.
        ' Together with the one from Start, that makes 4.
        f.MenuItem9.PerformClick()
        f.MenuItem6.PerformClick()
        f.MenuItem7.PerformClick()
        f.MenuItem8.PerformClick()
        Pump(200)

        Assert.False(f.Visible)
        Assert.Equal(4, OpenForms(APP_TITLE & " - Buy Now!").Length)
    End Sub

    ''' <summary>The mouse-up that the grid gets when the user clicks a cell of that row.</summary>
    Private Sub ClickCell(ByVal f As mainscreen, ByVal tab As Integer, ByVal grid As DataGrid, ByVal row As Integer)
        f.maintab.SelectedIndex = tab
        Pump(100)
        Dim cell = grid.GetCellBounds(row, 0)
        ' OnMouseUp is protected on Control, so it is called by reflection. The point is 5 pixels
        ' inside the top left of the cell.
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid,
            New Object() {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)})
    End Sub
End Class
