' On load, the form shows the current image's name, date, size and dimensions, then lists its EXIF
' tags three to a line.
Imports Microsoft.VisualBasic.FileIO
Imports ImageMagick

Public Class PicInfo
    Private Sub PicInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tagCount As Integer = 0
        ' Tags whose numbers appear in this list are left out of the listing.
        Dim skippedTags() As Integer = {306, 37500, 37510, 40093, 59932}

        ' Load Image and Properties
        TbxFileName.Text = My.Computer.FileSystem.GetName(Frmmain.realname)

        Using image As New MagickImage(Frmmain.realname)
            Dim fileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Frmmain.realname)
            ' Integer division truncates the size, so 1500 bytes shows as 1 KB. The dimensions
            ' come from the image shown in Frmmain.Pic1, not from this file.
            TextBox1.AppendText(String.Format("日期  {0}   |   大小  {1} KB   |   分辨率  {2} x {3}", fileInfo.LastWriteTime, fileInfo.Length \ 1024, Frmmain.Pic1.Image.Width, Frmmain.Pic1.Image.Height))
            Dim profile As ExifProfile = image.GetExifProfile()

            ' When the file has no EXIF profile, reading Values throws the NullReferenceException
            ' caught below.
            Try
                For Each tag As IExifValue In profile.Values
                    If (Not skippedTags.Contains(tag.Tag)) Then
                        ' Counts 0 to 2 get a separator, continuing the summary line. Counts 3, 6
                        ' and so on start a new line with no leading separator.
                        If (tagCount Mod 3 = 0 AndAlso tagCount <> 0) Then
                            TextBox1.AppendText(vbCrLf)
                        Else
                            TextBox1.AppendText("   |   ")
                        End If

                        TextBox1.AppendText(tag.Tag.ToString() + "  " + tag.ToString())
                        tagCount += 1
                    End If
                Next
            Catch ex As NullReferenceException
                TextBox1.AppendText(vbCrLf + "当前图片不含EXIF信息。")
            End Try
        End Using
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click

    End Sub
End Class
