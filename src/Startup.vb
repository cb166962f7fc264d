' Blocks a second running copy, then shows the main form as a modal dialog.
Option Strict On
Option Explicit On 
Imports System.Windows.Forms
Imports System.Diagnostics

Module Startup

    Public Sub main()
        Dim CurrentProc As String = Process.GetCurrentProcess.ProcessName()

        ' The list includes this process, so one match gives an upper bound of 0, and any higher
        ' value means another copy is running.
        If UBound(Process.GetProcessesByName(CurrentProc)) > 0 Then

            MessageBox.Show("An instance of " & CurrentProc & " is already running", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Application.Exit()

        Else

            Dim MainWin As New FrmMain

            ' Starting the Application
            If MainWin.ShowDialog() = DialogResult.Abort Then

                MainWin.Dispose()      ' Quit the App
                Application.DoEvents() ' Release the Message Queue
                Application.Exit()     ' Release the Resources

            End If

        End If

    End Sub

End Module
