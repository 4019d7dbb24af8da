Public NotInheritable Class ControlCrossThreadCalls

    ''' <summary>
    ''' A delegate that is used to contain the call to the control.
    ''' </summary>
    Public Delegate Sub InvokeHandler()

    Public Shared Sub SafeInvoke(control As System.Windows.Forms.Control, handler As InvokeHandler)
        If control.InvokeRequired Then
            ' Blocks the calling thread until the handler finishes on the control's own thread.
            control.Invoke(handler)
        Else
            handler.Invoke()
        End If
    End Sub
End Class
