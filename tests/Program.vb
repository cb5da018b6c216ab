Imports InventoryManager.My

' Starts the program for the tests, as its users start it, unless its main window is open:
' frmMain shows the splash, which checks the database and shows the registration screen of an
' unregistered copy; "Later" closes it.
Friend Module Program
    Sub Start()
        If Forms.frmMain.Visible Then Return
        UI.Drive(Sub() Forms.frmMain.Show(),
                 UI.Step(Of frmRegisterProduct)(Sub(f) f.btnLater.PerformClick(), Function(f) f.btnLater.Enabled))
    End Sub
End Module
