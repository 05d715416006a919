''' <summary>
''' Shows a help window: on load it fills the rich text box from help.rtf in the application folder,
''' and each form resize sizes the panel above the bottom close button, which in turn triggers the
''' panel's resize handler to refit the text box.
''' </summary>
Public Class frmHelp

    Const HelpMargin As Integer = 25
    Const ButtonGap As Integer = 15

    Private Sub frmHelp_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        With Panel1
            .Left = HelpMargin
            .Top = HelpMargin
            ' Subtracting 50 leaves a 25-pixel margin on both sides.
            .Width = ClientRectangle.Width - 50
        End With

        With cmdClose
            .Top = ClientRectangle.Height - .Height - ButtonGap
        End With

        ' This runs after placing cmdClose because it uses cmdClose.Top; with a client height of
        ' 400 and a button 23 high, Top is 362 and the panel height is 312.
        Panel1.Height = cmdClose.Top - HelpMargin - Panel1.Top

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "Using Learn To Tell The Time"
        RichTextBox1.LoadFile(mdlMisc.AppPath() & "help.rtf")
    End Sub

    Private Sub Panel1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Resize
        With RichTextBox1
            .Left = 10
            .Top = 0
            ' The width shrinks by the 10-pixel indent so the right edge meets the panel's edge.
            .Width = Panel1.ClientRectangle.Width - 10
            .Height = Panel1.ClientRectangle.Height
        End With
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
