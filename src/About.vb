Public Class About

    Public Sub New(ByVal version As String, ByVal copyright As String, ByVal mail As String, ByVal hp As String, ByVal f As Single)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Label2.Text = "Version " & version
        Label3.Text = copyright
        LinkLabel1.Text = mail
        LinkLabel2.Text = hp
        ScaleDialog(Me, f)
    End Sub

    ' A dialog and its fonts scale by Form1's size factor, as Form1.mainScale and ScaleUI do.
    Friend Shared Sub ScaleDialog(ByVal dialog As Form, ByVal f As Single)
        dialog.Scale(New SizeF(f, f))
        For Each ctl As Control In dialog.Controls
            ctl.Font = New Font(ctl.Font.Name, f * ctl.Font.Size, ctl.Font.Style)
        Next
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start(CType(sender, LinkLabel).Text)
    End Sub

End Class
