''' <summary>
''' Drives the game form through the shared helpers. StartGame answers the About and options dialogs
''' that open while frmMain is being built, and Pick fills the three lists. The asserts then read
''' the car's score and check which controls stay enabled or visible. The last two tests work on
''' ctlTimeInput and ctlCar on their own, with no game form.
''' </summary>
Public Class GameTests

    <Test> Sub RightAnswerDrivesTheCarOn()
        Using Game As frmMain = StartGame(10)
            ' Copying the clock's own three texts into the lists always gives the right answer.
            Pick(Game.CtlTimeInput1, Game.CtlClock1.Text1, Game.CtlClock1.Text2, Game.CtlClock1.Text3)
            Assert.AreEqual(1, Game.CtlCar1.Score)
            Assert.IsFalse(Game.CtlTimeInput1.Enabled)
        End Using
    End Sub

    <Test> Sub WrongAnswerAtTheStartLeavesTheScoreAtNought()
        Using Game As frmMain = StartGame(10)
            ' Picks a first word the clock is not showing, so the answer is wrong whatever the
            ' hour; the score stays 0 because the car never goes below 0.
            Pick(Game.CtlTimeInput1, If(Game.CtlClock1.Text1 = "Half", "Quarter", "Half"), "Past", "1")
            Assert.AreEqual(0, Game.CtlCar1.Score)
        End Using
    End Sub

    <Test> Sub ReachingTheRequiredScoreShowsThePicture()
        ' A required score of 1 means the first right answer ends the game.
        Using Game As frmMain = StartGame(1)
            ' The form is shown because a control on a hidden form reports Visible as False even
            ' when it has been set to show.
            Game.Show()
            Pick(Game.CtlTimeInput1, Game.CtlClock1.Text1, Game.CtlClock1.Text2, Game.CtlClock1.Text3)
            ' The picture appears later, through the form's own events, so events are pumped for
            ' up to 15 seconds instead of asserting at once.
            WaitFor(Function() Game.PictureBox1.Visible, 15)
            Assert.IsTrue(Game.PictureBox1.Visible)
            Assert.IsFalse(Game.CtlClock1.Visible)
            Assert.IsFalse(Game.CtlTimeInput1.Visible)
        End Using
    End Sub

    <Test> Sub ListsOfferWhatTheFirstPickAllows()
        Dim Finished As Integer
        ' Joins a list's items with commas so the whole list is compared in one assert.
        Dim Offered = Function(Box As ComboBox) String.Join(",", Box.Items.Cast(Of Object))

        Using Input As New ctlTimeInput
            AddHandler Input.Finished, Sub() Finished += 1
            ' These words can only be Past or To an hour, never O Clock.
            For Each First In {"Quarter", "20", "25"}
                Input.ComboBox1.Text = First
                Assert.AreEqual("Past,To", Offered(Input.ComboBox2), First)
            Next
            ' Half only goes with Past, so the second list is filled in at once and the hour list
            ' is offered.
            Input.ComboBox1.Text = "Half"
            Assert.AreEqual("Past", Input.ComboBox2.Text)
            Assert.AreEqual("1,2,3,4,5,6,7,8,9,10,11,12", Offered(Input.ComboBox3))
            ' 5 and 10 can also be hours, so O Clock is offered as well.
            For Each First In {"5", "10"}
                Input.ComboBox1.Text = First
                Assert.AreEqual("Past,To,O Clock", Offered(Input.ComboBox2), First)
            Next
            Assert.AreEqual(0, Finished)
            ' An hour followed by O Clock needs no third list, so Finished is raised as soon as
            ' the second word is set.
            Input.ComboBox1.Text = "7"
            Assert.AreEqual("O Clock", Input.ComboBox2.Text)
            Assert.AreEqual(1, Finished)
            Input.ComboBox1.Text = "20"
            Input.ComboBox2.Text = "To"
            Input.ComboBox3.Text = "4"
            Assert.AreEqual(2, Finished)
            ' Clearing the first list raises no further Finished.
            Input.ComboBox1.SelectedIndex = -1
            Assert.AreEqual(2, Finished)
            Input.Reset()
            Assert.AreEqual(0, Input.ComboBox2.Items.Count)
            Assert.AreEqual(0, Input.ComboBox3.Items.Count)
        End Using
    End Sub

    <Test> Sub CarMovesByTheScore()
        Using Car As New ctlCar
            ' Moving back from 0 leaves the score at 0.
            Car.MoveBackwards()
            Assert.AreEqual(0, Car.Score)
            Car.MoveForward()
            Assert.AreEqual(1, Car.Score)
            ' Changing RequiredScore moves the car: a score of 1 out of 2 puts its left edge
            ' halfway across the free width.
            Car.RequiredScore = 2
            Assert.AreEqual((Car.Width - Car.PicBoxCar.Width) \ 2, Car.PicBoxCar.Left)
            Car.MoveBackwards()
            Assert.AreEqual(0, Car.Score)
        End Using
    End Sub
End Class
