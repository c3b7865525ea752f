' Handles the application framework's lifecycle events. It sets a minimum splash-screen time,
' stops the control form's timers and closes the shared serial port on shutdown, and closes that
' port on an unhandled exception. Each unhandled exception is reported through SkrivFejl and the
' application keeps running.
Namespace My
    Partial Class MyApplication
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            ' The splash screen stays up at least 500 milliseconds.
            Me.MinimumSplashScreenDisplayTime = 500
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        Private Sub Appl_Startup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Startup

        End Sub

        Private Sub Appl_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            ' Timer stopping and port closing sit in separate Try blocks, so a failure in the
            ' first still lets the port close.
            Try
                frmControl.TimerKommando.Stop()
                frmControl.TimerTid.Stop()
                frmControl.TimerOnline.Stop()
            Catch ex As Exception
            End Try

            Try
                If PubComport IsNot Nothing Then
                    If PubComport.IsOpen Then
                        PubComport.Close
                    End If
                End If
            Catch ex As Exception
            End Try
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim strStackTrace As String

            Try
                If PubComport IsNot Nothing Then
                    If PubComport.IsOpen Then
                        PubComport.Close
                    End If
                End If
            Catch ex As Exception
            End Try

            ' With a trace mark such as "X", the source becomes "Source (X)".
            If PubErrorTraceMark = "" Then
                strStackTrace = e.Exception.Source
            Else
                strStackTrace = e.Exception.Source & " (" & PubErrorTraceMark & ")"
            End If

            SkrivFejl(23, "E", My.Resources.genSystemUkendtFejl1 & vbCrLf & vbCrLf & My.Resources.genSystemUkendtFejl2 & vbCrLf & My.Resources.genSystemUkendtFejl3 & vbCrLf & vbCrLf & My.Resources.genSystemUkendtFejl4 & vbCrLf & vbCrLf & My.Resources.genSystemUkendtFejl5 & vbCrLf & My.Resources.genSystemUkendtFejl6, e.Exception.Message, strStackTrace, e.Exception.StackTrace)
            ' Keeps the application running after the error is reported, even though the serial
            ' port is now closed.
            e.ExitApplication = False
        End Sub

    End Class
End Namespace
