Public Class Regis

    Public Sub New(ByVal f As Single)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        About.ScaleDialog(Me, f)
    End Sub

End Class
