''' <summary>
''' Shows the picture files of one folder as 64×64 thumbnails and lets the user pick one, or tick
''' several when MultiSelect is set. MultiSelect, MinSelection and CheckedImgString must be set
''' before LoadFolder fills the list, because LoadFolder reads them to choose the view and the
''' ticks. While the form is open, the ticked files are kept in CheckedImgString as full paths, each
''' wrapped in the separator. OK turns that string, or the single selected item, into SelectedImages
''' or SelectedImgFile. Adding from a file or pasting from the clipboard scales the picture, saves
''' it as a PNG in the folder, marks it ticked and reloads the folder.
''' </summary>
Public Class frmSelectImg

    ''' <summary>
    ''' Size limits for pictures saved by add-from-file and paste; the aspect ratio is kept.
    ''' </summary>
    Public Const MaxWidth As Integer = 300
    Public Const MaxHeight As Integer = 300

    'return values:
    Public Cancelled As Boolean
    ''' <summary>
    ''' Chooses checkbox mode; LoadFolder reads it, so set it before calling LoadFolder.
    ''' </summary>
    Public MultiSelect As Boolean
    ''' <summary>
    ''' OK stays enabled only while at least this many items are ticked; the count is checked on
    ''' each tick change.
    ''' </summary>
    Public MinSelection As Integer
    Public SelectedImgFile As String
    Public SelectedImages() As String
    ''' <summary>
    ''' Holds paths in the form SEPaSEPbSEP, with SEP the separator below; it is empty when nothing
    ''' is recorded.
    ''' </summary>
    Public CheckedImgString As String

    Private Const separator As String = "}~#~{"

    Private m_FolderPath As String
    Private UndoCheckedImgString As String
    ''' <summary>
    ''' Parallel to the ListView items: item i shows FilePaths(i), which is how the OK and check
    ''' handlers turn an item index into a path.
    ''' </summary>
    Private FilePaths() As String

    ''' <summary>
    ''' Created on the first load and reused afterwards, so each reload only clears its images.
    ''' </summary>
    Private ImgList As ImageList

    Private Sub TickAll()
        Dim LvI As ListViewItem
        For Each LvI In Me.ListView1.Items
            LvI.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the folder's .jpg, .jpeg, .gif, .png and .bmp files, matched without
    ''' regard to case; other files are ignored.
    ''' </summary>
    Public Sub LoadFolder(ByVal FolderPath As String)
        Dim DI As New System.IO.DirectoryInfo(FolderPath)
        Dim FI As System.IO.FileInfo
        Dim FII() As System.IO.FileInfo = DI.GetFiles
        Dim Img As Bitmap
        Dim LvI As ListViewItem
        Dim ImgIndex As Integer

        m_FolderPath = FolderPath

        If ImgList Is Nothing Then
            ImgList = New ImageList
            ListView1.LargeImageList = ImgList
            ImgList.ImageSize = New Size(64, 64)
            ImgList.ColorDepth = ColorDepth.Depth24Bit
        Else
            ImgList.Images.Clear()
        End If
        ListView1.Items.Clear()

        If MultiSelect Then
            ListView1.View = View.LargeIcon
            ListView1.CheckBoxes = True
        Else
            ListView1.CheckBoxes = False
            ListView1.View = View.Tile
            ' The reload drops any selection, so OK waits for a new one.
            cmdOK.Enabled = False
        End If

        ImgIndex = 0
        ' Setting Checked below raises ItemChecked, which appends paths to CheckedImgString again.
        ' The saved copy is restored after the loop to discard those additions, and Cancel also
        ' uses it.
        UndoCheckedImgString = CheckedImgString
        For Each FI In FII
            If FI.Name.ToUpper.EndsWith(".JPG") Or FI.Name.ToUpper.EndsWith(".JPEG") Or FI.Name.ToUpper.EndsWith(".GIF") Or FI.Name.ToUpper.EndsWith(".PNG") Or FI.Name.ToUpper.EndsWith(".BMP") Then
                ReDim Preserve FilePaths(ImgIndex)
                FilePaths(ImgIndex) = FI.FullName
                Try
                    Img = Image.FromFile(FI.FullName)
                Catch
                    ' An unreadable or damaged picture is left out; its slot in FilePaths is
                    ' reused by the next picture.
                    Continue For
                End Try
                ImgList.Images.Add(Thumbnail(Img, 64, 64, False, Color.White))
                ' A skipped file adds neither an image nor an item, so ImgIndex stays equal to
                ' both the item's index and its thumbnail's index.
                LvI = ListView1.Items.Add(FileNameNoExt(FI.Name), ImgIndex)
                If MultiSelect Then
                    ' A file is ticked when its full path appears anywhere in the saved string.
                    If InStr(UndoCheckedImgString, FI.FullName) = 0 Then
                        LvI.Checked = False
                    Else
                        LvI.Checked = True
                    End If
                End If
                ImgIndex = ImgIndex + 1
                Img.Dispose()
            End If
        Next
        CheckedImgString = UndoCheckedImgString

        cmdAddFromFile.Enabled = True
        If MultiSelect Then
            cmdCancel.Visible = False
            ' With nothing recorded, every item is ticked. Each tick raises ItemChecked, so
            ' CheckedImgString then holds every path.
            If CheckedImgString = "" Then
                TickAll()
            End If
        Else
            cmdCancel.Visible = True
        End If

        cmdOpenFolder.Enabled = True


    End Sub

    Private Sub frmSelectImg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cancelled = True
        CheckedImgString = UndoCheckedImgString
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Example: "SEPaSEPbSEP" has one separator length cut from each end, giving "aSEPb", which
        ' splits into {"a", "b"}.
        If MultiSelect Then
            If ListView1.CheckedIndices.Count > 0 Then
                SelectedImages = Split(CheckedImgString.Substring(separator.Length, CheckedImgString.Length - separator.Length * 2), separator)
            Else
                ' With nothing ticked, the result is a one-element array whose only entry is
                ' Nothing.
                ReDim SelectedImages(0)
            End If
        Else
            ' Only reachable once an item is selected, because SelectedIndexChanged keeps OK
            ' disabled until then.
            SelectedImgFile = FilePaths(ListView1.SelectedIndices(0))
        End If
        Cancelled = False
        Me.Close()
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        If MultiSelect Then
            If ListView1.CheckedIndices.Count < MinSelection Then
                cmdOK.Enabled = False
            Else
                cmdOK.Enabled = True
            End If
            If e.Item.Checked Then
                ' Appending next to an existing entry leaves two separators side by side, e.g.
                ' "SEPaSEP" becomes "SEPaSEPSEPbSEP"; the merge below reduces this to
                ' "SEPaSEPbSEP".
                CheckedImgString = CheckedImgString & separator & FilePaths(e.Item.Index) & separator
            Else
                If CheckedImgString <> "" Then
                    ' Removes only the path text: "SEPaSEPbSEP" becomes "SEPaSEPSEP", and the
                    ' merge below restores "SEPaSEP".
                    CheckedImgString = CheckedImgString.Replace(FilePaths(e.Item.Index), "")
                End If
            End If
            If CheckedImgString <> "" Then
                CheckedImgString = CheckedImgString.Replace(separator & separator, separator)
            End If
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If MultiSelect = False Then
            If ListView1.SelectedIndices.Count = 0 Then
                cmdOK.Enabled = False
            Else
                cmdOK.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture file, then follows the same path as paste: scale, ask for a
    ''' name, save as PNG, record it as ticked and reload.
    ''' </summary>
    Private Sub cmdAddFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFromFile.Click
        Dim dlg As New OpenFileDialog
        Dim OriginalImage, Finished As Bitmap
        Dim HT, WD As Integer
        Dim g As System.Drawing.Graphics
        Dim Filename As String
        Dim exists As Boolean
        dlg.CheckFileExists = True
        dlg.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp"
        dlg.FilterIndex = 1
        dlg.Title = "Open File"
        dlg.RestoreDirectory = False
        dlg.Multiselect = False
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                OriginalImage = Bitmap.FromFile(dlg.FileName)
            Catch
                ' An unreadable or damaged picture adds nothing.
                dlg.Dispose()
                Exit Sub
            End Try
            WD = MaxWidth
            ' Fits the width to MaxWidth first. For a 600×400 picture the ratio is 1.5, so HT =
            ' 300 / 1.5 = 200, which fits, giving 300×200.
            HT = WD / (OriginalImage.Width / OriginalImage.Height)
            If HT > MaxHeight Then
                HT = MaxHeight
                ' For a 400×800 picture, HT would be 600, so the height is capped at 300 and WD =
                ' 300 × 0.5 = 150.
                WD = HT * (OriginalImage.Width / OriginalImage.Height)
            End If
            Finished = New Bitmap(WD, HT, Imaging.PixelFormat.Format24bppRgb)
            g = Graphics.FromImage(Finished)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.DrawImage(OriginalImage, New Rectangle(0, 0, WD, HT), New Rectangle(0, 0, OriginalImage.Width, OriginalImage.Height), GraphicsUnit.Pixel)
            'dispose of graphics
            g.Dispose()
            OriginalImage.Dispose()

            exists = True
            ' Asks again when the user declines to overwrite; an empty or blank name ends the loop
            ' with nothing saved.
            Do While exists
                Filename = InputBox("Please enter name", "Name")
                Filename = StripInvalidChars(Filename, True, True, " ")
                If Trim(Filename) = "" Then
                    exists = False
                Else
                    ' Saved as a PNG in the current folder. The platform's separator is added only
                    ' when the path lacks one.
                    Filename = m_FolderPath & IIf(m_FolderPath.EndsWith(IO.Path.DirectorySeparatorChar), "", IO.Path.DirectorySeparatorChar) & Filename & ".png"
                    If System.IO.File.Exists(Filename) Then
                        If MsgBox("This file already exists. Overwrite?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Already exists") = MsgBoxResult.Yes Then
                            Finished.Save(Filename, System.Drawing.Imaging.ImageFormat.Png)
                            ' The new file is recorded as checked, so in multi-select mode it
                            ' comes up ticked after the reload. A file that was already ticked
                            ' is taken out first, so it is not stored twice.
                            CheckedImgString = CheckedImgString.Replace(separator & Filename & separator, separator) & separator & Filename & separator
                            CheckedImgString = CheckedImgString.Replace(separator & separator, separator)
                            exists = False
                        End If
                    Else
                        Finished.Save(Filename, System.Drawing.Imaging.ImageFormat.Png)
                        CheckedImgString = CheckedImgString & separator & Filename & separator
                        CheckedImgString = CheckedImgString.Replace(separator & separator, separator)
                        exists = False
                    End If
                End If
            Loop
            Finished.Dispose()
            ' The reload makes the new file appear, ticked in multi-select mode because its path
            ' is now in CheckedImgString.
            LoadFolder(m_FolderPath)
        End If
        dlg.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs on each tick, so Paste is enabled only while the clipboard holds a picture.
        If Clipboard.ContainsImage Then
            cmdPaste.Enabled = True
        Else
            cmdPaste.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as adding from a file, but the source is the clipboard bitmap.
    ''' </summary>
    Private Sub cmdPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaste.Click
        Dim OriginalImage, Finished As Bitmap
        Dim HT, WD As Integer
        Dim g As System.Drawing.Graphics
        Dim Filename As String
        Dim exists As Boolean
        If Clipboard.ContainsImage Then

            OriginalImage = CType(Clipboard.GetData(DataFormats.Bitmap), Bitmap)
            WD = MaxWidth
            ' Same fit as for file pictures: width 300 first, then the height is capped at 300 and
            ' the width recomputed.
            HT = WD / (OriginalImage.Width / OriginalImage.Height)
            If HT > MaxHeight Then
                HT = MaxHeight
                WD = HT * (OriginalImage.Width / OriginalImage.Height)
            End If
            Finished = New Bitmap(WD, HT, Imaging.PixelFormat.Format24bppRgb)
            g = Graphics.FromImage(Finished)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.DrawImage(OriginalImage, New Rectangle(0, 0, WD, HT), New Rectangle(0, 0, OriginalImage.Width, OriginalImage.Height), GraphicsUnit.Pixel)
            'dispose of graphics
            g.Dispose()
            OriginalImage.Dispose()

            exists = True
            Do While exists
                Filename = InputBox("Please enter name", "Name")
                Filename = StripInvalidChars(Filename, True, True, " ")
                If Trim(Filename) = "" Then
                    exists = False
                Else
                    Filename = m_FolderPath & IIf(m_FolderPath.EndsWith(IO.Path.DirectorySeparatorChar), "", IO.Path.DirectorySeparatorChar) & Filename & ".png"
                    If System.IO.File.Exists(Filename) Then
                        If MsgBox("This file already exists. Overwrite?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Already exists") = MsgBoxResult.Yes Then
                            Finished.Save(Filename, System.Drawing.Imaging.ImageFormat.Png)
                            ' Any earlier entry for the overwritten file is collapsed to a single
                            ' separator before the path is appended again, so it is recorded once.
                            CheckedImgString = CheckedImgString.Replace(separator & Filename & separator, separator) & separator & Filename & separator
                            CheckedImgString = CheckedImgString.Replace(separator & separator, separator)
                            exists = False
                        End If
                    Else
                        Finished.Save(Filename, System.Drawing.Imaging.ImageFormat.Png)
                        CheckedImgString = CheckedImgString & separator & Filename & separator
                        CheckedImgString = CheckedImgString.Replace(separator & separator, separator)
                        exists = False
                    End If
                End If
            Loop
            Finished.Dispose()
            ' Reloads even when no name was given, so the list reflects the folder as it is now.
            LoadFolder(m_FolderPath)
        End If
    End Sub

    Private Sub cmdOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFolder.Click
        ' Opens the current folder in Windows Explorer so the user can manage files directly.
        Process.Start("explorer.exe", m_FolderPath)
    End Sub
End Class
