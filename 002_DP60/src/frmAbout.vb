Public Class frmAbout

    ''' <summary>
    ''' The link spans the label's first 15 characters; its data is the string the click handler
    ''' opens.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        llbWeb.Links.Add(0, 15, "www.zaldedor.example")
    End Sub

    Private Sub llbWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbWeb.LinkClicked
        Process.Start(e.Link.LinkData.ToString)
    End Sub


    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "About " & frmMain.ProgramName
    End Sub

End Class
