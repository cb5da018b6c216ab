Imports InventoryManager.My

' Starts the program for the tests, as its users start it, unless its main window is open:
' frmMain shows the splash, which checks the database and shows the registration screen of an
' unregistered copy; "Later" closes it.
Friend Module Program
    Sub Start()
        If Forms.frmMain.Visible Then Return
        ' After the main window was closed, a start gets a new splash and registration screen, as
        ' a new process does (the registration screen's countdown is not reset otherwise).
        Forms.frmSplash = Nothing
        Forms.frmRegisterProduct = Nothing
        UI.Drive(Sub() Forms.frmMain.Show(),
                 UI.Step(Of frmRegisterProduct)(Sub(f) f.btnLater.PerformClick(), Function(f) f.btnLater.Enabled))
    End Sub
End Module
