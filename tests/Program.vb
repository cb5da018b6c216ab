Imports InventoryManager.My

' Starts the program once for the tests, as its users start it: frmMain shows the splash, which
' checks the database and shows the registration screen of an unregistered copy; "Later" closes it.
Friend Module Program
    Private started As Boolean

    Sub Start()
        If started Then Return
        started = True
        UI.Drive(Sub() Forms.frmMain.Show(),
                 UI.Step(Of frmRegisterProduct)(Sub(f) f.btnLater.PerformClick(), Function(f) f.btnLater.Enabled))
    End Sub
End Module
