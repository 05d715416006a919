''' <summary>
''' Runs a telling-the-time quiz: the clock control shows random hand positions, the player picks
''' the time in three combo boxes, and the car control moves forward on a right answer and back on a
''' wrong one. The constructor handles trial and registration state through the registry and the
''' About form, and may end the program. It then applies the full-screen layout and calls
''' formstartup, which sets the score target, seeds the generator and shows the first time. Finished
''' stores the result in Correct and disables input, and CarStopped reads Correct before re-enabling
''' it.
''' </summary>
Public Class frmMain
    Dim r As Random
    ''' <summary>
    ''' Set by CtlTimeInput1_Finished and read by CtlCar1_CarStopped, so it carries the last
    ''' answer's result across the car animation.
    ''' </summary>
    Dim Correct As Boolean
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.TextBox1.Text = ""
        frmAbout.ShowDialog()
    End Sub

    Private Sub UsingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsingToolStripMenuItem.Click
        frmHelp.ShowDialog()
    End Sub

    Private Sub ToolStripRegister_Click(sender As Object, e As EventArgs) Handles ToolStripRegister.Click
        frmAbout.UpdateForm()
        frmAbout.ShowDialog()
    End Sub

    Private Sub ContactSupportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContactSupportToolStripMenuItem.Click
        System.Diagnostics.Process.Start("mailto:support@vendor.example?subject=Learn To Tell The Time")
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Dim days As Integer
        ' Add any initialization after the InitializeComponent() call.
        If True Then
            ' Stores the first-run date only when the setting is blank, so later runs keep the
            ' original value and the trial counts from the first launch.
            If Trim(GetSetting("TellTime", "rg", "dt")) = "" Then SaveSetting("TellTime", "rg", "dt", DateString(Now))

        End If
        Me.Text = "Learn To Tell The Time"
        AboutToolStripMenuItem.Text = "About Learn To Tell The Time"
        UsingToolStripMenuItem.Text = "Using Learn To Tell The Time"
        frmAbout.Text = "About Learn To Tell The Time"
        frmAbout.Label1.Text = "Learn To Tell The Time V1.1"
        frmRegistered.Label2.Text = Replace(frmRegistered.Label2.Text, "<product>", "Learn To Tell The Time")

        If GetSetting("TellTime", "rg", "cd").ToLower = "TiMe793".ToString.ToLower Then

            ToolStripRegister.Visible = False
            frmAbout.LabelTrial1.Visible = False
            frmAbout.LinkLabel2.Visible = False
            frmAbout.Label3.Visible = False
            frmAbout.TextBox1.Visible = False
            frmAbout.Panel3.Top = frmAbout.Panel1.Top + frmAbout.Panel1.Height + 50
            frmAbout.Panel4.Top = frmAbout.Panel1.Top + frmAbout.Panel1.Height + 50 + frmAbout.Panel3.Height
            frmAbout.cmdCancel.Visible = False
            frmAbout.Height = frmAbout.Height - frmAbout.ClientRectangle.Height + frmAbout.Panel4.Top + frmAbout.Panel4.Height
        Else
            If True Then
                ' Remaining days are 7 minus the difference between the numeric values of the
                ' current date string and the stored one.
                days = 7 - (Val(DateString(Now)) - Val(GetSetting("TellTime", "rg", "dt")))
                If days <= 0 Then
                    frmAbout.LabelTrial1.Text = "Your free trial has expired"
                    frmAbout.LabelTrial1.ForeColor = Color.Red
                    ' With the trial over, the About dialog cannot be cancelled.
                    frmAbout.cmdCancel.Enabled = False
                Else


                    frmAbout.LabelTrial1.Text = "You have " & days & " day" & IIf(days > 1, "s", "") & " left of your free trial"
                End If
            End If
            ToolStripRegister.Visible = True
            frmAbout.TextBox1.Text = ""
            ' The dialog is modal, so the registration check below sees any code entered while it
            ' was open.
            frmAbout.ShowDialog()
            If GetSetting("TellTime", "rg", "cd").ToLower = "TiMe793".ToString.ToLower Then
                ToolStripRegister.Visible = False
            Else
                If True Then
                    ' An unregistered user whose trial has ended closes the dialog and the program
                    ' terminates here, before the quiz starts.
                    If days <= 0 Then End
                End If
            End If
        End If


        If FullScreen Then
            ToolStrip1.Visible = False
            Me.Text = ""
            StatusStrip1.Visible = False
            Me.BackColor = Color.White
            MenuStrip1.Visible = False
            Me.ControlBox = False
            CtlClosButton1.Visible = True
        End If
        formstartup()
    End Sub

    Private Sub CtlClosButton1_Click(sender As Object, e As EventArgs) Handles CtlClosButton1.Click
        End
    End Sub

    Private Sub formstartup()
        ' A missing setting returns the empty default, which gives a target of 10.
        If GetSetting("TellTime", "settings", "numanswers", "") = "" Then
            frmOptions.NumericUpDown1.Value = 10
        Else
            frmOptions.NumericUpDown1.Value = GetSetting("TellTime", "settings", "numanswers", "")
        End If
        frmOptions.ShowDialog()
        ctlCar1.RequiredScore = frmOptions.NumericUpDown1.Value
        Call SaveSetting("TellTime", "settings", "numanswers", frmOptions.NumericUpDown1.Value)
        ' The generator must exist before Settime runs; seeding from the millisecond gives one of
        ' 1000 seeds, 0 to 999.
        r = New Random(Now.Millisecond)
        Settime()
    End Sub
    Private Sub Settime()
        Dim lnum = CtlClock1.LittleHandNum
        Dim bnum = CtlClock1.BigHandNum
        ' Starting from the clock's current hands makes the condition true at first. It repeats
        ' until at least one hand differs, so the same time never appears twice in a row;
        ' r.Next(1, 13) yields 1 to 12.
        Do While lnum = CtlClock1.LittleHandNum And bnum = CtlClock1.BigHandNum
            lnum = r.Next(1, 13)
            bnum = r.Next(1, 13)
        Loop
        CtlClock1.BigHandNum = bnum
        CtlClock1.LittleHandNum = lnum
        CtlClock1.UpdateText()
        CtlClock1.Refresh()
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CtlCar1_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Places the input 10 pixels above the car and centres it: an 800-wide client area and a
        ' 300-wide input give Left 250.
        CtlTimeInput1.Top = CtlCar1.Top - CtlTimeInput1.Height - 10
        CtlTimeInput1.Left = (Me.ClientRectangle.Width - CtlTimeInput1.Width) / 2
        CtlClock1.Top = 0
        CtlClock1.Left = 0
        CtlClock1.Width = Me.ClientRectangle.Width
        ' The clock takes the full width and all the height above the input, less a 10 pixel gap.
        CtlClock1.Height = CtlTimeInput1.Top - 10
    End Sub

    Private Sub CtlTimeInput1_Finished() Handles CtlTimeInput1.Finished
        ' Input stays disabled while the car moves and is re-enabled in CtlCar1_CarStopped.
        CtlTimeInput1.Enabled = False
        ' All three combo box texts must equal the clock's three text parts; any one mismatch
        ' counts as wrong.
        If CtlTimeInput1.ComboBox1.Text = CtlClock1.Text1 And CtlTimeInput1.ComboBox2.Text = CtlClock1.Text2 And CtlTimeInput1.ComboBox3.Text = CtlClock1.Text3 Then
            Correct = True
            CtlCar1.MoveForward()
        Else
            Correct = False
            CtlCar1.MoveBackwards()
        End If
    End Sub

    Private Sub CtlTimeInput1_Load(sender As Object, e As EventArgs) Handles CtlTimeInput1.Load

    End Sub

    Private Sub CtlCar1_CarFinished() Handles CtlCar1.CarFinished
        ' Sizes the picture to its image and centres it, replacing the clock and input once the
        ' car finishes.
        PictureBox1.Width = PictureBox1.Image.Width
        PictureBox1.Height = PictureBox1.Image.Height
        PictureBox1.Left = (Me.ClientRectangle.Width - PictureBox1.Width) / 2
        PictureBox1.Top = (Me.ClientRectangle.Height - PictureBox1.Height) / 2
        CtlClock1.Visible = False
        CtlTimeInput1.Visible = False
        PictureBox1.Visible = True

    End Sub

    Private Sub CtlCar1_CarStopped() Handles CtlCar1.CarStopped
        ' A new time is drawn only after a correct answer, so a wrong answer leaves the same time
        ' to try again.
        If Correct Then
            SetTime()
        End If
        CtlTimeInput1.Enabled = True
        CtlTimeInput1.Reset()
    End Sub

    Private Sub CtlCar1_Load_1(sender As Object, e As EventArgs) Handles CtlCar1.Load

    End Sub
End Class
