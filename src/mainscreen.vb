' Watches the clipboard on a timer and collects URLs, e-mail addresses and copied file names into
' three grids, a tray menu of recent items and a numbered per-user settings history. Each
' timerClip tick compares the clipboard text with clipBoardPrev. New file drops go to
' handleFilename, and new text goes to clipRegExp, which runs the two regexes and passes the
' matches to handleURL or handleEMAIL. Each handler checks its recent array, stores a settings
' entry and a grid row, shifts the array and rebuilds the tray menu through updateMenu, after
' which flash_icon chains three one-shot timers to blink the tray icon. Code that writes the
' clipboard itself sets clipBoardPrev first, so the next tick sees no change.
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports Microsoft.Win32

Public Class mainscreen

    ''' <summary>
    ''' WithEvents lets trayIcon_doubleclick handle DoubleClick; the object is created in trayIcon,
    ''' and its context menu is later replaced wholesale by updateMenu.
    ''' </summary>
    Private WithEvents notify_icon As System.Windows.Forms.NotifyIcon

    ''' <summary>
    ''' ExitButton_Click reaches this through Me.Close before End, so the tray icon is hidden before
    ''' the process stops.
    ''' </summary>
    Private Sub mainscreen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        notify_icon.Visible = False
    End Sub

    ''' <summary>
    ''' Last clipboard text seen by the timer or written by this form; only clipboard content that
    ''' differs from it is processed. For file drops it holds all paths joined together.
    ''' </summary>
    Private clipBoardPrev As String

    ''' <summary>
    ''' Matches http, https or ftp, then dot-separated host labels ending in a label of two or three
    ''' word characters, then an optional path, query or fragment built from the listed characters.
    ''' </summary>
    Private reURL As New Regex("(((https?)|(ftp)):\/\/([\-\w]+\.)+\w{2,3}(\/[%\-\w]+(\.\w{2,})?)*(([\w\-\.\?\\/+@&#;`~=%!]*)(\.\w{2,})?)*\/?)")
    ''' <summary>
    ''' Local part, then @, then either a bracketed dotted IPv4 address closed by "]" or dotted
    ''' domain labels ending in at least two letters.
    ''' </summary>
    Private reEMAIL As New Regex("([a-zA-Z0-9_\-])([a-zA-Z0-9_\-\.]*)@(\[((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}|((([a-zA-Z0-9\-]+)\.)+))([a-zA-Z]{2,}|(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\])")

    ''' <summary>
    ''' Icons are read from embedded resources: the normal one shows at rest, the URL, e-mail and
    ''' filename ones during a flash, and the CLEAR one in the blank phase between.
    ''' </summary>
    Private mNormalIcon As New Icon(GetType(mainscreen).Assembly.GetManifestResourceStream("clipguy.clipboard.ico"))
    Private mURLIcon As New Icon(GetType(mainscreen).Assembly.GetManifestResourceStream("clipguy.iconURL.ico"))
    Private mEMAILIcon As New Icon(GetType(mainscreen).Assembly.GetManifestResourceStream("clipguy.iconEMAIL.ico"))
    Private mCLEARIcon As New Icon(GetType(mainscreen).Assembly.GetManifestResourceStream("clipguy.iconCLEAR.ico"))
    Private mFilenameIcon As New Icon(GetType(mainscreen).Assembly.GetManifestResourceStream("clipguy.33.ico"))
    ''' <summary>
    ''' Only indexes 0 to 3 are read or written; 3 holds the newest entry and 0 the oldest, and an
    ''' empty string marks a slot not yet filled, which updateMenu counts.
    ''' </summary>
    Private recentURL(4) As String
    Private recentEMAIL(4) As String
    Private recentFilename(4) As String

    ''' <summary>
    ''' Kept between flash_icon and timer_icon2_Tick so the second visible phase of the blink shows
    ''' the same icon as the first.
    ''' </summary>
    Private icon_to_flash As Icon

    Private datasetURL As DataSet
    Private datasetEMAIL As DataSet
    Private datasetFilenames As DataSet


    Public Shared Sub Main()
        Application.Run(New mainscreen())
    End Sub 'Main()

    ''' <summary>
    ''' Number of URL and e-mail matches clipRegExp may still record; Load sets it to 12, every
    ''' counted match lowers it and nothing here raises it again. File names do not count against
    ''' it.
    ''' </summary>
    Dim copylimit As Integer

    Public Sub New()

        MyBase.New()
        '
        'required by the windows form designer
        '
        InitializeComponent()

        Me.Hide()
    End Sub 'New

    ''' <summary>
    ''' Declared without a type, so its show and close calls are late bound; the shareware timer
    ''' closes it.
    ''' </summary>
    Dim form_buyme

    Private Sub mainscreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = APP_TITLE
        ' Each counter is read and written back, which creates it as "0" on a first run and leaves
        ' an existing count unchanged, so the handlers can always pass it to CInt.
        SaveSetting("ClipGuy", "history", "email-count", GetSetting("ClipGuy", "history", "email-count", "0"))
        SaveSetting("ClipGuy", "history", "url-count", GetSetting("ClipGuy", "history", "url-count", "0"))
        SaveSetting("ClipGuy", "history", "filename-count", GetSetting("ClipGuy", "history", "filename-count", "0"))

        Dim clipData As IDataObject = Clipboard.GetDataObject
        ' Whatever text is already on the clipboard at startup becomes the baseline, so the first
        ' tick does not record it as new.
        If clipData IsNot Nothing Then clipBoardPrev = clipData.GetData(DataFormats.StringFormat, True)
        trayIcon()
        timerClip.Enabled = True
        copylimit = 12

        make_datasetURL()
        ' Called directly once the table styles exist, so the column widths are set before the
        ' user resizes anything.
        mainscreen_Resize(Nothing, Nothing)
        form_buyme = New buyme()
        form_buyme.show()

    End Sub
    ''' <summary>
    ''' Builds all three datasets, not only the URL one. Each has one table with a value column and
    ''' a Time column, bound to its grid. Each table style's MappingName equals the table name,
    ''' which is the key mainscreen_Resize uses to find the style again.
    ''' </summary>
    Private Sub make_datasetURL()
        Dim tableURL As DataTable
        Dim colHrefURL As DataColumn
        Dim colTimeURL As DataColumn

        Dim tableEMAIL As DataTable
        Dim colEMAIL As DataColumn
        Dim colTimeEMAIL As DataColumn

        Dim tableFilenames As DataTable
        Dim colFilenames As DataColumn
        Dim colTimeFilenames As DataColumn


        datasetURL = New DataSet("datasetURL")

        '
        ' Create the "URLs" table.
        '
        tableURL = New DataTable("datatableURL")

        colHrefURL = New DataColumn("URL", GetType(String))
        colTimeURL = New DataColumn("Time", GetType(String))

        tableURL.Columns.Add(colHrefURL)
        tableURL.Columns.Add(colTimeURL)

        datasetURL.Tables.Add(tableURL)

        datagridURL.SetDataBinding(datasetURL, "datatableURL")

        Dim myDataGridURLTableStyle As New DataGridTableStyle
        ' Set the MappingName to bind the TableStyle with the table.
        myDataGridURLTableStyle.MappingName = "datatableURL"
        datagridURL.TableStyles.Add(myDataGridURLTableStyle)

        '
        ' Create the "E-Mails" table.
        '

        datasetEMAIL = New DataSet("datasetEMAIL")
        tableEMAIL = New DataTable("datatableEMAIL")

        colEMAIL = New DataColumn("E-Mail", GetType(String))
        colTimeEMAIL = New DataColumn("Time", GetType(String))

        tableEMAIL.Columns.Add(colEMAIL)
        tableEMAIL.Columns.Add(colTimeEMAIL)
        datasetEMAIL.Tables.Add(tableEMAIL)

        datagridEmail.SetDataBinding(datasetEMAIL, "datatableEMAIL")

        Dim myDataGridEmailTableStyle As New DataGridTableStyle
        ' Set the MappingName to bind the TableStyle with the table.
        myDataGridEmailTableStyle.MappingName = "datatableEMAIL"
        datagridEmail.TableStyles.Add(myDataGridEmailTableStyle)

        '
        ' Create the "Filenames" table.
        '
        datasetFilenames = New DataSet("datasetFilenames")

        tableFilenames = New DataTable("datatableFilenames")
        colFilenames = New DataColumn("Filenames", GetType(String))
        colTimeFilenames = New DataColumn("Time", GetType(String))
        tableFilenames.Columns.Add(colFilenames)
        tableFilenames.Columns.Add(colTimeFilenames)
        datasetFilenames.Tables.Add(tableFilenames)
        datagridFilename.SetDataBinding(datasetFilenames, "datatableFilenames")

        Dim myDataGridFilenamesTableStyle As New DataGridTableStyle
        ' Set the MappingName to bind the TableStyle with the table.
        myDataGridFilenamesTableStyle.MappingName = "datatableFilenames"
        datagridFilename.TableStyles.Add(myDataGridFilenamesTableStyle)
    End Sub
    ''' <summary>
    ''' Double-clicking the tray icon brings the hidden form back; the Show ClipGuy menu item does
    ''' the same through showme.
    ''' </summary>
    Private Sub trayIcon_doubleclick(ByVal sender As Object, ByVal e As EventArgs) Handles notify_icon.DoubleClick
        Me.Show()
    End Sub
    ''' <summary>
    ''' Builds the first tray menu with just Show, a separator and Exit; updateMenu replaces it once
    ''' something has been recorded.
    ''' </summary>
    Private Sub trayIcon()
        notify_icon = New System.Windows.Forms.NotifyIcon()

        notify_icon.Icon = mNormalIcon
        notify_icon.Text = "Right Click for the Menu"
        notify_icon.Visible = True

        Dim context_menu As System.Windows.Forms.ContextMenu
        Dim menu_items(2) As MenuItem

        menu_items(0) = New MenuItem("Show ClipGuy", New EventHandler(AddressOf showme))
        menu_items(1) = New MenuItem("-")
        menu_items(2) = New MenuItem("Exit", New EventHandler(AddressOf ExitButton_Click))
        menu_items(2).DefaultItem = True

        context_menu = New ContextMenu(menu_items)
        notify_icon.ContextMenu = context_menu
    End Sub
    ''' <summary>
    ''' Close runs the Closing handler, which hides the tray icon, and End then stops the process at
    ''' once.
    ''' </summary>
    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem4.Click
        Me.Close()
        End
    End Sub

    Private Sub timerClip_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerClip.Tick
        'Get the Text from the clipboard
        Dim clip As String
        Dim setClip As Object
        Dim count As Integer
        ' Mono gives no data object while the X clipboard is empty: no new text. It is read once a
        ' tick, as it empties between two reads when the program that owned it exits.
        Dim clipData As IDataObject = Clipboard.GetDataObject
        If clipData Is Nothing Then Exit Sub
        ' A file drop gives an array of paths that is joined only for comparison; copying "a.txt"
        ' and "b.txt" yields "a.txtb.txt", which is compared with clipBoardPrev.
        If clipData.GetData(DataFormats.FileDrop, True) IsNot Nothing Then
            setClip = clipData.GetData(DataFormats.FileDrop, True)
            For count = 0 To setClip.length - 1
                clip &= setClip(count)
            Next
        Else
            ' Without a file drop the plain text is used; it is Nothing when the clipboard holds
            ' no text.
            clip = clipData.GetData(DataFormats.StringFormat, True)
        End If


        'If the present Clipboard text is new and different, process it
        If Not (clipBoardPrev = clip) Then
            clipBoardPrev = clip

            'test for filenames
            If clipData.GetData(DataFormats.FileDrop, True) IsNot Nothing Then
                For count = 0 To setClip.length - 1
                    handleFilename(setClip(count))
                Next
                flash_icon(mFilenameIcon)
            Else
                'test for clipboard.ness
                clipRegExp(clip)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the given icon right away and starts the chain: timer_icon1 blanks it, timer_icon2
    ''' shows it again and timer_icon3 restores the normal icon.
    ''' </summary>
    Private Sub flash_icon(ByRef i As Icon)
        icon_to_flash = i
        notify_icon.Icon = icon_to_flash
        timer_icon1.Enabled = True
    End Sub

    Private Sub timer_icon1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_icon1.Tick
        ' Each timer switches itself off before starting the next, so every phase runs once per
        ' flash.
        timer_icon1.Enabled = False
        notify_icon.Icon = mCLEARIcon
        timer_icon2.Enabled = True
    End Sub
    Private Sub timer_icon2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_icon2.Tick
        timer_icon2.Enabled = False
        notify_icon.Icon = icon_to_flash
        timer_icon3.Enabled = True
    End Sub

    Private Sub timer_icon3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_icon3.Tick
        timer_icon3.Enabled = False
        notify_icon.Icon = mNormalIcon
    End Sub
    ''' <summary>
    ''' The parameter is untyped, so it receives the clipboard string as an Object; blank or
    ''' whitespace-only text is ignored after trimming.
    ''' </summary>
    Private Sub clipRegExp(ByVal clip)
        Dim i As Integer
        Dim foundURL As Boolean = False
        Dim foundEMAIL As Boolean = False
        clip = Trim(clip)
        If IsDBNull(clip) Or (clip = "") Then
            Exit Sub
        End If

        Dim found As MatchCollection

        found = reURL.Matches(clip)

        ' The limit is checked before any match is recorded, so once it reaches zero every new
        ' non-blank clipboard text opens another buyme form and nothing more is stored.
        If copylimit <= 0 Then
            Dim demotext As New buyme
            demotext.Show()
            Exit Sub
        End If

        For i = 0 To found.Count - 1
            If reEMAIL.Match(found.Item(i).ToString).Length = 0 Then
                handleURL(found.Item(i).ToString)
                foundURL = True
                copylimit -= 1
            End If
        Next

        ' E-mail matches come from the whole trimmed text, not from the URL matches.
        found = reEMAIL.Matches(clip)
        For i = 0 To found.Count - 1
            handleEMAIL(found.Item(i).ToString)
            foundEMAIL = True
            copylimit -= 1
        Next

        ' When both kinds were found, the URL icon wins.
        If foundURL = True Then
            flash_icon(mURLIcon)
        ElseIf foundEMAIL = True Then
            flash_icon(mEMAILIcon)
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Ignores an address equal to any of the four recent ones; otherwise records it in settings,
    ''' in the grid and in the recent array, then rebuilds the tray menu.
    ''' </summary>
    Private Sub handleEMAIL(ByVal email As String)
        Dim i As Integer
        Dim row(1) As Object

        For i = 0 To 3
            If recentEMAIL(i) = email Then
                Exit Sub
            End If
        Next

        ' The counter is raised first and read back as the key: a count of 4 becomes 5, and the
        ' address is saved under key "5" in section history-email. The empty default in the second
        ' read relies on the first line having just written the counter.
        SaveSetting("ClipGuy", "history", "email-count", CInt(GetSetting("ClipGuy", "history", "email-count", "0")) + 1)
        SaveSetting("ClipGuy", "history-email", CInt(GetSetting("ClipGuy", "history", "email-count", "")), email)

        row(0) = email
        ' Now goes into a String column and is stored as text.
        row(1) = Now
        datasetEMAIL.Tables(0).Rows.Add(row)
        datasetEMAIL.AcceptChanges()


        ' Drops the oldest entry at index 0 and puts the new one at index 3.
        For i = 0 To 2
            recentEMAIL(i) = recentEMAIL(i + 1)
        Next
        recentEMAIL(3) = email
        updateMenu()

    End Sub

    ''' <summary>
    ''' Same steps as handleEMAIL, using the url-count counter, the history-url section and the URL
    ''' grid.
    ''' </summary>
    Private Sub handleURL(ByVal url As String)
        Dim i As Integer
        Dim row(1) As Object

        For i = 0 To 3
            If recentURL(i) = url Then
                Exit Sub
            End If
        Next

        SaveSetting("ClipGuy", "history", "url-count", CInt(GetSetting("ClipGuy", "history", "url-count", "0")) + 1)
        SaveSetting("ClipGuy", "history-url", CInt(GetSetting("ClipGuy", "history", "url-count", "")), url)

        row(0) = url
        row(1) = Now
        datasetURL.Tables(0).Rows.Add(row)
        datasetURL.AcceptChanges()

        For i = 0 To 2
            recentURL(i) = recentURL(i + 1)
        Next
        recentURL(3) = url
        updateMenu()

    End Sub
    ''' <summary>
    ''' Same steps as handleEMAIL, using the filename-count counter, the history-filename section
    ''' and the filename grid.
    ''' </summary>
    Private Sub handleFilename(ByVal filename As String)
        Dim i As Integer
        Dim row(1) As Object

        For i = 0 To 3
            If recentFilename(i) = filename Then
                Exit Sub
            End If
        Next

        SaveSetting("ClipGuy", "history", "filename-count", CInt(GetSetting("ClipGuy", "history", "filename-count", "0")) + 1)
        SaveSetting("ClipGuy", "history-filename", CInt(GetSetting("ClipGuy", "history", "filename-count", "")), filename)

        row(0) = filename
        row(1) = Now
        datasetFilenames.Tables(0).Rows.Add(row)
        datasetFilenames.AcceptChanges()

        For i = 0 To 2
            recentFilename(i) = recentFilename(i + 1)
        Next
        recentFilename(3) = filename
        updateMenu()

    End Sub
    ''' <summary>
    ''' Sizes the item array exactly: 9 fixed items plus one per filled recent slot. With one URL
    ''' recorded, 11 of the 12 slots are empty, so maxMenu is 9 and the array holds 10 items: the 9
    ''' fixed ones plus that URL.
    ''' </summary>
    Private Sub updateMenu()
        Dim i As Integer
        Dim maxMenu As Integer = 20

        For i = 0 To 3
            If recentURL(i) = "" Then
                maxMenu -= 1
            End If
            If recentEMAIL(i) = "" Then
                maxMenu -= 1
            End If
            If recentFilename(i) = "" Then
                maxMenu -= 1
            End If
        Next

        Dim context_menu As System.Windows.Forms.ContextMenu
        Dim menu_items(maxMenu) As MenuItem

        i = 0
        menu_items(i) = New MenuItem("Show ClipGuy", New EventHandler(AddressOf showme))

        i += 1
        menu_items(i) = New MenuItem("-")

        i += 1
        menu_items(i) = New MenuItem("URLs")
        menu_items(i).Enabled = False

        i += 1
        ' Slots are listed from index 3 down to 0, so the newest entry of each kind comes first
        ' under its disabled heading.
        If Not recentURL(3) = "" Then
            menu_items(i) = New MenuItem(recentURL(3), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentURL(2) = "" Then
            menu_items(i) = New MenuItem(recentURL(2), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentURL(1) = "" Then
            menu_items(i) = New MenuItem(recentURL(1), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentURL(0) = "" Then
            menu_items(i) = New MenuItem(recentURL(0), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If

        menu_items(i) = New MenuItem("-")

        i += 1
        menu_items(i) = New MenuItem("E-Mails")
        menu_items(i).Enabled = False

        i += 1
        If Not recentEMAIL(3) = "" Then
            menu_items(i) = New MenuItem(recentEMAIL(3), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentEMAIL(2) = "" Then
            menu_items(i) = New MenuItem(recentEMAIL(2), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentEMAIL(1) = "" Then
            menu_items(i) = New MenuItem(recentEMAIL(1), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentEMAIL(0) = "" Then
            menu_items(i) = New MenuItem(recentEMAIL(0), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If

        menu_items(i) = New MenuItem("-")

        i += 1
        menu_items(i) = New MenuItem("FileNames")
        menu_items(i).Enabled = False

        i += 1
        If Not recentFilename(3) = "" Then
            menu_items(i) = New MenuItem(recentFilename(3), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentFilename(2) = "" Then
            menu_items(i) = New MenuItem(recentFilename(2), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentFilename(1) = "" Then
            menu_items(i) = New MenuItem(recentFilename(1), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If
        If Not recentFilename(0) = "" Then
            menu_items(i) = New MenuItem(recentFilename(0), New EventHandler(AddressOf copy_recent_click))
            i += 1
        End If

        menu_items(i) = New MenuItem("-")

        i += 1
        menu_items(i) = New MenuItem("Exit", New EventHandler(AddressOf ExitButton_Click))
        menu_items(i).DefaultItem = True

        context_menu = New ContextMenu(menu_items)
        notify_icon.ContextMenu = context_menu

    End Sub

    ''' <summary>
    ''' The sender is the clicked MenuItem, whose late-bound text is the recorded value.
    ''' clipBoardPrev is set before the clipboard so the next tick does not record it again or use
    ''' up copylimit.
    ''' </summary>
    Private Sub copy_recent_click(ByVal sender As Object, ByVal e As System.EventArgs)
        clipBoardPrev = sender.text
        Clipboard.SetDataObject(sender.text)

    End Sub
    Private Sub copy_link_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        toclipboard(datagridURL)
    End Sub
    Private Sub copy_email_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        toclipboard(datagridEmail)
    End Sub
    Private Sub showme(ByVal sender As Object, ByVal e As EventArgs)
        Me.Show()
    End Sub
    ''' <summary>
    ''' Copies the first column of the selected rows; when several rows are selected, each one
    ''' overwrites the clipboard, so the last one wins. A CurrentRowIndex of -1 means the grid has
    ''' no current row.
    ''' </summary>
    Private Sub toclipboard(ByRef listfrom As DataGrid)
        Dim cm As CurrencyManager
        Dim dv As DataView
        If listfrom.CurrentRowIndex = -1 Then

            Exit Sub
        End If
        ' The currency manager's list for a bound DataTable is its DataView, whose item order
        ' follows the grid's rows, so IsSelected(i) and dv.Item(i) refer to the same row.
        cm = CType(Me.BindingContext(listfrom.DataSource, listfrom.DataMember), _
            CurrencyManager)
        dv = cm.List

        Dim i As Integer
        For i = 0 To dv.Count - 1
            If listfrom.IsSelected(i) Then
                clipBoardPrev = dv.Item(i).Item(0)
                Clipboard.SetDataObject(dv.Item(i).Item(0))
            End If
        Next i
        Exit Sub

    End Sub
    Private Sub copy_filename_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        toclipboard(datagridFilename)
    End Sub
    ''' <summary>
    ''' Three menu items share this handler, and each opens a buyme form.
    ''' </summary>
    Private Sub history_menu_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click, MenuItem7.Click, MenuItem8.Click
        Dim demotext As New buyme
        demotext.Show()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Each selected URL string is passed to Process.Start, which opens it with the handler
    ''' registered for its scheme.
    ''' </summary>
    Private Sub open_browser(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim cm As CurrencyManager
        Dim dv As DataView
        If datagridURL.CurrentRowIndex = -1 Then

            Exit Sub
        End If
        cm = CType(Me.BindingContext(datagridURL.DataSource, datagridURL.DataMember), _
            CurrencyManager)
        dv = cm.List

        Dim i As Integer
        For i = 0 To dv.Count - 1
            If datagridURL.IsSelected(i) Then
                System.Diagnostics.Process.Start(dv.Item(i).Item(0))
            End If
        Next i
        Exit Sub

    End Sub

    Private Sub send_email(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim cm As CurrencyManager
        Dim dv As DataView
        If datagridEmail.CurrentRowIndex = -1 Then
            Exit Sub
        End If
        cm = CType(Me.BindingContext(datagridEmail.DataSource, datagridEmail.DataMember), _
            CurrencyManager)
        dv = cm.List

        Dim i As Integer
        For i = 0 To dv.Count - 1
            If datagridEmail.IsSelected(i) Then
                ' The "mailto:" prefix makes Process.Start open the registered mail handler
                ' addressed to the selected entry.
                System.Diagnostics.Process.Start("mailto:" + dv.Item(i).Item(0))
            End If
        Next i
        Exit Sub
    End Sub

    Private Sub hide_me(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' One-shot: the timer disables itself before hiding the form.
    ''' </summary>
    Private Sub hideme_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hideme.Tick
        hideme.Enabled = False
        Me.Hide()
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim form_about As New about
        form_about.Show()
        Exit Sub
    End Sub

    ''' <summary>
    ''' The value column takes the grid width minus 150 and Time gets 146; a 600-pixel grid gives
    ''' 450 and 146. The Catch swallows any failure, such as when the styles or columns do not exist
    ''' yet.
    ''' </summary>
    Private Sub mainscreen_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            Dim style As DataGridTableStyle = datagridURL.TableStyles("datatableURL")
            style.RowHeadersVisible = False
            style.GridColumnStyles("URL").Width = datagridURL.Width - 150
            style.GridColumnStyles("Time").Width = 146
            style.DataGrid.Refresh()

            style = datagridEmail.TableStyles("datatableEMAIL")
            style.RowHeadersVisible = False
            style.GridColumnStyles("E-Mail").Width = datagridEmail.Width - 150
            style.GridColumnStyles("Time").Width = 146
            style.DataGrid.Refresh()

            style = datagridFilename.TableStyles("datatableFilenames")
            style.RowHeadersVisible = False
            style.GridColumnStyles("Filenames").Width = datagridFilename.Width - 150
            style.GridColumnStyles("Time").Width = 146
            style.DataGrid.Refresh()
        Catch
            'who cares, it'll resize soon enough
        End Try
    End Sub

    Private Sub datagridURL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datagridURL.MouseUp
        Dim hti As DataGrid.HitTestInfo
        hti = datagridURL.HitTest(e.X, e.Y)

        ' Verify that the column was hit... 
        If hti.Type = DataGrid.HitTestType.Cell Then
            ' A click on any cell selects the whole row, which is what IsSelected checks in
            ' toclipboard, open_browser and send_email.
            datagridURL.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            datagridURL.Select(hti.Row)
        End If

    End Sub

    Private Sub tabEMAIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabEMAIL.Click

    End Sub

    Private Sub maintab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maintab.SelectedIndexChanged
        ' Widths are set again so the grid on the tab now showing is sized from its current width.
        mainscreen_Resize(Nothing, Nothing)
    End Sub

    Private Sub datagridEmail_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datagridEmail.MouseUp
        Dim hti As DataGrid.HitTestInfo
        hti = datagridEmail.HitTest(e.X, e.Y)

        ' Verify that the column was hit... 
        If hti.Type = DataGrid.HitTestType.Cell Then
            datagridEmail.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            datagridEmail.Select(hti.Row)
        End If
    End Sub



    Private Sub datagridFilename_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datagridFilename.MouseUp
        Dim hti As DataGrid.HitTestInfo
        hti = datagridFilename.HitTest(e.X, e.Y)

        ' Verify that the column was hit... 
        If hti.Type = DataGrid.HitTestType.Cell Then
            datagridFilename.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            datagridFilename.Select(hti.Row)
        End If
    End Sub
    Private Sub shareware_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shareware.Tick
        ' Closes the buyme form shown during Load; it is late bound through form_buyme.
        form_buyme.close()
    End Sub
End Class
