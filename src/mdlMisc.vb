''' <summary>
''' Helper routines that clip the tail of a string, build the application folder path with a
''' trailing backslash, format a date as year plus two-digit month and day, scale a bitmap into a
''' box while keeping its aspect ratio, strip a file extension and filter a string down to allowed
''' characters. The functions are independent of each other, except that AppPath relies on strRight
''' to check the final character.
''' </summary>
Module mdlMisc

    Public Function strRight(ByVal xString As String, ByVal numChars As Integer) As String
        Dim l As Integer = numChars

        ' Clamping means asking for more characters than exist returns the whole string.
        If l > xString.Length Then l = xString.Length
        Return xString.Substring(xString.Length - l, l)
    End Function

    Public Function AppPath() As String
        Dim tmp As String = AppDomain.CurrentDomain.BaseDirectory

        tmp = Replace(tmp, "/", "\")
        ' The guaranteed trailing backslash lets callers append a file name directly.
        If strRight(tmp, 1) <> "\" Then tmp &= "\"
        Return tmp
    End Function

    Public Function DateString(ByVal xDate As Date) As String
        ' Month 3 and day 7 are padded to 03 and 07.
        Return xDate.Year & IIf(xDate.Month < 10, "0", "") & xDate.Month & IIf(xDate.Day < 10, "0", "") & xDate.Day
    End Function

    Public Function Thumbnail(ByRef Img As Bitmap, ByVal MaxWidth As Integer, ByVal MaxHeight As Integer, ByVal FillWidthHeight As Boolean, ByVal BackgroundColor As System.Drawing.Color)
        Dim tmpg As Graphics
        Dim tmpWidth As Integer = MaxWidth
        ' A 400x200 image in a 100x100 box gives width 100 and height 50.
        Dim tmpHeight As Integer = tmpWidth / (Img.Width / Img.Height)
        Dim Bmp As Bitmap

        ' When the width-fitted height overflows, the height is fitted instead: a 200x400 image in
        ' a 100x100 box becomes 50x100.
        If tmpHeight > MaxHeight Then
            tmpHeight = MaxHeight
            tmpWidth = tmpHeight * (Img.Width / Img.Height)
        End If

        If FillWidthHeight = True Then
            Bmp = New Bitmap(MaxWidth, MaxHeight, Imaging.PixelFormat.Format24bppRgb)
            tmpg = Graphics.FromImage(Bmp)

            tmpg.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            tmpg.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            tmpg.Clear(BackgroundColor)

            ' The image is centred on the filled canvas, so a 100x50 result in a 100x100 box is
            ' drawn at offset (0,25).
            tmpg.DrawImage(Img, New Rectangle((MaxWidth - tmpWidth) / 2, (MaxHeight - tmpHeight) / 2, tmpWidth, tmpHeight), New Rectangle(0, 0, Img.Width, Img.Height), GraphicsUnit.Pixel)
            tmpg.Dispose()
        Else
            ' Without fill, the canvas is exactly the scaled size and there is no background.
            Bmp = New Bitmap(tmpWidth, tmpHeight, Imaging.PixelFormat.Format24bppRgb)
            tmpg = Graphics.FromImage(Bmp)

            tmpg.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            tmpg.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            tmpg.DrawImage(Img, New Rectangle(0, 0, tmpWidth, tmpHeight), New Rectangle(0, 0, Img.Width, Img.Height), GraphicsUnit.Pixel)
            tmpg.Dispose()
        End If

        Return Bmp
    End Function

    Public Function FileNameNoExt(ByVal FileName As String) As String
        ' Only the last dot counts, so "a.b.txt" gives "a.b".
        Dim dotPos As Integer = FileName.LastIndexOf(".")

        If dotPos < 0 Then Return FileName
        Return FileName.Substring(0, dotPos)
    End Function

    Public Function StripInvalidChars(ByVal OrigSTR As String, ByVal AllowLetters As Boolean, ByVal AllowNumbers As Boolean, ByVal OtherAllowableChars As String) As String
        Dim tmp As String
        Dim Allowed As Boolean
        Dim Tmpchar As Char

        tmp = ""
        For MYIDX = 0 To OrigSTR.Length - 1
            Tmpchar = OrigSTR.Substring(MYIDX, 1)
            Allowed = False

            If AllowLetters = True Then
                ' Letters are the ASCII ranges A-Z and a-z only, so accented letters are dropped
                ' unless listed in OtherAllowableChars.
                If (Asc(Tmpchar) >= 65 And Asc(Tmpchar) <= 90) Or (Asc(Tmpchar) >= 97 And Asc(Tmpchar) <= 122) Then Allowed = True
            End If

            If AllowNumbers = True Then
                If Asc(Tmpchar) >= 48 And Asc(Tmpchar) <= 57 Then Allowed = True
            End If

            ' Any character present in OtherAllowableChars is kept, whatever the two flags say.
            If InStr(OtherAllowableChars, Tmpchar) <> 0 Then Allowed = True

            If Allowed = True Then tmp &= Tmpchar
        Next MYIDX
        Return tmp
    End Function
End Module
