''' <summary>
''' Splash form whose status label text can be set from any thread; off-UI-thread calls re-invoke
''' UpdateStatus on the form's thread.
''' </summary>
Public NotInheritable Class frmSplashScreen
    Public Delegate Sub UpdateStatusCallback(ByVal msg As String)

    Public Sub UpdateStatus(ByVal msg As String)
        If Lab_Status.InvokeRequired Then
            Dim d As New UpdateStatusCallback(AddressOf UpdateStatus)
            Me.Invoke(d, New Object() {msg})
        Else
            Lab_Status.Text = msg
        End If
    End Sub
End Class
