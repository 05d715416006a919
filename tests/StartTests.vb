''' <summary>
''' Checks start-up and the About and Help windows, using WhenShown to answer dialogs and
''' SaveSetting/GetSetting under TellTime. The first test stores an answer count, then checks that
''' the options dialog offers it, that the car uses the new choice and that the choice is stored.
''' </summary>
Public Class StartTests

    <Test> Sub StartShowsTheTrialThenStoresTheAnswerCountChosen()
        Dim Trial As String = Nothing
        Dim Offered As Decimal

        ' Stored first so the options dialog has a known value to offer.
        SaveSetting("TellTime", "settings", "numanswers", "4")
        WhenShown(Of frmAbout)(Sub(f)
                                   Trial = f.LabelTrial1.Text
                                   f.cmdCancel.PerformClick()
                               End Sub)
        WhenShown(Of frmOptions)(Sub(f)
                                     Offered = f.NumericUpDown1.Value
                                     f.NumericUpDown1.Value = 3
                                     f.cmdOK.PerformClick()
                                 End Sub)
        Using Main As New frmMain
            ' Checked after construction because both dialogs are answered while frmMain is being
            ' built.
            Assert.AreEqual("You have 7 days left of your free trial", Trial)
            Assert.AreEqual(4, Offered)
            Assert.AreEqual(3, Main.CtlCar1.RequiredScore)
            Assert.AreEqual("3", GetSetting("TellTime", "settings", "numanswers"))
        End Using
    End Sub

    <Test> Sub WrongLicenceKeySavesNothing()
        Dim ErrorShown As Boolean

        ' The error box is closed as soon as it is seen so the run can go on.
        WhenShown(Of Form)(Function(f) f.Text = "Error", Sub(f)
                                                             ErrorShown = True
                                                             f.Close()
                                                         End Sub)
        Using About As New frmAbout
            About.Show()
            About.TextBox1.Text = "not the key"
            About.cmdOK.PerformClick()
            About.Close()
        End Using
        Assert.IsTrue(ErrorShown)
        ' An empty result means nothing was stored under rg/cd.
        Assert.AreEqual("", GetSetting("TellTime", "rg", "cd"))
    End Sub

    <Test> Sub HelpWindowShowsHelpText()
        Using Help As New frmHelp
            Help.Show()
            StringAssert.Contains("Pick the time the clock shows in the three lists", Help.RichTextBox1.Text)
        End Using
    End Sub
End Class
