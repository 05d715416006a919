Public Class ctlClosButton

    Private Sub ctlClosButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The pictures are disabled, so the pointer over them still counts as over this control and
    ''' the swap holds.
    ''' </summary>
    Private Sub ctlClosButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        PictureBox2.Visible = True
        PictureBox1.Visible = False

    End Sub

    Private Sub ctlClosButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        PictureBox1.Visible = True
        PictureBox2.Visible = False
    End Sub

    Private Sub ctlClosButton_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Fixed to the picture size of 40 by 39.
        Me.Width = 40
        Me.Height = 39
    End Sub

    Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Stack the pictures corectly
        PictureBox1.Left = 0
        ' The designer places the pictures apart, and stacking them at 0,0 lets the hover swap
        ' show in place.
        PictureBox1.Top = 0
        PictureBox2.Left = 0
        PictureBox2.Top = 0

    End Sub

End Class
