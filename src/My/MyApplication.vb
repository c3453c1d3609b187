Option Explicit On
Option Strict On

Namespace My

    Partial Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Mono's web requests post their completion to the synchronization context of the
            ' thread that starts them, so a blocking service call made on the window thread would
            ' wait for it forever. The window thread therefore keeps none; FileManagerView.RunWorker
            ' gives the background workers one.
            WindowsFormsSynchronizationContext.AutoInstall = False
            ' Mono's run-time library never raises NetworkAvailabilityChanged, so there the
            ' system's own event is passed on to its handler, on the window thread.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then
                AddHandler Net.NetworkInformation.NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChange_NetworkAvailabilityChanged
            End If
        End Sub

        Private Sub NetworkChange_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Net.NetworkInformation.NetworkAvailabilityEventArgs)
            MainForm.BeginInvoke(New Microsoft.VisualBasic.Devices.NetworkAvailableEventHandler(AddressOf MyApplication_NetworkAvailabilityChanged), Me, New Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs(e.IsAvailable))
        End Sub

        Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged
            ' Only losing the connection is reported; regaining it shows nothing.
            If Not e.IsNetworkAvailable Then
                MessageBox.Show("You have been disconnected.")
            End If
        End Sub


        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            My.Application.Log.WriteException(e.Exception, TraceEventType.Error, "Unhandled Exception")
            ' Without this the application shuts down after the handler returns; False keeps it
            ' running.
            e.ExitApplication = False
            ' Left caps the shown text at 500 characters; shorter messages pass unchanged.
            MessageBox.Show(Left(e.Exception.Message, 500), "An error has occured", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly, False)
        End Sub

    End Class

End Namespace
