' Runs the application's startup sequence behind a splash screen. Load fills the labels from
' assembly info, does a one-time settings upgrade, makes sure the image folder and database file
' exist, then starts a background worker that probes SQL Server. When the worker finishes, the
' completion handler runs on the UI thread. It derives this machine's registration code and
' expected serial, builds web links, settles registration, optionally checks for updates, brings
' the database schema up to date and shows the main form. The schema pass records in boolean
' fields which columns it just added, so matching backfills run once. Closing is blocked until
' that sequence ends.
Option Explicit On

Imports System.ComponentModel
Imports System.Management
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Public Class frmSplash
    ''' <summary>
    ''' Read by FormClosing; it stays False until the completion handler has shown the main form, so
    ''' the splash cannot be dismissed while startup is still running.
    ''' </summary>
    Dim AllowClose As Boolean = False
    ''' <summary>
    ''' DoWork runs the SQL probe off the UI thread; both handlers are attached in Load before
    ''' RunWorkerAsync is called.
    ''' </summary>
    Dim wrkDeploy As New BackgroundWorker

    ''' <summary>
    ''' These flags are set by sCheckForColumn only when an ALTER TABLE adding that exact column
    ''' succeeds, and sTableUpdates reads them afterwards to run the matching backfill. They start
    ''' False on every launch, so a column that already exists leaves its flag False and its
    ''' backfill is skipped.
    ''' </summary>
    Dim CheckOutTableUpdatedItemInfo As Boolean = False
    Dim CheckOutTableUpdatedCost As Boolean = False
    Dim CheckOutTableUpdatedCheckInDate As Boolean = False
    Dim CheckOutTableUpdatedQtyCheckedOut As Boolean = False
    Dim InventoryItemsTableUpdatedCost As Boolean = False
    Dim InventoryItemsTableUpdatedPermanentCheckOut As Boolean = False
    Dim InventoryItemsTableUpdatedQuantity As Boolean = False
    ''' <summary>
    ''' Written by sCheckForSQL on the worker thread and read by the completion handler; True only
    ''' when the last probe failed with a network or instance error.
    ''' </summary>
    Dim NeedSQL As Boolean = False
    ''' <summary>
    ''' Read once when the form is constructed, so Load sees the value saved by an earlier run
    ''' rather than anything set during this one.
    ''' </summary>
    Dim UpgradedSettings As Boolean = My.Settings.SettingsUpgraded 'Query if the settings upgrade has been done before
    ''' <summary>
    ''' Allows one second probe only: sCheckForSQL sets it for the user-instance and timeout cases,
    ''' and those branches require it to be False, so a repeat of either failure falls through to
    ''' the fatal branch.
    ''' </summary>
    Dim RetrySQLCheck As Boolean = False
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The synchronous file setup happens first and the worker is started last, so the SQL probe
    ''' sees a database file restored from backup.
    ''' </summary>
    Private Sub frmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set Labels from assembly
        AddHandler wrkDeploy.DoWork, AddressOf wrk_DoWork
        AddHandler wrkDeploy.RunWorkerCompleted, AddressOf wrk_RunWorkerCompleted
        lblCompanyName.Text = My.Application.Info.CompanyName
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = $"Version {My.Application.Info.Version}"
        lblCopyright.Text = My.Application.Info.Copyright

        ' The guard keeps the upgrade to the first launch whose stored settings lack the flag set
        ' in Finally.
        If UpgradedSettings = False Then
            Try
                ' Copies user settings from the previous installed version, before ImagePath is
                ' set below, since the upgrade reloads the settings. The flags in Finally are set
                ' even if this throws, so the upgrade is attempted only once.
                My.Settings.Upgrade()
            Catch ex As Exception
                'Settings could not be upgraded
            Finally
                My.Settings.AllowDeleteHistoryOption = True
                My.Settings.SettingsUpgraded = True 'This will prevent future upgrades from happening.
            End Try
        End If
        'Check to see if a useful folder structure exists in place. If not create it.
        frmMain.CurrentFolder = Application.StartupPath
        ' ImagePath is rebuilt from the current directory on every launch, replacing any stored or
        ' upgraded value.
        My.Settings.ImagePath = IO.Directory.GetCurrentDirectory & "\" & "data\images\"
        If IO.Directory.Exists(My.Settings.ImagePath) = False Then
            ' A failure to create the folder is swallowed and startup continues without it.
            Try
                IO.Directory.CreateDirectory(My.Settings.ImagePath)
            Catch ex As Exception
            End Try
        End If

        ' The live database is restored only when it is missing and a backup copy exists; an
        ' existing database file is never overwritten.
        If IO.File.Exists(IO.Directory.GetCurrentDirectory & "\" & "data\InvManDB1.mdf") = False Then
            Dim strSource As String = IO.Directory.GetCurrentDirectory & "\" & "data\Backup\InvManDB1.mdf"
            Dim strDestination As String = IO.Directory.GetCurrentDirectory & "\" & "data\InvManDB1.mdf"

            If IO.File.Exists(strSource) = True Then
                Try
                    'The file doesn't exist in the connection provided, but is found in backup. Lets just copy to the nessesary folder.
                    IO.File.Copy(strSource, strDestination)

                    Dim attribute As IO.FileAttributes
                    attribute = IO.FileAttributes.Normal
                    ' Setting Normal clears any attributes the backup file carried, such as
                    ' read-only, on the restored copy.
                    IO.File.SetAttributes(strDestination, attribute)
                Catch ex As Exception
                    ' A failed copy is reported and startup carries on, leaving the probe to meet
                    ' the missing database.
                    MsgBox(ex.Message)
                End Try
            End If
        End If
        ' After a first-run upgrade the option was just set True, so this only takes effect on
        ' later runs, where the stored option decides.
        If My.Settings.AllowDeleteHistoryOption = False Then
            My.Settings.AllowDeleteHistory = False
        End If
        wrkDeploy.RunWorkerAsync()
    End Sub
    Private Sub frmSplash_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any close request, including one from the user, is cancelled until AllowClose is set.
        If AllowClose = False Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Order matters here: sCheckForNews must run first because the buy link and the serial
    ''' comparison both use the values it stores on frmMain.
    ''' </summary>
    Private Sub wrk_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        If NeedSQL = True Then
            ' The dialog is modal; startup continues afterwards whatever the user does in it.
            frmSQLServNotInstalled.ShowDialog(Me)
        End If
        sCheckForNews()
        sGenerateProjectWebLinks()
        If IO.File.Exists(Application.StartupPath & "\RegInfo.xml") Then
            ' Values loaded from RegInfo.xml are saved into My.Settings before the serial
            ' comparison below reads My.Settings.SerialNumber.
            sLoadSettingsFromXML()
        End If
        ' A match against the serial derived for this machine marks the program registered.
        If My.Settings.SerialNumber = frmMain.SerialNumber Then 'A serial number has been provided. Update myProgram Registered boolean to true
            frmMain.Registered = True
            Try
                ' RegInfo.xml is written only when absent, so an existing file is left as it is.
                If IO.File.Exists(Application.StartupPath & "\RegInfo.xml") = False Then
                    Dim xml As New clsXML
                    xml.CreateXML(Application.StartupPath & "\RegInfo.xml", My.Settings.SerialNumber)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
        clsCheckForSpecialNews.Main()
        ' For an unregistered copy, the online options are forced off before the registration
        ' dialog is shown modally; Registered is read again below, after the dialog returns.
        If frmMain.Registered = False Then 'If the program has not been registered then make sure all the Online services are turned off.
            My.Settings.CheckForUpdatesOnLaunch = False
            My.Settings.BackupDBOnClose = False
            My.Settings.AllowDeleteHistory = False
            My.Settings.ItemUpdatePrompt = "AlwaysAsk"
            frmRegisterProduct.ShowDialog(Me)
            System.Threading.Thread.Sleep(100)
        End If
        ' Updates are checked only when both the setting is on and the program is registered; for
        ' unregistered runs the setting was just cleared anyway.
        If My.Settings.CheckForUpdatesOnLaunch And frmMain.Registered = True Then
            clsCheckForUpdate.Main()
        End If
        ' The schema is updated before the datasets are preloaded, so the preload finds any
        ' columns added on this launch.
        sTableUpdates()
        frmMain.sPreLoadDataSets()
        frmMain.Show()
        ' AllowClose must be set before Close, or FormClosing would cancel the close and the
        ' splash would stay open.
        AllowClose = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' The probe runs a second time only if the first one set RetrySQLCheck; NeedSQL ends up
    ''' reflecting whichever probe ran last.
    ''' </summary>
    Private Sub wrk_DoWork(sender As Object, e As DoWorkEventArgs) 'Running on a second thread, to prevent it from waiting for everything else to load first 
        sCheckForSQL()
        If RetrySQLCheck = True Then
            sCheckForSQL()
        End If
    End Sub
    Private Sub doWork()

    End Sub


    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Opens the site through the shell, in the default browser.
        System.Diagnostics.Process.Start("https://www.devsite.example")
    End Sub


    Private Sub lnkSellera_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSellera.LinkClicked
        System.Diagnostics.Process.Start("www.devsite.example")
    End Sub

    ''' <summary>
    ''' Builds a machine-specific registration code from WMI hardware identifiers and derives from
    ''' it the serial number that counts as valid for this machine, storing both on frmMain.
    ''' </summary>
    Private Sub sCheckForNews()
        Try
            Dim cryptoMe As New CryptographyHelper(1)
            Dim CompProc As String = ""
            Dim MBSN As String = ""
            Try 'Get the processor serial
                Dim objMOS As ManagementObjectSearcher
                Dim objMOC As ManagementObjectCollection
                objMOS = New ManagementObjectSearcher("Select * From Win32_processor")
                objMOC = objMOS.Get()
                ' If several processors are returned, the loop keeps the last one's ID.
                For Each mo As ManagementObject In objMOC
                    CompProc = mo("ProcessorID").ToString
                Next
            Catch ex As Exception
                ' The fixed value is used only when the query throws before any ID was read, for
                ' example when ProcessorID is Nothing and ToString fails. A query that returns no
                ' rows leaves CompProc empty.
                If CompProc = "" Then
                    CompProc = "AV3134ASDF5234SAS4AS4"
                End If
            End Try

            Try 'Get the Motherboard Serial
                Dim objMOS As ManagementObjectSearcher
                Dim objMOC As ManagementObjectCollection
                objMOS = New ManagementObjectSearcher("Select * From Win32_Baseboard")
                objMOC = objMOS.Get()
                ' As with the processor, the last board's serial wins, and the fixed fallback
                ' applies only after an exception.
                For Each mo As ManagementObject In objMOC
                    MBSN = mo("SerialNumber").ToString
                Next
            Catch ex As Exception
                If MBSN = "" Then
                    MBSN = ".343DTS1.F853SFMGIER."
                End If
            End Try

            ' Both hashes are taken from the same combined string, so the same hardware always
            ' yields the same code.
            Dim combine As String = CompProc & MBSN
            Dim RegCode As String = cryptoMe.GetHash(combine, 4)
            Dim SerialCode As String = cryptoMe.GetHash(combine, 2)

            ' The code is five characters of RegCode starting at index 3, then four five-character
            ' groups of SerialCode covering indices 0 to 19, joined by dashes and uppercased: 5 +
            ' 4×5 = 25 characters plus 4 dashes gives 29. RegCode needs at least 8 characters and
            ' SerialCode at least 20, or Substring throws into the outer Catch.
            frmMain.RegistrationCode = CStr(RegCode.Substring(3, 5) & "-" & SerialCode.Substring(0, 5) & "-" & SerialCode.Substring(5, 5) & "-" & SerialCode.Substring(10, 5) & "-" & SerialCode.Substring(15, 5)).ToUpper

            Dim prehash As String = "YOUR_SERIAL_KEY" 'pre has the serial
            Dim hashed As String = cryptoMe.Encrypt(frmMain.RegistrationCode, prehash)
            ' The serial takes characters 0–4 of the encrypted value, a dash, then 15 characters
            ' from index 4, so character 4 appears in both parts: 5 + 1 + 15 = 21 characters. The
            ' encrypted value needs at least 19 characters.
            frmMain.SerialNumber = CStr(hashed.Substring(0, 5) & "-" & hashed.Substring(4, 15)).ToUpper

        Catch ex As Exception
            ' Any failure here is fatal: the message is shown and End stops the whole application,
            ' since no registration values exist to continue with.
            MsgBox(ex.Message)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Must run after sCheckForNews, because the buy link embeds RegistrationCode; the affiliate
    ''' parts are cleared first and then appended to each link.
    ''' </summary>
    Private Sub sGenerateProjectWebLinks()
        frmMain.AffiliateLink = ""
        frmMain.BuyAffiliateLink = ""
        frmMain.ProjectHomepage = "https://www.productsite.example/" & frmMain.AffiliateLink
        frmMain.BuyNowLink = "https://www.productsite.example/buy/?regNum=" & frmMain.RegistrationCode & frmMain.BuyAffiliateLink
        frmMain.HelpLink = "https://www.productsite.example/help/" & frmMain.AffiliateLink
        frmMain.DownloadLink = "https://www.productsite.example/download/" & frmMain.AffiliateLink
    End Sub

    ''' <summary>
    ''' Probes for a column by selecting it; when SQL Server reports an invalid column name, the
    ''' column is added and the matching flag is set. Any other error, such as a missing table or a
    ''' failed connection, is swallowed without a message.
    ''' </summary>
    Private Sub sCheckForColumn(ByVal table As String, ByVal column As String, ByVal datatype As String, ByVal nullable As Boolean)
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            conn.Open()
            Dim myCommand As New SqlCommand("Select " & column & " FROM " & table, conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                End While
            End If
        Catch ex As Exception
            If ex.Message.Contains("Invalid column name") Then
                Try
                    ' A NOT NULL column gets a default ('' or 0), since SQL Server refuses to add
                    ' one without a default to a table that already has rows.
                    Dim strNullable As String = "NOT NULL DEFAULT " & If(datatype.StartsWith("varchar"), "''", "0")
                    If nullable = True Then
                        strNullable = "NULL"
                    End If
                    Dim myCommand As New SqlCommand("ALTER TABLE " & table & " ADD " & column & " " & datatype & " " & strNullable, conn)
                    myCommand.ExecuteNonQuery()
                    ' The flags are set only after ExecuteNonQuery succeeds; only the seven
                    ' columns listed here have flags, so additions such as ChkOutNotes or Location
                    ' trigger no backfill.
                    If table = "CheckOutInfo" Then
                        If column = "ChkOutInvItemName" Then
                            CheckOutTableUpdatedItemInfo = True
                        ElseIf column = "ChkOutInvItemCost" Then
                            CheckOutTableUpdatedCost = True
                        ElseIf column = "CheckedInDateNullable" Then
                            CheckOutTableUpdatedCheckInDate = True
                        ElseIf column = "QtyCheckedOut" Then
                            CheckOutTableUpdatedQtyCheckedOut = True
                        End If
                    ElseIf table = "InventoryItems" Then
                        If column = "InvItemCost" Then
                            InventoryItemsTableUpdatedCost = True
                        ElseIf column = "PermanentCheckOut" Then
                            InventoryItemsTableUpdatedPermanentCheckOut = True
                        ElseIf column = "Quantity" Then
                            InventoryItemsTableUpdatedQuantity = True
                        End If
                    End If
                Catch err As Exception
                    MsgBox(err.Message)
                End Try
            End If
        Finally
            ' Closing in Finally also covers the path where the ALTER TABLE failed after the
            ' connection was opened.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Re-checks every item marked CheckedOut against its CheckOutInfo rows and rewrites the flag
    ''' from what those rows show.
    ''' </summary>
    Private Sub sUpdateItemsCheckedInStatus()
        Dim conn As New SqlConnection
        Dim CommandItemCheckedIn As SqlCommand
        Try
            ' MultipleActiveResultSets lets the per-item query and the updates run on this
            ' connection while the outer reader is still open.
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Select InvItemID From InventoryItems WHERE CheckedOut = 1", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("SELECT CheckedInDate FROM CheckOutInfo WHERE ItemID = @ItemID", conn)
                    myCommand2.Parameters.AddWithValue("@ItemID", myDBdataReader("InvItemID"))
                    Dim myDBdataReader2 = myCommand2.ExecuteReader
                    Dim CheckedIn As Boolean = False
                    If myDBdataReader2.HasRows Then
                        ' The rows are read until one has a NULL CheckedInDate, so any open
                        ' checkout keeps the item out, whatever order the server returns them in.
                        While Not CheckedIn AndAlso myDBdataReader2.Read
                            CheckedIn = False
                            If IsDBNull(myDBdataReader2("CheckedInDate")) Then
                                CheckedIn = True
                            End If
                        End While
                        ' CheckedIn True here means a checkout row has a NULL CheckedInDate, and
                        ' the item keeps CheckedOut=1. Otherwise it is set to 0. Items with no
                        ' CheckOutInfo rows are not touched.
                        If CheckedIn = False Then
                            ' For example, an item whose two checkout rows both carry a check-in
                            ' date reads both rows, leaves CheckedIn False and is set to
                            ' CheckedOut=0.
                            CommandItemCheckedIn = New SqlCommand("UPDATE InventoryItems SET CheckedOut=0 WHERE InvItemID = @InvItemID", conn)
                            CommandItemCheckedIn.Parameters.AddWithValue("@InvItemID", myDBdataReader("InvItemID"))
                            CommandItemCheckedIn.ExecuteNonQuery()
                        Else
                            CommandItemCheckedIn = New SqlCommand("UPDATE InventoryItems SET CheckedOut=1 WHERE InvItemID = @InvItemID", conn)
                            CommandItemCheckedIn.Parameters.AddWithValue("@InvItemID", myDBdataReader("InvItemID"))
                            CommandItemCheckedIn.ExecuteNonQuery()
                        End If
                    End If
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs once, after ChkOutInvItemName was added, and copies each item's current name,
    ''' description and type name into all of its checkout rows.
    ''' </summary>
    Private Sub sUpdateCheckOutInfoTableItemInfo()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            ' The LEFT JOIN keeps items that have no matching type; their InventoryTypeName is
            ' NULL and is written as such.
            Dim myCommand As New SqlCommand("Select InvItemID, InvType, InvItemName, InvItemDescription, Barcode, CheckedOut, InventoryTypes.InvTypeID, InventoryTypes.InvTypeName AS InventoryTypeName From InventoryItems LEFT JOIN InventoryTypes on InventoryItems.InvType = InventoryTypes.InvTypeID", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("UPDATE CheckOutInfo SET ChkOutInvItemName=@InvItemName,ChkOutInvItemDescription=@InvItemDescription,ChkOutInvTypeName=@InventoryTypeName WHERE ItemID = @ItemID", conn)
                    With myCommand2.Parameters
                        .Add(New SqlParameter("@InvItemName", myDBdataReader("InvItemName")))
                        .Add(New SqlParameter("@InvItemDescription", myDBdataReader("InvItemDescription")))
                        .Add(New SqlParameter("@InventoryTypeName", myDBdataReader("InventoryTypeName")))
                        .Add(New SqlParameter("@ItemID", myDBdataReader("InvItemID")))
                    End With
                    Dim rowsAffected = myCommand2.ExecuteNonQuery()
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs once, after ChkOutInvItemCost was added, and sets the cost of every checkout row that
    ''' belongs to an existing item to 0.00. Rows whose ItemID matches no item are not touched.
    ''' </summary>
    Private Sub sUpdateCheckOutInfoTableCost()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Select InvItemID From InventoryItems", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("UPDATE CheckOutInfo SET ChkOutInvItemCost='0.00' WHERE ItemID = @ItemID", conn)
                    myCommand2.Parameters.AddWithValue("@ItemID", myDBdataReader("InvItemID"))
                    Dim rowsAffected = myCommand2.ExecuteNonQuery()
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Converts CheckedInDate to a nullable column in place. The values are copied into the spare
    ''' nullable column and rows holding the stored placeholder date are cleared. The old column is
    ''' then dropped and the spare one renamed into its place. The drop must come before the rename,
    ''' since the name is still taken until then. Each statement runs on its own, and if one throws,
    ''' the remaining steps are skipped and the message is shown.
    ''' </summary>
    Private Sub sUpdateCheckOutTableUpdatedCheckInDate()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("UPDATE CheckOutInfo SET CheckedInDateNullable=CheckedInDate", conn)
            Dim rowsAffected = myCommand.ExecuteNonQuery()
            myCommand = New SqlCommand("UPDATE CheckOutInfo SET CheckedInDateNullable=NULL WHERE CheckedInDateNullable='1949-12-31'", conn)
            rowsAffected = myCommand.ExecuteNonQuery()
            myCommand = New SqlCommand("ALTER TABLE CheckOutInfo DROP COLUMN CheckedInDate", conn)
            rowsAffected = myCommand.ExecuteNonQuery()
            myCommand = New SqlCommand("EXEC sp_rename 'CheckOutInfo.[CheckedInDateNullable]', 'CheckedInDate', 'COLUMN'", conn)
            rowsAffected = myCommand.ExecuteNonQuery()
            ' Re-adding the spare column means sCheckForColumn finds it on later launches, so its
            ' flag stays False and this conversion does not run again.
            myCommand = New SqlCommand("ALTER TABLE CheckOutInfo ADD CheckedInDateNullable smalldatetime NULL", conn)
            rowsAffected = myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    Private Sub sUpdateCheckOutInfoTablePermCheckOut()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Select InvItemID, InvType, InvItemName, InvItemDescription, Barcode, CheckedOut, InventoryTypes.InvTypeID, InventoryTypes.InvTypeName AS InventoryTypeName From InventoryItems LEFT JOIN InventoryTypes on InventoryItems.InvType = InventoryTypes.InvTypeID", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("UPDATE CheckOutInfo SET ChkOutPermanentCheckOut = 0 WHERE ItemID = @ItemID", conn)
                    myCommand2.Parameters.AddWithValue("@ItemID", myDBdataReader("InvItemID"))
                    Dim rowsAffected = myCommand2.ExecuteNonQuery()
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs once, after QtyCheckedOut was added as nullable, and gives every checkout row of an
    ''' existing item a quantity of 1.
    ''' </summary>
    Private Sub sUpdateCheckOutInfoTableQtyCheckedOut()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Select InvItemID, InvType, InvItemName, InvItemDescription, Barcode, CheckedOut, InventoryTypes.InvTypeID, InventoryTypes.InvTypeName AS InventoryTypeName From InventoryItems LEFT JOIN InventoryTypes on InventoryItems.InvType = InventoryTypes.InvTypeID", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("UPDATE CheckOutInfo SET QtyCheckedOut = 1 WHERE ItemID = @ItemID", conn)
                    myCommand2.Parameters.AddWithValue("@ItemID", myDBdataReader("InvItemID"))
                    Dim rowsAffected = myCommand2.ExecuteNonQuery()
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs once, after InvItemCost was added, and writes 0.00 as every item's cost.
    ''' </summary>
    Private Sub sUpdateInventoryItemsCost()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Select InvItemID From InventoryItems", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("UPDATE InventoryItems SET InvItemCost='0.00' WHERE InvItemID = @InvItemID", conn)
                    myCommand2.Parameters.AddWithValue("@InvItemID", myDBdataReader("InvItemID"))
                    Dim rowsAffected = myCommand2.ExecuteNonQuery()
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs once, after PermanentCheckOut was added, and clears the flag on every item.
    ''' </summary>
    Private Sub sUpdateInventoryItemsPermCheckOut()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Select InvItemID From InventoryItems", conn)
            Dim myDBdataReader = myCommand.ExecuteReader
            If myDBdataReader.HasRows Then
                While myDBdataReader.Read
                    Dim myCommand2 As New SqlCommand("UPDATE InventoryItems SET PermanentCheckOut = 0 WHERE InvItemID = @InvItemID", conn)
                    myCommand2.Parameters.AddWithValue("@InvItemID", myDBdataReader("InvItemID"))
                    Dim rowsAffected = myCommand2.ExecuteNonQuery()
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every launch and fills only NULL quantities: an item that is in stock gets 1 and a
    ''' checked-out item gets 0. Items whose CheckedOut is NULL match neither statement and keep a
    ''' NULL quantity.
    ''' </summary>
    Private Sub sUpdateInventoryItemsTableQuantity()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("UPDATE InventoryItems SET Quantity = '1' WHERE Quantity IS NULL AND CheckedOut = 0", conn)
            Dim rowsAffected = myCommand.ExecuteNonQuery()
            myCommand = New SqlCommand("UPDATE InventoryItems SET Quantity = '0' WHERE Quantity IS NULL AND CheckedOut = 1", conn)
            rowsAffected = myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every launch and also covers checkout rows with no matching item, which
    ''' sUpdateCheckOutInfoTableQtyCheckedOut does not reach.
    ''' </summary>
    Private Sub sUpdateCheckOutInfoQuantity()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Update CheckOutInfo SET QtyCheckedOut = '1'  WHERE QtyCheckedOut IS NULL", conn)
            Dim rowsAffected = myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every launch, before the checked-in status is reconciled; the ALTER only relaxes the
    ''' column to accept NULL.
    ''' </summary>
    Private Sub sUpdateCheckedOutDateAllowNull()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("ALTER TABLE CheckOutInfo ALTER COLUMN CheckedOutDate smalldatetime NULL", conn)
            Dim rowsAffected = myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            'Row Most likely already updated
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every launch and fills NULL checkout costs from the item's current InvItemCost
    ''' through a correlated subquery. A row with no matching item gets NULL again and stays NULL.
    ''' </summary>
    Private Sub sUpdateCheckOutInfoCost()
        Dim conn As New SqlConnection
        Try
            conn.ConnectionString = My.Settings.InvManDB1ConnectionString1 & ";MultipleActiveResultSets=True"
            conn.Open() 'Opens the SQL connection
            Dim myCommand As New SqlCommand("Update CheckOutInfo SET ChkOutInvItemCost = (SELECT InvItemCost FROM inventoryItems WHERE InventoryItems.InvItemID = CheckOutInfo.ItemID)  WHERE ChkOutInvItemCost IS NULL", conn)
            Dim rowsAffected = myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            'Row Most likely already updated
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Tests database access by filling InventoryTypes through frmTypesSet's table adapter. A
    ''' failure is classified by the text of its message, so each branch depends on the exact
    ''' wording the server returns.
    ''' </summary>
    Private Sub sCheckForSQL()
        Dim conn As New SqlConnection
        Try
            frmTypesSet.InventoryTypesTableAdapter.Fill(frmTypesSet.DataSet1.InventoryTypes)
            NeedSQL = False

        Catch ex As Exception
            If ex.Message.Contains("A network-related or instance-specific error") Then
                NeedSQL = True
            ElseIf ex.Message.Contains("Failed to generate a user instance of SQL Server") AndAlso RetrySQLCheck = False Then
                ' For a user-instance failure, the per-user SQLEXPRESS data folder is renamed to
                ' SQLEXPRESS.BAD and the retry is requested whether or not the rename worked. If
                ' the folder does not exist, no retry is requested and NeedSQL stays False.
                Dim LatestAppDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                Dim PathToSQLEXPRESS As String = LatestAppDataFolder & "\Microsoft\Microsoft SQL Server Data\SQLEXPRESS"
                Dim PathToBadSQLEXPRESS As String = LatestAppDataFolder & "\Microsoft\Microsoft SQL Server Data\SQLEXPRESS.BAD"
                If IO.Directory.Exists(PathToSQLEXPRESS) = True Then
                    Try
                        Try
                            My.Computer.FileSystem.RenameDirectory(PathToSQLEXPRESS, PathToBadSQLEXPRESS)
                        Catch s As Exception
                            MsgBox("Attempt to automatically rename your SQLEXPRESS folder located at: " & vbNewLine & PathToSQLEXPRESS & vbNewLine & "was unsuccessful. Please manually delete the folder and restart Inventory Manager", vbOKOnly, "Old version of SQLEXPRESS data found")
                        End Try
                    Finally
                        RetrySQLCheck = True
                    End Try
                End If
            ElseIf ex.Message.Contains("The timeout period elapsed") AndAlso RetrySQLCheck = False Then
                ' For a timeout, the worker waits 1.2 seconds and then requests one more probe.
                System.Threading.Thread.Sleep(1200)
                RetrySQLCheck = True
            Else
                ' Any other error, or a second user-instance or timeout failure, shows the message
                ' and ends the application.
                MsgBox(ex.Message)
                End
            End If
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' All columns are checked first, so every flag is settled before any backfill reads it. The
    ''' flagged one-time backfills come next, and the fills that run on every launch come last. For
    ''' example, on a database without InvItemCost, the column is added NOT NULL DEFAULT 0, its flag
    ''' is set, and sUpdateInventoryItemsCost writes 0.00. Only then does sUpdateCheckOutInfoCost
    ''' copy item costs into NULL checkout costs.
    ''' </summary>
    Private Sub sTableUpdates()
        sCheckForColumn("CheckOutInfo", "ChkOutInvItemName", "varchar(50)", False)
        sCheckForColumn("CheckOutInfo", "ChkOutInvItemDescription", "varchar(500)", False)
        sCheckForColumn("CheckOutInfo", "ChkOutInvTypeName", "varchar(50)", False)
        sCheckForColumn("CheckOutInfo", "ChkOutInvItemCost", "decimal(15, 2)", False)
        ' Adding this column sets the flag that triggers the CheckedInDate conversion below.
        sCheckForColumn("CheckOutInfo", "CheckedInDateNullable", "smalldatetime", True)
        sCheckForColumn("CheckOutInfo", "ChkOutNotes", "varchar(500)", True)
        sCheckForColumn("CheckOutInfo", "ChkInNotes", "varchar(500)", True)
        sCheckForColumn("CheckOutInfo", "QtyCheckedOut", "int", True)

        sCheckForColumn("InventoryItems", "InvItemCost", "decimal(15, 2)", False)
        sCheckForColumn("InventoryItems", "PermanentCheckOut", "bit", False)
        sCheckForColumn("InventoryItems", "Quantity", "int", True)
        sCheckForColumn("InventoryItems", "SerialNumber", "varchar(500)", True)
        sCheckForColumn("InventoryItems", "ModelNumber", "varchar(150)", True)
        sCheckForColumn("InventoryItems", "Location", "varchar(150)", True)

        'If the checked in date did not return NULL (before update all returned 1949-12-30 as NULL), 
        'allow nullables and set all of those blank value to NULL
        sUpdateCheckedOutDateAllowNull()
        sUpdateItemsCheckedInStatus()
        If CheckOutTableUpdatedItemInfo Then
            sUpdateCheckOutInfoTableItemInfo()
        End If
        If CheckOutTableUpdatedCost Then
            sUpdateCheckOutInfoTableCost()
        End If
        If CheckOutTableUpdatedCheckInDate Then
            sUpdateCheckOutTableUpdatedCheckInDate()
        End If
        If CheckOutTableUpdatedQtyCheckedOut Then
            sUpdateCheckOutInfoTableQtyCheckedOut()
        End If

        If InventoryItemsTableUpdatedCost Then
            sUpdateInventoryItemsCost()
        End If

        If InventoryItemsTableUpdatedPermanentCheckOut Then
            sUpdateInventoryItemsPermCheckOut()
        End If
        sUpdateInventoryItemsTableQuantity()
        sUpdateCheckOutInfoQuantity()
        sUpdateCheckOutInfoCost()
    End Sub
    ''' <summary>
    ''' Loads RegInfo.xml through clsXML and saves My.Settings. A failure shows a message and
    ''' returns False, and startup continues either way.
    ''' </summary>
    Private Function sLoadSettingsFromXML() As Boolean
        Try
            Dim clsXMLload As New clsXML()
            clsXMLload.sLoadXML(Application.StartupPath & "\RegInfo.xml")
            My.Settings.Save()
            Return True
        Catch ex As Exception
            MsgBox("Error Loading settings from XML file", vbOKOnly, "Error loading from XML")
            Return False
        End Try
    End Function
End Class
