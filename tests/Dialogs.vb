''' <summary>
''' Answers a dialog that the code under test shows: the step runs once on the first shown form
''' that matches, from a timer, so that it also reaches a modal dialog.
''' </summary>
Module Dialogs

    Sub WhenShown(Of T As Form)(ByVal WhichForm As Func(Of T, Boolean), ByVal Answer As Action(Of T))
        Dim Poll As New Timer With {.Interval = 100}

        AddHandler Poll.Tick, Sub()
                                  Dim Found As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso WhichForm(f))
                                  If Found IsNot Nothing Then
                                      Poll.Dispose()
                                      Answer(Found)
                                  End If
                              End Sub
        Poll.Start()
    End Sub

    Sub WhenShown(Of T As Form)(ByVal Answer As Action(Of T))
        WhenShown(Of T)(Function(f) True, Answer)
    End Sub

    ''' <summary>
    ''' Starts the game as the program does: the test closes the About dialog with Try and
    ''' answers the options dialog with NumAnswers.
    ''' </summary>
    Function StartGame(ByVal NumAnswers As Integer) As frmMain
        WhenShown(Of frmAbout)(Sub(f) f.cmdCancel.PerformClick())
        WhenShown(Of frmOptions)(Sub(f)
                                     f.NumericUpDown1.Value = NumAnswers
                                     f.cmdOK.PerformClick()
                                 End Sub)
        Return New frmMain
    End Function

    ''' <summary>
    ''' Picks a time in the three lists as a child would.
    ''' </summary>
    Sub Pick(ByVal Input As ctlTimeInput, ByVal First As String, ByVal Second As String, ByVal Third As String)
        Input.ComboBox1.Text = First
        If Input.ComboBox2.Text <> Second Then Input.ComboBox2.Text = Second
        If Third <> "" Then Input.ComboBox3.Text = Third
    End Sub

    ''' <summary>
    ''' Lets timers and events run until Done is true or the seconds pass.
    ''' </summary>
    Sub WaitFor(ByVal Done As Func(Of Boolean), ByVal Seconds As Integer)
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do While Not Done() And Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module
