' Draws the two hands of a clock in a square picture box centred in the control, and builds three
' words-and-numbers pieces that say the time aloud. Callers set BigHandNum and LittleHandNum as
' dial positions 1 to 12, with the big hand in five-minute steps. They then call UpdateText to
' fill Text1 to Text3. The paint handler hands each hand's position to DrawHand, and the resize
' handler keeps the face square.
Partial Public Class ctlClock
    ''' <summary>
    ''' Hand lengths and width are fractions of the face's radius, so the drawing scales with the
    ''' control.
    ''' </summary>
    Const BigHandLength As Double = 0.7
    Const BigHandLengthOtherSide As Double = 0.1
    Const LittleHandLength As Double = 0.4
    Const LittleHandLengthOtherSide As Double = 0.1
    Const HandWidth As Double = 0.25

    Public Text1 As String
    Public Text2 As String
    Public Text3 As String

    Private m_BigHandNum As Integer
    Private m_LittleHandNum As Integer

    ''' <summary>
    ''' The paint handler has no Handles clause, so it is attached here.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        AddHandler PictureBox1.Paint, AddressOf PictureBox1_Paint
    End Sub

    Public Property BigHandNum() As Integer
        Get
            Return m_BigHandNum
        End Get
        Set(ByVal Hand As Integer)
            ' Setting a hand neither repaints nor refreshes the text; the caller must do both.
            m_BigHandNum = Hand
        End Set
    End Property

    Public Property LittleHandNum() As Integer
        Get
            Return m_LittleHandNum
        End Get
        Set(ByVal Hand As Integer)
            m_LittleHandNum = Hand
        End Set
    End Property


    Public Sub UpdateText()
        ' For example, little hand 3 gives "3", "O Clock", "".
        If m_BigHandNum = 12 Then
            Text1 = m_LittleHandNum
            Text2 = "O Clock"
            Text3 = ""
        ElseIf m_BigHandNum <= 6 Then
            'post
            Text2 = "Past"
            If m_BigHandNum = 3 Then
                Text1 = "Quarter"
            ElseIf m_BigHandNum = 6 Then
                Text1 = "Half"
            Else
                ' For example, big hand 4 gives "20 Past".
                Text1 = m_BigHandNum * 5
            End If
            Text3 = m_LittleHandNum
        Else
            Text2 = "To"
            If m_BigHandNum = 9 Then
                Text1 = "Quarter"
            Else
                ' For example, big hand 8 gives "20 To".
                Text1 = (12 - m_BigHandNum) * 5
            End If

            ' Before the hour the text names the next hour, wrapping 12 to 1. For example, big
            ' hand 10 and little hand 12 give "10 To 1".
            Text3 = IIf(m_LittleHandNum = 12, 1, m_LittleHandNum + 1)
        End If


    End Sub


    Private Sub ctlClock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Draws both hands from the face's centre, 30 degrees a number with 12 straight up. The little
    ''' hand moves on by BigHandNum/12 of an hour step, as on a real clock.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Radius As Double = PictureBox1.Width / 2
        ' A quarter of HandWidth's share of the radius: about 9 pixels on a 300 pixel face.
        Dim HandPen As New Pen(Color.Black, CSng(Radius * HandWidth / 4))

        HandPen.StartCap = Drawing2D.LineCap.Round
        HandPen.EndCap = Drawing2D.LineCap.Round
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        DrawHand(e.Graphics, HandPen, Radius, m_BigHandNum, BigHandLength, BigHandLengthOtherSide)
        DrawHand(e.Graphics, HandPen, Radius, m_LittleHandNum + m_BigHandNum / 12, LittleHandLength, LittleHandLengthOtherSide)
        HandPen.Dispose()
    End Sub

    Private Sub DrawHand(ByVal g As Graphics, ByVal HandPen As Pen, ByVal Radius As Double, ByVal Num As Double, ByVal Length As Double, ByVal OtherSide As Double)
        Dim CentreX As Double = PictureBox1.Width / 2
        Dim CentreY As Double = PictureBox1.Height / 2
        ' Each dial step is 30 degrees. Y is negated because screen Y grows downward. For example,
        ' Num 3 gives X = Radius and Y = 0, which points right.
        Dim X As Double = Math.Sin(Num * Math.PI / 6) * Radius
        Dim Y As Double = -Math.Cos(Num * Math.PI / 6) * Radius

        ' The line starts a short OtherSide fraction behind the centre and ends Length of the
        ' radius in front.
        g.DrawLine(HandPen, CSng(CentreX - X * OtherSide), CSng(CentreY - Y * OtherSide), CSng(CentreX + X * Length), CSng(CentreY + Y * Length))
    End Sub

    Private Sub ctlClock_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Using the smaller side keeps the face round and inside the control.
        If Me.Width > Me.Height Then
            PictureBox1.Width = Me.Height
            PictureBox1.Height = Me.Height
        Else
            PictureBox1.Width = Me.Width
            PictureBox1.Height = Me.Width
        End If
        PictureBox1.Left = (Me.Width - PictureBox1.Width) / 2
        PictureBox1.Top = (Me.Height - PictureBox1.Height) / 2
    End Sub
End Class
