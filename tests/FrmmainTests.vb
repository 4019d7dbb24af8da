''' <summary>
''' Drives the real main window to check that a picture given by its path is shown, and that the
''' picture-info dialog reports size, resolution and EXIF tags or says when there are none. ShowInfo
''' sets the path before showing the window because the form's Load reads it. It then clicks the
''' menu item and captures the modal dialog's text with a timer. MakePng supplies an EXIF-free PNG,
''' and one test builds a JPEG carrying six EXIF values with Magick.NET.
''' </summary>
Public Class FrmmainTests
    ''' <summary>
    ''' Shows the picture at path in the program's main window, opens picture info from its
    ''' context menu, and returns the dialog's text.
    ''' </summary>
    Public Shared Function ShowInfo(path As String) As String
        Dim main As APV.Frmmain = APV.My.MyProject.Forms.Frmmain
        Dim text As String = Nothing
        main.realname = path
        main.Show()
        ' ShowDialog inside the click blocks until the dialog closes. This Windows Forms timer
        ' ticks on the same thread within the dialog's message loop, so it can read the text and
        ' close the dialog, which lets PerformClick return. If the window has no image, the click
        ' opens nothing and text stays Nothing.
        Using closer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each form As Form In Application.OpenForms
                                            If TypeOf form Is APV.PicInfo Then
                                                text = DirectCast(form, APV.PicInfo).TextBox1.Text
                                                form.Close()
                                                Return
                                            End If
                                        Next
                                    End Sub
            closer.Start()
            main.MenuPicInfo.PerformClick()
        End Using
        main.Close()
        Return text
    End Function

    ''' <summary>
    ''' Makes a 40 x 30 PNG without EXIF and returns its path.
    ''' </summary>
    Public Shared Function MakePng() As String
        Dim path As String = IO.Path.GetTempFileName()
        Using picture As New Bitmap(40, 30)
            picture.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    <Fact>
    Public Sub StartShowsThePicture()
        Dim path As String = MakePng()
        Dim main As APV.Frmmain = APV.My.MyProject.Forms.Frmmain
        main.realname = path
        main.Show()
        Assert.Equal(New Size(40, 30), main.Pic1.Image.Size)
        main.Close()
    End Sub

    <Fact>
    Public Sub PicInfoListsDataAndExifTags()
        Dim path As String = IO.Path.GetTempFileName()
        ' As in the program, the main window opens Magick.NET's native library before its first use.
        Dim main As APV.Frmmain = APV.My.MyProject.Forms.Frmmain
        Using image As New MagickImage(MagickColors.Red, 40, 30)
            Dim profile As New ExifProfile()
            profile.SetValue(ExifTag.Make, "Maker")
            profile.SetValue(ExifTag.Model, "Model1")
            profile.SetValue(ExifTag.Software, "Soft")
            profile.SetValue(ExifTag.Artist, "Someone")
            profile.SetValue(ExifTag.Copyright, "Owner")
            profile.SetValue(ExifTag.DateTime, "2020:01:01 10:00:00")
            image.SetProfile(profile)
            image.Write(path, MagickFormat.Jpeg)
        End Using

        Dim lines() As String = ShowInfo(path).Split({vbCrLf}, StringSplitOptions.None)
        Dim first() As String = lines(0).Split({"   |   "}, StringSplitOptions.None)
        Assert.Equal("大小  0 KB", first(1))
        Assert.Equal("分辨率  40 x 30", first(2))
        Assert.Contains("Make  Maker", first)
        Assert.Equal(6, first.Length)
        Assert.DoesNotContain("DateTime", String.Join(vbCrLf, lines))
        Assert.Contains("Copyright  Owner", lines(lines.Length - 1))
    End Sub

    <Fact>
    Public Sub PicInfoSaysWhenThereIsNoExif()
        Assert.EndsWith(vbCrLf & "当前图片不含EXIF信息。", ShowInfo(MakePng()))
    End Sub
End Class
