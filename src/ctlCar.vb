Public Class ctlCar
    ''' <summary>
    ''' Animation lengths in milliseconds. The tick handlers compare elapsed clock time against
    ''' these, so the 50 ms timer interval sets smoothness, not duration.
    ''' </summary>
    Const CarForwardMillSecs As Integer = 7500
    Const CarBackwardMillSecs As Integer = 5000
    Const ApplauseMillSecs As Integer = 3500


    Private m_Score As Integer          'What sort of score has the child get?

    Private CarStartTime As DateTime    'When did the car start moving?

    ''' <summary>
    ''' Zero stops forward and backward moves and skips all positioning.
    ''' </summary>
    Private m_RequiredScore As Integer  'How many children are there?

    'Declare the events.
    Public Event CarStopped()
    Public Event CarFinished()
    Public Event ApplauseFinished()

    ''' <summary>
    ''' Timers are left running, so an animation in progress keeps moving the car between its own
    ''' start and end points on the next tick.
    ''' </summary>
    Public Sub Reset()
        m_Score = 0

        PicBoxCar.Left = 0
    End Sub

    Public Property RequiredScore() As Integer
        Get
            Return m_RequiredScore
        End Get
        Set(ByVal Number As Integer)
            m_RequiredScore = Number

            If m_RequiredScore <> 0 Then
                ' The "/" gives a fraction, so the car sits that share of the free width. Score 3
                ' of 10 on a 618-wide control with the 124-wide car gives 0.3 * 494 = 148.2,
                ' stored as 148.
                PicBoxCar.Left = (m_Score / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            End If

        End Set
    End Property

    Public ReadOnly Property Score() As Integer
        Get
            Return m_Score
        End Get
    End Property

    ''' <summary>
    ''' TimerApplause is not counted, so this is False while the applause plays.
    ''' </summary>
    ReadOnly Property IsMoving() As Boolean
        Get
            If TimerForward.Enabled = True Or TimerBackward.Enabled = True Or _
                TimerInitialCrash.Enabled = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Private Sub ctlCar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub


    ''' <summary>
    ''' The engine sound plays before the zero check, so it sounds even when the car does not move.
    ''' </summary>
    Public Sub MoveForward()
        'The car is going to start moving so play the engine and the scrape.

        My.Computer.Audio.Play(My.Resources.carstart, _
                AudioPlayMode.Background)


        'If this class is waiting to crash then no point moving forward.
        If m_RequiredScore = 0 Then Exit Sub

        '--The car goes...
        'Increase the score.
        m_Score += 1

        'Mark the time we start the car moving...
        CarStartTime = Now

        'Stop any car animation and start car going forward.
        DisableTimers()
        TimerForward.Enabled = True
    End Sub

    ''' <summary>
    ''' At score zero the crash runs before the m_RequiredScore check. The score never drops below
    ''' zero here.
    ''' </summary>
    Public Sub MoveBackwards()
        'The car is going to start moving so play the engine and the scrape.
        My.Computer.Audio.Play(My.Resources.caroops, _
                AudioPlayMode.Background)


        If m_Score = 0 Then
            'Car just drives up and gets smashed.

            'Mark the time we start the car moving...
            CarStartTime = Now

            'Stop any car animation.
            DisableTimers()

            'Start car animation.
            TimerInitialCrash.Enabled = True

        ElseIf m_RequiredScore = 0 Then
            'No point moving backwards.
            Exit Sub
        Else
            'Car was moving forwards but now has stopped and is going backwards.
            m_Score -= 1

            'Mark the time we start the car moving...
            CarStartTime = Now

            'Stop any car animation.
            DisableTimers()

            'Start car animation.
            TimerBackward.Enabled = True

        End If
    End Sub

    Private Sub ctlCar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Fixed to the car picture's 40 pixel height whatever height the form asks for.
        Me.Height = 40

        If m_RequiredScore <> 0 Then
            PicBoxCar.Left = (m_Score / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_Score = 0
        m_RequiredScore = 10

        ' Add any initialization after the InitializeComponent() call.


    End Sub


    Private Sub TimerForward_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerForward.Tick
        'drive the car forwards
        Dim TimeDetla As Integer
        Dim CurrentLocation As Integer
        Dim FuturePos As Integer

        ' Now is the system clock, so changing it mid-move shortens or lengthens the animation.
        TimeDetla = (Now - CarStartTime).TotalMilliseconds

        ' Reaching the target raises CarFinished and starts the applause instead of raising
        ' CarStopped, so only one of the two fires per forward move.
        If TimeDetla >= CarForwardMillSecs Then
            'Car has finished animation.
            TimerForward.Enabled = False

            'Make sure the car is the correct distance from the kerb.
            If m_RequiredScore <> 0 Then
                PicBoxCar.Left = (m_Score / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            End If

            'Check if we have reached our target score.
            If m_Score = m_RequiredScore Then
                'Yes! We have reached our goal and the car can crash!!!!!
                My.Computer.Audio.Play(My.Resources.applause, _
                       AudioPlayMode.Background)

                'Car is shiny, the children cheer! Fireworks!!!
                RaiseEvent CarFinished()

                'Start Applause.

                'Mark the time we start the car moving...
                CarStartTime = Now

                'Stop any car animation.
                DisableTimers()

                'Start car animation.
                TimerApplause.Enabled = True

            Else
                'Tell the school class the car has finished moving.
                RaiseEvent CarStopped()
            End If

        Else
            ' MoveForward only starts this timer when m_RequiredScore is nonzero, and the division
            ' here depends on it staying so. m_Score was already raised, so the start point is one
            ' step back.
            CurrentLocation = ((m_Score - 1) / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            FuturePos = (m_Score / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            ' Linear slide. With score 1 of 10 on a 618-wide control the car goes from 0 to 49,
            ' reaching about 24 at 3750 ms.
            PicBoxCar.Left = CurrentLocation + ((TimeDetla / CarForwardMillSecs) * (FuturePos - CurrentLocation))
        End If

    End Sub


    Private Sub TimerBackward_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerBackward.Tick
        Dim TimeDetla As Integer
        Dim CurrentLocation As Integer
        Dim FuturePos As Integer

        TimeDetla = (Now - CarStartTime).TotalMilliseconds


        If TimeDetla >= CarBackwardMillSecs Then
            'Car has finished animation.
            TimerBackward.Enabled = False

            'Make sure the car is the correct distance from the kerb.
            If m_RequiredScore <> 0 Then
                PicBoxCar.Left = (m_Score / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            End If

            'Tell the school class the car has finished moving.
            RaiseEvent CarStopped()


        Else
            ' The score was already lowered, so the move starts one step further on.
            CurrentLocation = ((m_Score + 1) / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            FuturePos = (m_Score / m_RequiredScore) * (Me.Width - PicBoxCar.Width)
            PicBoxCar.Left = CurrentLocation + ((TimeDetla / CarBackwardMillSecs) * (FuturePos - CurrentLocation))
        End If


    End Sub


    Private Sub TimerInitialCrash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerInitialCrash.Tick
        Dim TimeDetla As Integer

        TimeDetla = (Now - CarStartTime).TotalMilliseconds

        ' The crash reuses the backward duration.
        If TimeDetla >= CarBackwardMillSecs Then
            'Car has finished animation.
            TimerInitialCrash.Enabled = False
            PicBoxCar.Left = 0

            'Tell the school class the car has finished moving.
            RaiseEvent CarStopped()
        Else
            ' Rolls up to 20 pixels off the left edge, reaching -10 at 2500 ms, then snaps back to
            ' 0 when done.
            PicBoxCar.Left = (TimeDetla / CarBackwardMillSecs) * -20
        End If


    End Sub

    ''' <summary>
    ''' Called before every timer start so only one animation runs and each reads the CarStartTime
    ''' just set.
    ''' </summary>
    Private Sub DisableTimers()
        TimerForward.Enabled = False
        TimerBackward.Enabled = False
        TimerInitialCrash.Enabled = False
        TimerApplause.Enabled = False
    End Sub

    Private Sub TimerApplause_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerApplause.Tick
        Dim TimeDetla As Integer

        TimeDetla = (Now - CarStartTime).TotalMilliseconds

        If TimeDetla >= ApplauseMillSecs Then
            'Car has finished animation.
            DisableTimers()

            'Let the school class know to start new children in.
            RaiseEvent ApplauseFinished()

        End If

    End Sub
End Class
