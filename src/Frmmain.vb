Imports System.Runtime.InteropServices

Public Class Frmmain
    ''' <summary>
    ''' The full path of the picture shown in Pic1.
    ''' </summary>
    Public realname As String

    <DllImport("libdl.so.2")>
    Private Shared Function dlopen(fileName As String, flags As Integer) As IntPtr
    End Function

    ' Magick.NET's native library carries its own glib; loaded after libgdiplus it aborts the
    ' process. Opened first with RTLD_LAZY Or RTLD_DEEPBIND (9), it keeps to its own symbols.
    Shared Sub New()
        dlopen(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Frmmain).Assembly.Location),
            "libMagick.Native-Q8-" & RuntimeInformation.ProcessArchitecture.ToString().ToLower() & ".dll.so"), 9)
    End Sub

    Private Sub Frmmain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If realname <> "" Then Pic1.Image = Image.FromFile(realname)
    End Sub

    Private Sub MenuPicInfo_Click(sender As Object, e As EventArgs) Handles MenuPicInfo.Click
        ' PicInfo's Load appends to its text, so each time gets a new one.
        If Pic1.Image Is Nothing Then Return
        Using info As New PicInfo
            info.ShowDialog(Me)
        End Using
    End Sub
End Class
