' Reads one image file twice, in parallel, with the FreeImage JPEG_FAST and JPEG_ACCURATE load
' flags, and re-saves each result as temp1.jpg and temp2.jpg in the startup folder. ImageMagick
' then counts the distinct colours in each temporary file, again in parallel. The second
' Parallel.Invoke must run after the first, because it opens the files the first one writes. The
' result is 1 or 2, chosen from the two widths and colour counts.
Imports FreeImageAPI

Public Class ImgConvert
    Public Shared Function ToPngFile(fileName As String) As Integer
        Dim width1, width2 As Integer
        Dim count1, count2 As Integer

        ' Each lambda writes only its own width variable and its own temporary file, so the two
        ' branches share no written state.
        Parallel.Invoke(
            Sub()
                Dim dib1 As FIBITMAP

                dib1 = FreeImage.LoadEx(fileName, FREE_IMAGE_LOAD_FLAGS.JPEG_FAST)
                width1 = CInt(FreeImage.GetWidth(dib1))
                FreeImage.SaveEx(dib1, Application.StartupPath + "\temp1.jpg", FREE_IMAGE_SAVE_FLAGS.JPEG_QUALITYSUPERB, False)
                FreeImage.UnloadEx(dib1)
            End Sub,
            Sub()
                Dim dib2 As FIBITMAP

                dib2 = FreeImage.LoadEx(fileName, FREE_IMAGE_LOAD_FLAGS.JPEG_ACCURATE)
                width2 = CInt(FreeImage.GetWidth(dib2))
                FreeImage.SaveEx(dib2, Application.StartupPath + "\temp2.jpg", FREE_IMAGE_SAVE_FLAGS.JPEG_QUALITYSUPERB, False)
                FreeImage.UnloadEx(dib2)
            End Sub
        )

        Parallel.Invoke(
            Sub()
                Using img1 As New ImageMagick.MagickImage(Application.StartupPath + "\temp1.jpg")
                    count1 = img1.TotalColors
                End Using
            End Sub,
            Sub()
                Using img2 As New ImageMagick.MagickImage(Application.StartupPath + "\temp2.jpg")
                    count2 = img2.TotalColors
                End Using
            End Sub
        )

        ' Both conditions must hold: with widths of 800 and 800, the result is 2 whatever the
        ' colour counts.
        If count1 >= count2 AndAlso width1 > width2 Then
            Return 1
        Else
            Return 2
        End If
    End Function
End Class
