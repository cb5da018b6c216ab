Imports System.Data.SqlClient
Imports InventoryManager.My

' The tests' own look at the database that the program uses (through the SQL Server stand-in).
Friend Module Db
    ' Empties the three tables, so that each test starts from a known state.
    Sub Reset()
        Exec("DELETE FROM CheckOutInfo; DELETE FROM InventoryItems; DELETE FROM InventoryTypes")
    End Sub

    Function Exec(sql As String, ParamArray values() As Object) As Integer
        Using conn As New SqlConnection(MySettings.Default.InvManDB1ConnectionString1), cmd As New SqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            conn.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using conn As New SqlConnection(MySettings.Default.InvManDB1ConnectionString1), cmd As New SqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Adds a type and returns its id.
    Function AddType(name As String) As Integer
        Return CInt(Scalar("INSERT INTO InventoryTypes (InvTypeName, InvTypeDescription) VALUES (@p0, ''); SELECT CAST(SCOPE_IDENTITY() AS int)", name))
    End Function

    ' Adds an item of the type with the quantity on hand and returns its id.
    Function AddItem(typeID As Integer, name As String, quantity As Integer, Optional barcode As String = "") As Integer
        Return CInt(Scalar("INSERT INTO InventoryItems (InvType, InvItemName, InvItemDescription, Barcode, CheckedOut, InvItemCost, PermanentCheckOut, Quantity) VALUES (@p0, @p1, 'desc', @p2, 0, 2.5, 0, @p3); SELECT CAST(SCOPE_IDENTITY() AS int)", typeID, name, barcode, quantity))
    End Function
End Module
