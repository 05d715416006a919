''' <summary>
''' Exercises frmSelectImg against a temp folder that is made fresh for each test and deleted
''' afterwards. The folder holds five small pictures with mixed-case extensions and a text file, and
''' some tests add broken files. Each test loads the folder, shows the dialog and changes the
''' selection or ticks on ListView1. It then reads back the picked file, the ticked list or whether
''' cmdOK is enabled. Dialogs that the form opens itself are answered through WhenShown before the
''' button that opens them is clicked.
''' </summary>
Public Class SelectImgTests

    ''' <summary>
    ''' Set by MakePictures, then deleted with all its contents by RemovePictures.
    ''' </summary>
    Private Folder As String

    ''' <summary>
    ''' A folder of five pictures, their extensions in mixed case, and a text file.
    ''' </summary>
    <SetUp> Sub MakePictures()
        ' A random name gives each test its own empty folder.
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Folder)
        For Each Name In {"a.jpg", "b.PNG", "c.gif", "d.Bmp", "e.jpeg"}
            Using Img As New Bitmap(40, 30)
                ' Every file holds PNG data; only the extension changes from one file to the next.
                Img.Save(IO.Path.Combine(Folder, Name), Imaging.ImageFormat.Png)
            End Using
        Next
        IO.File.WriteAllText(IO.Path.Combine(Folder, "notes.txt"), "not a picture")
    End Sub

    <TearDown> Sub RemovePictures()
        IO.Directory.Delete(Folder, True)
    End Sub

    Private Function PathOf(ByVal Item As ListViewItem) As String
        ' Items show the file name without its extension, so the path is found again with a
        ' wildcard: item "a" matches a.jpg. This needs names that are unique apart from the
        ' extension.
        Return IO.Directory.GetFiles(Folder, Item.Text & ".*")(0)
    End Function

    Private Function Pictures() As String()
        ' Every file but the .txt one, which is the five pictures when a test adds no other files.
        Return IO.Directory.GetFiles(Folder).Where(Function(f) Not f.EndsWith(".txt")).ToArray
    End Function

    <Test> Sub SinglePickGivesThePicturePicked()
        ' A .png file holding text must be left out, as the list of five items that follows shows.
        IO.File.WriteAllText(IO.Path.Combine(Folder, "broken.png"), "not a picture")
        Using Dlg As New frmSelectImg
            Dlg.LoadFolder(Folder)
            Dlg.Show()
            CollectionAssert.AreEquivalent({"a", "b", "c", "d", "e"}, Dlg.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.IsFalse(Dlg.cmdOK.Enabled)
            Dlg.ListView1.Items(2).Selected = True
            ' Reloading clears the selection, so OK is disabled again until an item is picked.
            Dlg.LoadFolder(Folder)
            Assert.IsFalse(Dlg.cmdOK.Enabled)
            Dlg.ListView1.Items(2).Selected = True
            Assert.IsTrue(Dlg.cmdOK.Enabled)
            Dim Picked As String = PathOf(Dlg.ListView1.Items(2))
            Dlg.cmdOK.PerformClick()
            Assert.IsFalse(Dlg.Cancelled)
            Assert.AreEqual(Picked, Dlg.SelectedImgFile)
        End Using
    End Sub

    <Test> Sub SeveralComeUpTickedAndUntickingRemovesOne()
        ' With an empty CheckedImgString every picture starts ticked, so OK at once returns all
        ' five.
        Using Dlg As New frmSelectImg With {.MultiSelect = True, .MinSelection = 4, .CheckedImgString = ""}
            Dlg.LoadFolder(Folder)
            Dlg.Show()
            Dlg.cmdOK.PerformClick()
            CollectionAssert.AreEquivalent(Pictures(), Dlg.SelectedImages)
        End Using
        Using Dlg As New frmSelectImg With {.MultiSelect = True, .MinSelection = 4, .CheckedImgString = ""}
            Dlg.LoadFolder(Folder)
            Dlg.Show()
            Dim Removed As String = PathOf(Dlg.ListView1.Items(0))
            ' Five are ticked with a minimum of four: unticking one leaves 4, which is still
            ' enough, and unticking a second leaves 3, which disables OK.
            Dlg.ListView1.Items(0).Checked = False
            Assert.IsTrue(Dlg.cmdOK.Enabled)
            Dlg.ListView1.Items(1).Checked = False
            Assert.IsFalse(Dlg.cmdOK.Enabled)
            ' Ticking it again brings the count back to 4, so only the first item is missing from
            ' the result.
            Dlg.ListView1.Items(1).Checked = True
            Dlg.cmdOK.PerformClick()
            CollectionAssert.AreEquivalent(Pictures().Where(Function(p) p <> Removed), Dlg.SelectedImages)
        End Using
    End Sub

    <Test> Sub CancelGivesNoPictureAndKeepsTheTicksPassedIn()
        ' Even with an item selected, Cancel must leave SelectedImgFile as Nothing and
        ' CheckedImgString unchanged.
        Using Dlg As New frmSelectImg With {.CheckedImgString = "passed in"}
            Dlg.LoadFolder(Folder)
            Dlg.Show()
            Dlg.ListView1.Items(0).Selected = True
            Dlg.cmdCancel.PerformClick()
            Assert.IsTrue(Dlg.Cancelled)
            Assert.IsNull(Dlg.SelectedImgFile)
            Assert.AreEqual("passed in", Dlg.CheckedImgString)
        End Using
    End Sub

    Private Sub OpenFile(ByVal Picture As String)
        ' Answers the Open File dialog by putting the path into the first control whose type is
        ' exactly ComboBox and whose text is empty, then pressing the form's accept button.
        WhenShown(Of Form)(Function(f) f.Text = "Open File", Sub(f)
                                                                 f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = Picture
                                                                 CType(f.AcceptButton, Button).PerformClick()
                                                             End Sub)
    End Sub

    <Test> Sub AddedPictureIsSavedFittedAndTicked()
        ' Both temp files sit outside Folder, so they never appear in the list.
        Dim Source As String = IO.Path.GetTempFileName()
        Dim Broken As String = IO.Path.GetTempFileName()

        ' 600 by 400 so that the saved copy, 300 by 200, shows the picture was halved with its
        ' shape kept.
        Using Img As New Bitmap(600, 400)
            Img.Save(Source, Imaging.ImageFormat.Png)
        End Using
        IO.File.WriteAllText(Broken, "not a picture")
        Using Dlg As New frmSelectImg With {.MultiSelect = True, .CheckedImgString = ""}
            Dlg.LoadFolder(Folder)
            Dlg.Show()
            ' Unticks one of the five so that adding a picture gives five ticked again: four left
            ' plus the new one.
            Dlg.ListView1.Items(0).Checked = False
            ' A file that is not a picture adds nothing, so the count stays at five.
            OpenFile(Broken)
            Dlg.cmdAddFromFile.PerformClick()
            Assert.AreEqual(5, Dlg.ListView1.Items.Count)
            OpenFile(Source)
            ' The name typed here, Sunset, becomes the saved file Sunset.png in Folder.
            WhenShown(Of Form)(Function(f) f.Text = "Name", Sub(f)
                                                                f.Controls.OfType(Of TextBox).First().Text = "Sunset"
                                                                f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                                            End Sub)
            Dlg.cmdAddFromFile.PerformClick()
            Using Saved As New Bitmap(IO.Path.Combine(Folder, "Sunset.png"))
                Assert.AreEqual(New Size(300, 200), Saved.Size)
            End Using
            Dim Items = Dlg.ListView1.Items.Cast(Of ListViewItem)
            Assert.IsTrue(Items.Single(Function(i) i.Text = "Sunset").Checked)
            Assert.AreEqual(5, Items.Count(Function(i) i.Checked))
        End Using
        ' Deleted here by hand because they are outside the folder that TearDown removes.
        IO.File.Delete(Source)
        IO.File.Delete(Broken)
    End Sub
End Class
