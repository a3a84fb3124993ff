Imports System.ComponentModel
Imports System.Configuration.Install

Namespace OffLine.Installer
''' <summary>
''' Installer component that install tooling finds through RunInstaller(True); its Install, Commit
''' and Rollback overrides only defer to the base class, and after commit finishes the Committed
''' handler creates a shortcut and tells the user.
''' </summary>
<RunInstaller(True)> Public Class InstallerClass
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub MyInstaller_Committing(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committing

    End Sub

    Private Sub MyInstaller_Committed(ByVal sender As System.Object, _
        ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committed
        ' Any exception from the shortcut call or the message box is swallowed, so the Committed
        ' step still completes and the user just sees no message.
        Try
            RegoFunctions.CreateShortcutWithDefaultFolder()
            MsgBox("A shortcut to Simple Game 3 has been created on your desktop. Use it to start this program")
        Catch
        End Try
    End Sub

    Public Overrides Sub Install(savedState As System.Collections.IDictionary)
        MyBase.Install(savedState)
    End Sub

    Public Overrides Sub Commit(savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)
    End Sub

    Public Overrides Sub Rollback(savedState As System.Collections.IDictionary)
        MyBase.Rollback(savedState)
    End Sub
End Class
End Namespace
