' Shown when SQL Server is missing: it beeps on load, opens the main form's install link, and ends
' the whole application on exit or close.
Option Explicit On
Option Strict On
Public Class frmSQLServNotInstalled

    Private is64BitProcess As Boolean = (IntPtr.Size = 8)

    Private Sub frmSQLServNotInstalled_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Beep()
    End Sub
    Private Sub btnDL64_Click(sender As Object, e As EventArgs) Handles btnDL64.Click
        Me.Cursor = Cursors.WaitCursor
        Process.Start(My.Forms.frmMain.SQLInstallURL)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        End
    End Sub
    ''' <summary>
    ''' End stops the process at once, so closing this form by any means quits the program.
    ''' </summary>
    Private Sub frmSQLServNotInstalled_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        End

    End Sub
End Class
