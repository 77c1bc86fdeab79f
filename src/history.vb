Partial Public Class history

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim prefix As String
    Dim count As Integer

    ''' <summary>
    ''' Call this before showing the window: it sets the kind that the list and the clear button
    ''' use. For type "email", the count comes from key "email-count" in section "history", and the
    ''' items from keys 1 to count in section "history-email".
    ''' </summary>
    Public Sub history_type(ByVal type As String, ByVal title As String)
        Me.Text = APP_TITLE & " - " & title & " History"
        prefix = type
        count = GetSetting("ClipGuy", "history", type & "-count", "0")
        copybutton.Text = "Copy " & title & " to Clipboard"
        refresh_list()
    End Sub

    Private Sub refresh_list()
        Dim i As Integer
        Dim item As String
        listHistory.Items.Clear()
        ' A count of zero skips the loop and leaves the list empty.
        For i = 1 To count
            item = GetSetting("ClipGuy", "history-" & prefix, i, "")
            ' Wildcard characters in the search text act as patterns. An empty search matches
            ' every item, and a pattern that is not valid (an unclosed "[") matches none.
            Try
                If item Like "*" & textSearch.Text & "*" Then
                    listHistory.Items.Add(item)
                End If
            Catch ex As ArgumentException
            End Try
        Next
    End Sub

    Private Sub textSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textSearch.TextChanged
        refresh_list()
    End Sub

    Private Sub copybutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copybutton.Click
        ' An index of -1 means nothing is selected, so nothing is copied.
        If listHistory.SelectedIndex <> -1 Then
            Clipboard.SetDataObject(listHistory.Items.Item(listHistory.SelectedIndex))
        End If
    End Sub

    Private Sub clear_history_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim result As Integer
        result = MsgBox("Are you sure you want to clear the history?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Are you sure?")
        If result = MsgBoxResult.Yes Then
            ' Only the count is reset. Item keys stay stored but are no longer read.
            SaveSetting("ClipGuy", "history", prefix & "-count", "0")
            count = GetSetting("ClipGuy", "history", prefix & "-count", "0")
            refresh_list()
        End If
    End Sub

End Class
