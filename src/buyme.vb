' Shows a purchase prompt: on load it puts the shared title into the caption and a label and fills
' the text box with the feature list. One button closes the form, and each link label hands its
' web address to Process.Start, which opens it in the default browser.
Partial Public Class buyme

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub buyme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' APP_TITLE is read from the main module, so changing it there updates this caption,
        ' Label2 and the history window caption together.
        Me.Text = APP_TITLE & " - Buy Now!"
        Label2.Text = APP_TITLE
        TextBox1.Text = "Buy Now to get these great features:" & vbCrLf & _
                        "* Unlimited storage of E-mail, URLs and FileNames" & vbCrLf & _
                        "* History of all e-mail, URLs and FileNames copied" & vbCrLf & _
                        "* Unlimited direct access to e-mail and web clients from inside ClipGuy" & vbCrLf & _
                        "* Much more!"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.quanera.example/")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://secure.reg.net/product.asp?ID=PRODUCT_ID")
    End Sub
End Class
