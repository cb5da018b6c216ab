' Main window of the program. Its load handler styles the menu and shows a splash screen before
' the window appears. Its buttons and menu items open other forms as modal dialogs owned by this
' window, and some of them show a wait cursor while the dialog is open. Closing asks for
' confirmation unless a setting suppresses it; once closed, the window may start an external
' backup program and then disposes the default form instances. The public fields hold registration
' state, the data folder and links, of which ProjectHomepage is opened by a menu item.
Imports System.Windows.Forms
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Management


Public Class frmMain

    Public RegistrationCode As String = ""
    Public SerialNumber As String = ""
    ''' <summary>
    ''' Together with the BackupDBOnClose setting, this gates the backup run in frmMain_FormClosed.
    ''' </summary>
    Public Registered As Boolean = False
    Public RegisterNowPushed As Boolean = False
    ''' <summary>
    ''' Base folder for the paths built in sBackupDB. Those paths are appended with a leading
    ''' backslash, so a trailing separator here would produce a doubled one.
    ''' </summary>
    Public CurrentFolder As String
    Public ShowMultiBarcodeFoundAlert As Boolean = True

    'Affiliate Links
    Public AffiliateLink As String = ""
    Public BuyAffiliateLink As String = ""

    Public ProjectHomepage As String = ""
    Public BuyNowLink As String = ""
    Public HelpLink As String = ""
    Public DownloadLink As String = ""

    Public SQLInstallURL As String = "https://www.microsoft.com/en-us/download/details.aspx?id=55994"

    ''' <summary>
    ''' Win32 call that makes one window handle the child of another.
    ''' </summary>
    Public Declare Ansi Function SetParent Lib "User32" (ByVal hWndChild As IntPtr, ByVal hWndParent As IntPtr) As Integer


    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'style Menu Strib
        MenuStrip1.Renderer = New CustomMenuStripRenderer


        'hide Form while starting (but show designer Form)
        Me.Hide()

        'SHOW SPLASH
        frmSplash.ShowDialog()

        'style icons
        OptionsToolStripMenuItem.Image = My.Resources.Options
        CheckForUpdatesToolStripMenuItem.Image = My.Resources.Web
        AboutToolStripMenuItem.Image = My.Resources.About
        CheckForUpdatesToolStripMenuItem.Image = My.Resources.Updates
        VisitTbarecomToolStripMenuItem.Image = My.Resources.Web
        LicenseInfoToolStripMenuItem.Image = My.Resources.Registration
        ExitToolStripMenuItem.Image = My.Resources.ExitIcon
        ReportABugToolStripMenuItem.Image = My.Resources.bug
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed fires only when FormClosing was not cancelled, so a declined exit never
        ' starts a backup.
        If My.Settings.BackupDBOnClose = True And Registered = True Then
            sBackupDB()
        End If
        ' The program ends here: the forms that My.Forms kept are disposed while their owners
        ' still stand, not left to the finalizer (which crashes under Mono).
        For Each field As Reflection.FieldInfo In My.Forms.GetType().GetFields()
            ' TryCast yields Nothing for any field that is not a Form, so those fields are
            ' skipped; the main form is left out because it is the one closing.
            Dim kept As Form = TryCast(field.GetValue(My.Forms), Form)
            If kept IsNot Nothing AndAlso kept IsNot Me Then kept.Dispose()
        Next
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim resp As Microsoft.VisualBasic.MsgBoxResult
        If My.Settings.SuppressExitMessage = False Then
            resp = MsgBox("Are you sure want to exit?", vbYesNo, "Close Inventory Manager?")
            If resp = vbNo Then
                ' Cancelling keeps the window open and stops FormClosed from running.
                e.Cancel = True
            End If
        End If
    End Sub

