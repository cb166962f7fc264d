Option Strict On
Option Explicit On
Imports System.Windows.Forms

''' <summary>
''' The main window: shows the description and the copyright, and closes with the Abort result.
''' </summary>
Public Class FrmMain
    Inherits Form

    Public Sub New()

        Me.Text = AppTitle & " " & AppVersion & AppDevStatus

        Dim Info As New Label
        Info.Dock = DockStyle.Fill
        Info.Text = AppDescription & vbCrLf & vbCrLf & AppCopyright
        Me.Controls.Add(Info)

    End Sub

    ' Startup runs its shutdown steps on the Abort result alone.
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        Me.DialogResult = DialogResult.Abort

    End Sub

End Class
