Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts from cleared settings and an empty clipboard, starts the program as Main
''' does and pumps its events. An exception that escapes a handler fails the test instead of
''' ending the run; every form still open is closed afterwards.
''' </summary>
Public MustInherit Class Harness
    Implements IDisposable

    Private ReadOnly errors As New List(Of Exception)

    Protected Sub New()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\ClipGuy", False)
        Clipboard.Clear()
        AddHandler Application.ThreadException, AddressOf Failed
    End Sub

    Private Sub Failed(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        errors.Add(e.Exception)
    End Sub

    Protected Function Start() As mainscreen
        Dim f As New mainscreen
        f.Show()
        Pump(300)
        Return f
    End Function

    Protected Sub Pump(ByVal ms As Integer)
        PumpUntil(Function() False, ms)
    End Sub

    Protected Function PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 3000) As Boolean
        Dim limit = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Assert.Empty(errors)
            If done() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < limit
        Return False
    End Function

    ''' <summary>Puts data on the clipboard and pumps a few ticks of the program's clipboard timer.</summary>
    Protected Sub Copy(ByVal data As Object)
        Clipboard.SetDataObject(data)
        Pump(400)
    End Sub

    Protected Function Rows(ByVal grid As DataGrid) As String()
        Dim table As DataTable = CType(grid.DataSource, DataSet).Tables(0)
        Return table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    Protected Function Setting(ByVal section As String, ByVal key As String) As String
        Return GetSetting("ClipGuy", section, key, Nothing)
    End Function

    Protected Function ClipText() As String
        Dim data = Clipboard.GetDataObject()
        Return If(data Is Nothing, Nothing, data.GetData(DataFormats.StringFormat, True))
    End Function

    Protected Function Tray(ByVal f As mainscreen) As NotifyIcon
        Return GetType(mainscreen).GetProperty("notify_icon", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Protected Function TrayMenu(ByVal f As mainscreen) As String()
        Return Tray(f).ContextMenu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text).ToArray()
    End Function

    ''' <summary>The placeholder icons are one flat colour each, so the centre pixel tells them apart.</summary>
    Protected Function TrayShows(ByVal f As mainscreen, ByVal icon As String) As Boolean
        Dim expected As New Icon(GetType(mainscreen).Assembly.GetManifestResourceStream("clipguy." & icon & ".ico"))
        Return Tray(f).Icon.ToBitmap().GetPixel(8, 8) = expected.ToBitmap().GetPixel(8, 8)
    End Function

    Protected Function OpenForms(ByVal title As String) As Form()
        Return Application.OpenForms.Cast(Of Form).Where(Function(o) o.Text = title).ToArray()
    End Function

    ''' <summary>Answers the next message box with the button of that text, from a timer.</summary>
    Protected Sub Answer(ByVal button As String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Enabled = False
                               Dim box = Application.OpenForms(Application.OpenForms.Count - 1)
                               CType(box.Controls.Cast(Of Control).First(Function(c) c.Text = button), Button).PerformClick()
                           End Sub
        t.Enabled = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Failed
        For Each o In Application.OpenForms.Cast(Of Form).ToArray()
            o.Close()
        Next
        Application.DoEvents()
    End Sub
End Class
