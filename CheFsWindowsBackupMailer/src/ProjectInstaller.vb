Imports System.ComponentModel
Imports System.Configuration.Install
''' <summary>
''' Found by the installer through the RunInstaller attribute; registers the service under
''' LocalSystem with automatic start.
''' </summary>
Public Class ProjectInstaller

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Komponenten-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungscode nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub ChefBN_AfterInstall(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ChefBN.AfterInstall

    End Sub

    Private Sub ServiceProcessInstaller1_AfterInstall(sender As Object, e As InstallEventArgs) Handles ServiceProcessInstaller1.AfterInstall

    End Sub
End Class
