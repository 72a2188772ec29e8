Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class JobTests

    ''' <summary>
    ''' Searches the whole control tree below the parent, and Single throws unless exactly one
    ''' control has that name, so a renamed or duplicated control fails the test here.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    ' Runs the action and closes each modal box that it shows, returning their captions.
    Private Shared Function CloseBoxes(action As Action) As List(Of String)
        Dim captions As New List(Of String)
        ' The timer ticks on the UI thread while the action's modal loop pumps messages, so each
        ' tick can see and close the boxes the action opened; a box stays open for up to about 200
        ' ms.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' ToList copies the open forms first because closing one
                                       ' changes Application.OpenForms while the loop runs.
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           captions.Add(box.Text)
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        ' An empty list means the action showed no modal box.
        Return captions
    End Function

    ' Opens the main window in the folder, chooses the setup and presses Ok; returns the captions of the boxes shown.
    Private Shared Function PressOk(folder As String, chosen As String) As List(Of String)
        ' The window runs with the given folder as the current directory, and the Finally restores
        ' the previous one even if a lookup or click throws, so later tests are unaffected.
        Dim previous = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            Using form As New PreInstallation.FormPrincipalePreInstallation()
                form.Show()
                ' The radio button's name is the choice appended to "RadioButton", for example
                ' "RadioButtonDebug".
                Find(Of RadioButton)(form, "RadioButton" & chosen).Checked = True
                ' The click runs inside CloseBoxes so that an error box cannot block the test.
                Return CloseBoxes(Sub() Find(Of Button)(form, "ButtonOk").PerformClick())
            End Using
        Finally
            Environment.CurrentDirectory = previous
        End Try
    End Function

    <Fact>
    Public Sub MainWindowShowsTheWholeChoiceWithItsBanner()
        Using form As New PreInstallation.FormPrincipalePreInstallation()
            form.Show()
            Dim choix = form.Controls.OfType(Of PreInstallation.ucChoix)().Single()
            Assert.NotNull(Find(Of PictureBox)(choix, "PictureBox1").Image)
            Dim ok = Find(Of Button)(choix, "ButtonOk")
            ' Both rectangles must fit fully, so a clipped Ok button or a clipped choice control
            ' fails.
            Assert.True(choix.ClientRectangle.Contains(ok.Bounds) AndAlso form.ClientRectangle.Contains(choix.Bounds))
        End Using
    End Sub

    <Theory>
    <InlineData("Debug", "Release")>
    <InlineData("Release", "Debug")>
    Public Sub OkStartsTheChosenSetupAndWaitsForIt(chosen As String, other As String)
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Both setups are created so that the test can tell which one was started.
        For Each name In {chosen, other}
            Dim setup = Path.Combine(folder, "Installations", "SetupHDSerialNumber", name, "setup.exe")
            Directory.CreateDirectory(Path.GetDirectoryName(setup))
            ' Each setup is a shell script that sleeps one second and then creates "<name>.ran";
            ' the file only exists right after PressOk returns if Ok waited for the process to
            ' end.
            File.WriteAllText(setup, "#!/bin/sh" & vbLf & "sleep 1; touch " & name & ".ran" & vbLf)
            Process.Start("chmod", "+x " & setup).WaitForExit()
        Next
        ' A successful start must show no box at all.
        Assert.Empty(PressOk(folder, chosen))
        Assert.True(File.Exists(Path.Combine(folder, chosen & ".ran")))
        Assert.False(File.Exists(Path.Combine(folder, other & ".ran")))
    End Sub

    <Fact>
    Public Sub OkWithoutTheSetupShowsAnErrorInsteadOfEndingTheProgram()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' With no setup files in the folder, Ok must show exactly one box carrying the installer's
        ' caption.
        Assert.Equal({"DORDETEC HDSerialNumber Installation"}, PressOk(folder, "Debug"))
    End Sub

    <Fact>
    Public Sub UninstallShowsItsErrorWhenTheEventLogFails()
        ' A file where the log folder should be, so that no entry can be written.
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Path.Combine(Path.GetTempFileName(), "log"))
        Try
            Using installer As New Installation.InstallerHDSerialNumber()
                ' As installutil does here, the host calls the protected step itself.
                Dim afterUninstall = GetType(Installation.InstallerHDSerialNumber).GetMethod("OnAfterUninstall", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' The call receives an empty state table, and the single error box it shows is
                ' captured and closed by CloseBoxes.
                Dim captions = CloseBoxes(Sub() afterUninstall.Invoke(installer, {New Hashtable()}))
                Assert.Equal({"DORDETEC HDSerialNumber Installation"}, captions)
            End Using
        Finally
            ' Clearing the variable sends later event log use back to the default store.
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", Nothing)
        End Try
    End Sub

    <Theory>
    <InlineData("", ": Connexion à http://www1.school.example/")>
    <InlineData("/u ", ": Erreur: OnAfterUninstall")>
    Public Sub InstallUtilRunsTheInstallerThatWritesTheEventLog(switch As String, message As String)
        Dim log = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' The switch is empty to install or "/u " to uninstall; its trailing space separates it
        ' from the assembly name.
        Dim host As New ProcessStartInfo("mono", "/usr/lib/mono/4.5/installutil.exe " & switch & "Installation.dll") With {
            .UseShellExecute = False,
            .WorkingDirectory = Path.GetDirectoryName(GetType(Installation.InstallerHDSerialNumber).Assembly.Location)}
        ' Without DISPLAY the child process has no X display on which to show windows.
        host.EnvironmentVariables.Remove("DISPLAY")
        host.EnvironmentVariables("MONO_EVENTLOG_TYPE") = "local:" & log
        Process.Start(host).WaitForExit()
        ' Each entry is one .log file under the Application folder of the local store.
        Dim entries = Directory.GetFiles(Path.Combine(log, "Application"), "*.log").Select(Function(f) File.ReadAllText(f))
        Assert.Contains(entries, Function(e) e.Contains("Source: DORDETEC HDSerialNumber") AndAlso e.Contains(": Connexion à http://www1.school.example/"))
        ' For the empty switch this repeats the previous check, so only the uninstall row checks a
        ' second message.
        Assert.Contains(entries, Function(e) e.Contains("Source: DORDETEC HDSerialNumber") AndAlso e.Contains(message))
    End Sub
End Class
