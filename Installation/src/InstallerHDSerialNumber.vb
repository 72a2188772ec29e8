Imports System.Configuration.Install
Imports System.ComponentModel
Imports System.Diagnostics

''' <summary>
''' RunInstaller(True) lets the setup's custom actions and InstallUtil find and run this class.
''' </summary>
<RunInstaller(True)> Public Class InstallerHDSerialNumber
    Inherits System.Configuration.Install.Installer

#Region " Windows Form Designer generated code "

    'Installer überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.EventLogHDSerialNumberInstaller = New System.Diagnostics.EventLog()
        CType(Me.EventLogHDSerialNumberInstaller, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'EventLogHDSerialNumberInstaller
        '
        Me.EventLogHDSerialNumberInstaller.Log = "Application"
        Me.EventLogHDSerialNumberInstaller.Source = "DORDETEC HDSerialNumber"
        CType(Me.EventLogHDSerialNumberInstaller, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents EventLogHDSerialNumberInstaller As System.Diagnostics.EventLog

#End Region

    ''' <summary>
    ''' The same address goes into the log entry and is opened in the browser.
    ''' </summary>
    Const SITE_WEB As String = "http://www1.school.example/"
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnAfterInstall(ByVal savedState As IDictionary)
        ' The base call stays outside the Try, so errors from AfterInstall handlers reach the
        ' installer instead of the message box.
        MyBase.OnAfterInstall(savedState)
        Try
            ' If the source is not registered yet, WriteEntry tries to create it; if that fails,
            ' the browser is not opened.
            EventLogHDSerialNumberInstaller.WriteEntry(My.Application.Info.ProductName & ": " & "Connexion à " & SITE_WEB)
            ' The URL is opened through the shell's default browser association.
            System.Diagnostics.Process.Start(SITE_WEB)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show("Erreur OnAfterInstall" & ex.ToString, "DORDETEC HDSerialNumber Installation", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Protected Overrides Sub OnAfterUninstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.OnAfterUninstall(savedState)
        Try
            EventLogHDSerialNumberInstaller.WriteEntry(My.Application.Info.ProductName & ": " & "Connexion à " & SITE_WEB)
            System.Diagnostics.Process.Start(SITE_WEB)

        Catch ex As System.Exception
            ' When the log itself failed, writing to it again would hide the message box.
            Try
                EventLogHDSerialNumberInstaller.WriteEntry(My.Application.Info.ProductName & ": " & "Erreur: OnAfterUninstall")
            Catch
            End Try
            System.Windows.Forms.MessageBox.Show("Erreur OnAfterUninstall" & ex.ToString, "DORDETEC HDSerialNumber Installation", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
