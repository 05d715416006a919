''' <summary>
''' Builds a spoken-style clock time from three drop-down lists: ComboBox1 holds a minute phrase or
''' an hour, ComboBox2 holds Past, To or O Clock, and ComboBox3 holds the hour. Each choice refills
''' the lists that follow it, so the user works left to right. InProgress is raised while the time
''' is still partial, and Finished once a complete time exists.
''' </summary>
Public Class ctlTimeInput
    Public Event Finished()
    Public Event InProgress()
  
    Private Sub LoadCombo3()
        ComboBox3.Items.Clear()
        ComboBox3.Text = ""
        ' Hours 1 to 12, naming the hour a minute phrase refers to.
        For i As Integer = 1 To 12
            ComboBox3.Items.Add(i)
        Next
    End Sub

    Public Sub Reset()
        ComboBox3.Text = ""
        ComboBox3.Items.Clear

        ComboBox2.Text = ""
        ComboBox2.Items.Clear()

        LoadCombo1()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' These phrases can run either way, so the user picks Past or To before any hour is
        ' loaded; Finished then comes from ComboBox3.
        If ComboBox1.Text = "Quarter" Or ComboBox1.Text = "20" Or ComboBox1.Text = "25" Then
            ComboBox2.Text = ""
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Past")
            ComboBox2.Items.Add("To")
            ComboBox3.Text = ""
            ComboBox3.Items.Clear()
            RaiseEvent InProgress
        ElseIf ComboBox1.Text = "Half" Then
            ComboBox2.Text = ""
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Past")
            ComboBox2.Text = "Past"
            LoadCombo3()
            RaiseEvent InProgress
        ElseIf ComboBox1.Text = "5" Or ComboBox1.Text = "10" Then
            ComboBox2.Text = ""
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Past")
            ComboBox2.Items.Add("To")
            ComboBox2.Items.Add("O Clock")
            ComboBox3.Text = ""
            ComboBox3.Items.Clear()
            RaiseEvent InProgress
        ElseIf ComboBox1.Text <> "" Then
            ' Clearing the first list lands here with empty text; only a chosen hour offers O Clock.
            ComboBox2.Text = ""
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("O Clock")
            ComboBox2.Text = "O Clock"
            ComboBox3.Text = ""
            ComboBox3.Items.Clear()
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' O Clock needs no hour, so the time is complete here.
        If ComboBox2.Text = "O Clock" Then
            ComboBox3.Text = ""
            ComboBox3.Items.Clear()
            RaiseEvent Finished()
        Else
            LoadCombo3()
            RaiseEvent InProgress()
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' An empty hour text raises nothing.
        If ComboBox3.Text <> "" Then
            RaiseEvent Finished
        End If
    End Sub

    Private Sub ctlTimeInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ctlTimeInput_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Sizes the control to end at ComboBox3's right edge and ComboBox1's bottom.
        Width = ComboBox3.Right
        Height = ComboBox1.Bottom
    End Sub

    ''' <summary>
    ''' Reset is the only caller, so ComboBox1 stays empty until the host calls Reset.
    ''' </summary>
    Private Sub LoadCombo1()
        ComboBox1.Text = ""
        ComboBox1.Items.Clear()
        For i As Integer = 1 To 12
            ComboBox1.Items.Add(i)
        Next
        ComboBox1.Items.Add("20")
        ComboBox1.Items.Add("25")
        ComboBox1.Items.Add("Quarter")
        ComboBox1.Items.Add("Half")
    End Sub

End Class
