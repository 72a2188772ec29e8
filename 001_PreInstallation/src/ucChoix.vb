Imports System.Windows.Forms

Public Class ucChoix

    ''' <summary>
    ''' Relative paths resolve against the working directory, and WaitForExit freezes this screen
    ''' until setup closes.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        If RadioButtonDebug.Checked Then
            Dim p As Process
            p = Process.Start("Installations\SetupHDSerialNumber\Debug\setup.exe")
            p.WaitForExit()

        End If
        If RadioButtonRelease.Checked Then
            Dim p As Process
            p = Process.Start("Installations\SetupHDSerialNumber\Release\setup.exe")
            p.WaitForExit()
        End If
    End Sub
End Class