#Region "Actual solution"


    Private Sub btnSetItems_Click(sender As Object, e As EventArgs) Handles btnSetItems.Click
        ' The wait cursor stays on this window for as long as the modal dialog is open. It is
        ' reset only after ShowDialog returns.
        Cursor = Cursors.WaitCursor
        frmItemsSet.ShowDialog(Me)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCheckItemOut_Click(sender As Object, e As EventArgs) Handles btnCheckItemOut.Click
        Cursor = Cursors.WaitCursor
        frmCheckOut.ShowDialog(Me)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCheckItemIn_Click(sender As Object, e As EventArgs) Handles btnCheckItemIn.Click
        Cursor = Cursors.WaitCursor
        frmCheckIn.ShowDialog(Me)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCurrentlyCheckedOut_Click(sender As Object, e As EventArgs) Handles btnCurrentlyCheckedOut.Click
        Cursor = Cursors.WaitCursor
        frmCurrentlyCheckedout.ShowDialog(Me)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCheckOutHistory_Click(sender As Object, e As EventArgs) Handles btnCheckOutHistory.Click
        Cursor = Cursors.WaitCursor
        frmAllCheckOutHistory.ShowDialog(Me)
        Cursor = Cursors.Default
    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog(Me)
    End Sub

    Private Sub btnSetTypes_Click(sender As Object, e As EventArgs) Handles btnSetTypes.Click
        frmTypesSet.ShowDialog(Me)
    End Sub

    Public Shared Function isExpressInstalled() As Boolean


        ' A successful Fill is taken as proof the database is reachable. A
        ' ManagementException or a database error yields False.
        Try
            ' Uses the default instance of frmTypesSet, so a successful check also leaves that
            ' form's InventoryItems table filled. Any other exception type propagates to the
            ' caller.
            frmTypesSet.InventoryItemsTableAdapter.Fill(frmTypesSet.DataSet1.InventoryItems)
            Return True
        Catch ex As ManagementException
            Return False
        Catch ex As SqlException
            Return False
        End Try


    End Function

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        frmOptions.ShowDialog()
    End Sub

    Sub sPreLoadDataSets()
    End Sub

    Sub sBackupDB()
        Dim db1 As String = CurrentFolder & "\data\InvManDB1.mdf"
        Dim db1log As String = CurrentFolder & "\data\InvManDB1_log.ldf"
        ' Stays empty unless the BackupImages setting is on and the images folder exists. The
        ' empty value selects the command line without images below.
        Dim imagesFolder As String = ""
        If My.Settings.BackupImages = True Then
            If System.IO.Directory.Exists(CurrentFolder & "\data\images") Then
                imagesFolder = CurrentFolder & "\data\images"
            End If
        End If
        ' The name follows the pattern backup-yyyyMMdd-HHmmss.zip, so two backups started within
        ' the same second get the same file name.
        Dim zipFile As String = My.Settings.BackupFolder & "\backup" & "-" & DateTime.Now.ToString("yyyyMMdd-HHmmss") & ".zip"

        ' Each value is wrapped in double quotes so that paths containing spaces reach the backup
        ' program as single arguments. This variant adds the /folder1 and /folder1folder switches
        ' to the database and log switches.
        Dim backupAppSTR As String = CurrentFolder & "\BackupFile.exe /orig1:" & """" & db1 & """" & " /orig2:" & """" & db1log & """" & " /folder1:" & """" & imagesFolder & """" & " /folder1folder:" & """" & "images" & """" & " /zip:" & """" & zipFile & """"
        Dim backupAppSTRNOPicture As String = CurrentFolder & "\BackupFile.exe /orig1:" & """" & db1 & """" & " /orig2:" & """" & db1log & """" & " /zip:" & """" & zipFile & """"
        If imagesFolder <> "" Then
            ' Shell starts the program and returns without waiting for it, so the window finishes
            ' closing while the backup may still be running.
            Shell(backupAppSTR, AppWinStyle.MinimizedFocus)

        Else : Shell(backupAppSTRNOPicture, AppWinStyle.MinimizedFocus)
        End If

    End Sub

    Private Sub LicenseInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LicenseInfoToolStripMenuItem.Click
        frmLicenseInfo.ShowDialog()
    End Sub


    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' The flag on the options form's default instance is set before clsCheckForUpdate.Main
        ' runs.
        frmOptions.CheckNowButtonPushed = True
        Call clsCheckForUpdate.Main
    End Sub

    Private Sub VisitTbarecomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisitTbarecomToolStripMenuItem.Click
        ' Opens the link with the shell's default handler for it.
        Process.Start(ProjectHomepage)
    End Sub

    Private Sub ReportABugToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportABugToolStripMenuItem.Click

        Process.Start("http://forum.example/index.php/board,3.0.html")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        frmNewsHTML.Show()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        frmNewsHTML.ShowDialog(Me)
    End Sub
#End Region

End Class
