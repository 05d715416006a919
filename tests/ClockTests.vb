''' <summary>
''' Checks ctlClock in two ways. The first renders its picture box into a 200 by 200 bitmap and
''' tests how dark the pixels are where the hands should and should not be. The second sets the two
''' hand numbers, calls UpdateText and joins the three text parts that result.
''' </summary>
Public Class ClockTests

    ''' <summary>
    ''' GetBrightness gives 0 for black and 1 for white, so darkness is 1 on a black pixel, and the
    ''' asserts treat anything above 0.5 as part of a hand.
    ''' </summary>
    Private Function Darkness(ByVal Face As Bitmap, ByVal X As Integer, ByVal Y As Integer) As Single
        Return 1 - Face.GetPixel(X, Y).GetBrightness()
    End Function

    <Test> Sub HandsAreDrawnWhereTheNumbersSay()
        Using Clock As New ctlClock, Face As New Bitmap(200, 200)
            Clock.Size = New Size(200, 200)
            Clock.BigHandNum = 3
            Clock.LittleHandNum = 6
            ' The bitmap must match the control's size so that pixel (100, 100) is the centre of
            ' the face.
            Clock.PictureBox1.DrawToBitmap(Face, New Rectangle(0, 0, 200, 200))
            ' Big hand to the right, little hand down and moved on a quarter hour step past 6,
            ' nothing above the centre.
            Assert.Greater(Darkness(Face, 160, 100), 0.5)
            Assert.Greater(Darkness(Face, 96, 130), 0.5)
            Assert.Less(Darkness(Face, 100, 40), 0.5)
        End Using
    End Sub

    <Test> Sub UpdateTextNamesTheTimeTheHandsShow()
        ' Each call builds a fresh clock, so no state carries over from one case to the next; Trim
        ' drops the spaces left by empty parts such as an unused third text.
        Dim Said = Function(Big As Integer, Little As Integer) As String
                       Using Clock As New ctlClock With {.BigHandNum = Big, .LittleHandNum = Little}
                           Clock.UpdateText()
                           Return Trim(Clock.Text1 & " " & Clock.Text2 & " " & Clock.Text3)
                       End Using
                   End Function

        ' Big hand 12 means on the hour. Big hands 1 to 11 count five-minute steps: up to 6 they
        ' read Past the little hand's hour, and from 7 they read To the next hour.
        Assert.AreEqual("3 O Clock", Said(12, 3))
        Assert.AreEqual("5 Past 3", Said(1, 3))
        Assert.AreEqual("Quarter Past 3", Said(3, 3))
        Assert.AreEqual("20 Past 3", Said(4, 3))
        Assert.AreEqual("25 Past 3", Said(5, 3))
        Assert.AreEqual("Half Past 3", Said(6, 3))
        Assert.AreEqual("25 To 4", Said(7, 3))
        Assert.AreEqual("20 To 4", Said(8, 3))
        Assert.AreEqual("Quarter To 4", Said(9, 3))
        Assert.AreEqual("10 To 4", Said(10, 3))
        Assert.AreEqual("5 To 4", Said(11, 3))
        ' Quarter To with the little hand at 12 wraps round to 1, not 13.
        Assert.AreEqual("Quarter To 1", Said(9, 12))
    End Sub
End Class
