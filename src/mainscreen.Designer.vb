Partial Class mainscreen
    Inherits System.Windows.Forms.Form

    'form is overridden dispose to cleanup the component list
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub 'Dispose

    Private components As System.ComponentModel.IContainer

    Friend WithEvents shareware As System.Windows.Forms.Timer
    Friend WithEvents datagridFilename As System.Windows.Forms.DataGrid
    Friend WithEvents datagridEmail As System.Windows.Forms.DataGrid
    Friend WithEvents datagridURL As System.Windows.Forms.DataGrid
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents hideme As System.Windows.Forms.Timer
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents timer_icon3 As System.Windows.Forms.Timer
    Friend WithEvents timer_icon2 As System.Windows.Forms.Timer
    Friend WithEvents timer_icon1 As System.Windows.Forms.Timer
    Friend WithEvents timerClip As System.Windows.Forms.Timer
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tabEMAIL As System.Windows.Forms.TabPage
    Friend WithEvents tabURL As System.Windows.Forms.TabPage
    Friend WithEvents maintab As System.Windows.Forms.TabControl

    'NOTE: the following procedure is required by the windows form designer
    'it can be modified using the windows form designer.
    'do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()


        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(mainscreen))
        Me.maintab = New System.Windows.Forms.TabControl
        Me.tabURL = New System.Windows.Forms.TabPage
        Me.datagridURL = New System.Windows.Forms.DataGrid
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.tabEMAIL = New System.Windows.Forms.TabPage
        Me.datagridEmail = New System.Windows.Forms.DataGrid
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.datagridFilename = New System.Windows.Forms.DataGrid
        Me.Button6 = New System.Windows.Forms.Button
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.timerClip = New System.Windows.Forms.Timer(Me.components)
        Me.timer_icon1 = New System.Windows.Forms.Timer(Me.components)
        Me.timer_icon2 = New System.Windows.Forms.Timer(Me.components)
        Me.timer_icon3 = New System.Windows.Forms.Timer(Me.components)
        Me.hideme = New System.Windows.Forms.Timer(Me.components)
        Me.shareware = New System.Windows.Forms.Timer(Me.components)
        Me.maintab.SuspendLayout()
        Me.tabURL.SuspendLayout()
        CType(Me.datagridURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEMAIL.SuspendLayout()
        CType(Me.datagridEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.datagridFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'maintab
        '
        Me.maintab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maintab.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabURL, Me.tabEMAIL, Me.TabPage1})
        Me.maintab.Location = New System.Drawing.Point(8, 8)
        Me.maintab.Name = "maintab"
        Me.maintab.SelectedIndex = 0
        Me.maintab.Size = New System.Drawing.Size(452, 332)
        Me.maintab.TabIndex = 1
        '
        'tabURL
        '
        Me.tabURL.Controls.AddRange(New System.Windows.Forms.Control() {Me.datagridURL, Me.Button2, Me.Button1})
        Me.tabURL.Location = New System.Drawing.Point(4, 22)
        Me.tabURL.Name = "tabURL"
        Me.tabURL.Size = New System.Drawing.Size(444, 306)
        Me.tabURL.TabIndex = 0
        Me.tabURL.Text = "URLs"
        '
        'datagridURL
        '
        Me.datagridURL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridURL.CaptionText = "URLs"
        Me.datagridURL.DataMember = ""
        Me.datagridURL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.datagridURL.Location = New System.Drawing.Point(8, 8)
        Me.datagridURL.Name = "datagridURL"
        Me.datagridURL.ReadOnly = True
        Me.datagridURL.RowHeadersVisible = False
        Me.datagridURL.SelectionBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.datagridURL.Size = New System.Drawing.Size(432, 264)
        Me.datagridURL.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(276, 276)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(160, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Open Link in Browser"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 276)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Copy Link to Clipboard"
        '
        'tabEMAIL
        '
        Me.tabEMAIL.Controls.AddRange(New System.Windows.Forms.Control() {Me.datagridEmail, Me.Button3, Me.Button4})
        Me.tabEMAIL.Location = New System.Drawing.Point(4, 22)
        Me.tabEMAIL.Name = "tabEMAIL"
        Me.tabEMAIL.Size = New System.Drawing.Size(444, 306)
        Me.tabEMAIL.TabIndex = 1
        Me.tabEMAIL.Text = "E-Mails"
        '
        'datagridEmail
        '
        Me.datagridEmail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridEmail.CaptionText = "E-Mail Addresses"
        Me.datagridEmail.DataMember = ""
        Me.datagridEmail.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.datagridEmail.Location = New System.Drawing.Point(8, 8)
        Me.datagridEmail.Name = "datagridEmail"
        Me.datagridEmail.ReadOnly = True
        Me.datagridEmail.RowHeadersVisible = False
        Me.datagridEmail.SelectionBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.datagridEmail.Size = New System.Drawing.Size(432, 264)
        Me.datagridEmail.TabIndex = 7
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(276, 276)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 24)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Send E-Mail to Address"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 276)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(160, 24)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Copy E-Mail to Clipboard"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.datagridFilename, Me.Button6})
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(444, 306)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "FileNames"
        '
        'datagridFilename
        '
        Me.datagridFilename.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridFilename.CaptionText = "FileNames"
        Me.datagridFilename.DataMember = ""
        Me.datagridFilename.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.datagridFilename.Location = New System.Drawing.Point(8, 8)
        Me.datagridFilename.Name = "datagridFilename"
        Me.datagridFilename.ReadOnly = True
        Me.datagridFilename.RowHeadersVisible = False
        Me.datagridFilename.SelectionBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.datagridFilename.Size = New System.Drawing.Size(432, 264)
        Me.datagridFilename.TabIndex = 8
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(8, 276)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(160, 24)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Copy FileName to Clipboard"
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem5, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10, Me.MenuItem4})
        Me.MenuItem1.Text = "File"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "Hide"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "Exit"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8})
        Me.MenuItem5.Text = "History"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "URLs"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "E-Mails"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "FileNames"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
        Me.MenuItem2.Text = "Help"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "About"
        '
        'timer_icon1
        '
        Me.timer_icon1.Interval = 600
        '
        'timer_icon2
        '
        Me.timer_icon2.Interval = 300
        '
        'timer_icon3
        '
        Me.timer_icon3.Interval = 600
        '
        'hideme
        '
        Me.hideme.Enabled = True
        Me.hideme.Interval = 1
        '
        'shareware
        '
        Me.shareware.Enabled = True
        Me.shareware.Interval = 15000
        '
        'mainscreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(464, 345)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.maintab})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = New System.Drawing.Size(376, 336)
        Me.Name = "mainscreen"
        Me.maintab.ResumeLayout(False)
        Me.tabURL.ResumeLayout(False)
        CType(Me.datagridURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEMAIL.ResumeLayout(False)
        CType(Me.datagridEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.datagridFilename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
