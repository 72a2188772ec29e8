' On OK, runs the debug or release setup chosen by radio button, waits for it to exit, and shows
' any failure in a message box.
Imports System.Windows.Forms

Public Class ucChoix

    Private Sub ButtonOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Try
            ' If neither button is checked, nothing runs.
            If RadioButtonDebug.Checked Then
                Dim p As Process
                ' The relative path resolves against the process's current working directory.
                p = Process.Start("Installations\SetupHDSerialNumber\Debug\setup.exe")
                ' Blocks the UI thread until the installer exits.
                p.WaitForExit()
                p.Dispose()

            End If
            If RadioButtonRelease.Checked Then
                Dim p As Process
                p = Process.Start("Installations\SetupHDSerialNumber\Release\setup.exe")
                p.WaitForExit()
                p.Dispose()
            End If
        Catch ex As Exception
            ' A missing setup, or another working directory, shows here instead of ending the program.
            MessageBox.Show(ex.Message, "DORDETEC HDSerialNumber Installation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
