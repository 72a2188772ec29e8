''' <summary>
''' Declares the main window class; this part of it adds no members.
''' </summary>
Public Class FormPrincipalePreInstallation

End Class
