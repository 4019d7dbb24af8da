''' <summary>
''' Checks two helpers. The MD5 helper must return the hex digest of a file's bytes for known
''' contents. SafeInvoke must run a delegate on the control's own thread, whether it is called from
''' that thread or from a worker thread.
''' </summary>
Public Class HelperTests
    <Theory>
    <InlineData("", "d41d8cd98f00b204e9800998ecf8427e")>
    <InlineData("abc", "900150983cd24fb0d6963f7d28e17f72")>
    Public Sub Md5GivesTheFilesDigest(content As String, digest As String)
        Dim path As String = IO.Path.GetTempFileName()
        File.WriteAllText(path, content)
        Assert.Equal(digest, APV.Md5.MD5_1(path))
    End Sub

    <Fact>
    Public Sub SafeInvokeRunsOnTheControlsThread()
        Dim own As Integer = Thread.CurrentThread.ManagedThreadId
        Dim ranOn As Integer = -1
        Using control As New Control()
            control.CreateControl()
            APV.ControlCrossThreadCalls.SafeInvoke(control, Sub() ranOn = Thread.CurrentThread.ManagedThreadId)
            Assert.Equal(own, ranOn)

            ranOn = -1
            Dim worker As New Thread(Sub() APV.ControlCrossThreadCalls.SafeInvoke(control, Sub() ranOn = Thread.CurrentThread.ManagedThreadId))
            worker.Start()
            ' Waiting with DoEvents rather than Join keeps this thread's message queue running, so
            ' a call the worker marshals onto this thread can complete instead of deadlocking.
            While worker.IsAlive
                Application.DoEvents()
            End While
            Assert.Equal(own, ranOn)
        End Using
    End Sub
End Class
