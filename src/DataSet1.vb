Imports System.Data.SqlClient

''' <summary>
''' The typed DataSet of the forms: four tables whose column order is read by position
''' (frmCheckOut reads InventoryItems 0-13, frmCheckIn reads CheckOutReportsInfo 0-15).
''' </summary>
Partial Public Class DataSet1
    Inherits DataSet

    ''' <summary>
    ''' The four tables are built once with the DataSet and never replaced, so each property below
    ''' hands out the same instance that sits in Tables, and a table adapter that fills it fills the
    ''' DataSet's own table.
    ''' </summary>
    Private ReadOnly tableInventoryTypes As New InventoryTypesDataTable
    Private ReadOnly tableInventoryItems As New InventoryItemsDataTable
    Private ReadOnly tableCheckOutInfo As New CheckOutInfoDataTable
    Private ReadOnly tableCheckOutReportsInfo As New CheckOutReportsInfoDataTable

    ''' <summary>
    ''' Tables are added in this order, so Tables(0) to Tables(3) are InventoryTypes,
    ''' InventoryItems, CheckOutInfo and CheckOutReportsInfo; each table takes its name from its own
    ''' constructor, and Tables refuses a second table with the same name.
    ''' </summary>
    Public Sub New()
        DataSetName = "DataSet1"
        Tables.Add(tableInventoryTypes)
        Tables.Add(tableInventoryItems)
        Tables.Add(tableCheckOutInfo)
        Tables.Add(tableCheckOutReportsInfo)
    End Sub

    ''' <summary>
    ''' Each property returns its field, so repeated calls give the same table rather than a new
    ''' one.
    ''' </summary>
    Public ReadOnly Property InventoryTypes As InventoryTypesDataTable
        Get
            Return tableInventoryTypes
        End Get
    End Property

    Public ReadOnly Property InventoryItems As InventoryItemsDataTable
        Get
            Return tableInventoryItems
        End Get
    End Property

    Public ReadOnly Property CheckOutInfo As CheckOutInfoDataTable
        Get
            Return tableCheckOutInfo
        End Get
    End Property

    Public ReadOnly Property CheckOutReportsInfo As CheckOutReportsInfoDataTable
        Get
            Return tableCheckOutReportsInfo
        End Get
    End Property

    ' The first column of every table is its key, numbered by the database.
    Private Shared Sub AddKey(table As DataTable, name As String)
        ' Columns.Add both creates the column and appends it, so the key is column 0 because every
        ' table constructor here calls AddKey before any AddColumn.
        Dim col As DataColumn = table.Columns.Add(name, GetType(Integer))
        col.AutoIncrement = True
        ' Seed -1 and step -1 number rows added in memory -1, -2, -3 and so on, which keeps them
        ' apart from keys loaded from the database as long as those are positive.
        col.AutoIncrementSeed = -1
        col.AutoIncrementStep = -1
        col.AllowDBNull = False
        ' ReadOnly stops the key from being changed on a row already in the table.
        col.ReadOnly = True
        ' The primary key enforces unique keys and lets a fill with ClearBeforeFill off refresh
        ' the row with the same key instead of adding a second one.
        table.PrimaryKey = New DataColumn() {col}
    End Sub

    ' Columns filled by a join or subquery are read-only.
    Private Shared Sub AddColumn(table As DataTable, name As String, type As Type, allowDBNull As Boolean, Optional [readOnly] As Boolean = False)
        ' Columns are appended in call order, and that order is the ordinal position other forms
        ' read, so inserting or moving a call shifts every later index.
        Dim col As DataColumn = table.Columns.Add(name, type)
        ' With allowDBNull False a row holding DBNull in this column is refused, which is what
        ' lets a row property cast such a column without checking for DBNull.
        col.AllowDBNull = allowDBNull
        col.ReadOnly = [readOnly]
    End Sub

    ''' <summary>
    ''' The lookup table of inventory types: key InvTypeID at position 0, then name at 1 and
    ''' description at 2, neither of which may be DBNull.
    ''' </summary>
    Public Class InventoryTypesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("InventoryTypes")
            AddKey(Me, "InvTypeID")
            AddColumn(Me, "InvTypeName", GetType(String), False)
            AddColumn(Me, "InvTypeDescription", GetType(String), False)
        End Sub

        ''' <summary>
        ''' Count and Item give typed access without going through Rows; an index outside 0 to Count
        ''' - 1 throws from Rows.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As InventoryTypesRow
            Get
                ' The cast succeeds because NewRowFromBuilder makes every row of this table an
                ' InventoryTypesRow.
                Return CType(Rows(index), InventoryTypesRow)
            End Get
        End Property

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, including rows from NewRow and from a
        ''' fill, so each row is built as the typed class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New InventoryTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            ' Reports InventoryTypesRow as the row class, matching what NewRowFromBuilder builds.
            Return GetType(InventoryTypesRow)
        End Function
    End Class

    Public Class InventoryTypesRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, so rows are made through the table's NewRowFromBuilder and not from outside the
        ''' assembly.
        ''' </summary>
        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property InvTypeName As String
            Get
                ' CStr throws on DBNull; InvTypeName is declared not null, so rows that made it
                ' into the table hold a string here.
                Return CStr(Me("InvTypeName"))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Item rows, 16 columns: 0 InvItemID, 1 InvType, 2 InvItemName, 3 InvItemDescription, 4
    ''' InventoryTypeName, 5 CheckedOut, 6 Barcode, 7 InvItemCost, 8 PermanentCheckOut, 9
    ''' CheckedOutTo, 10 ChkOutNotes, 11 Quantity, 12 QtyOut, 13 SerialNumber, 14 ModelNumber, 15
    ''' Location.
    ''' </summary>
    Public Class InventoryItemsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("InventoryItems")
            AddKey(Me, "InvItemID")
            AddColumn(Me, "InvType", GetType(Integer), False)
            AddColumn(Me, "InvItemName", GetType(String), False)
            AddColumn(Me, "InvItemDescription", GetType(String), False)
            ' Read-only and nullable because the value comes from the join to InventoryTypes and
            ' is not stored with the item, so it cannot be written back through this table.
            AddColumn(Me, "InventoryTypeName", GetType(String), True, True)
            AddColumn(Me, "CheckedOut", GetType(Boolean), False)
            AddColumn(Me, "Barcode", GetType(String), False)
            AddColumn(Me, "InvItemCost", GetType(Decimal), False)
            AddColumn(Me, "PermanentCheckOut", GetType(Boolean), False)
            ' CheckedOutTo and ChkOutNotes are DBNull for an item with no open check out, since
            ' the join then finds no record.
            AddColumn(Me, "CheckedOutTo", GetType(String), True, True)
            AddColumn(Me, "ChkOutNotes", GetType(String), True, True)
            AddColumn(Me, "Quantity", GetType(Integer), True)
            ' QtyOut is a SUM over open records, which SQL gives as NULL, not 0, when there are
            ' none, so DBNull here means nothing is out.
            AddColumn(Me, "QtyOut", GetType(Integer), True, True)
            AddColumn(Me, "SerialNumber", GetType(String), True)
            AddColumn(Me, "ModelNumber", GetType(String), True)
            AddColumn(Me, "Location", GetType(String), True)
        End Sub
    End Class

    ''' <summary>
    ''' Mirrors the stored check out records, 12 columns from CheckOutID at 0 to QtyCheckedOut at
    ''' 11, with the item's name, description, type name and cost copied in at 5 to 8.
    ''' </summary>
    Public Class CheckOutInfoDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("CheckOutInfo")
            AddKey(Me, "CheckOutID")
            AddColumn(Me, "ItemID", GetType(Integer), False)
            AddColumn(Me, "CheckedOutTo", GetType(String), False)
            AddColumn(Me, "CheckedOutDate", GetType(Date), True)
            ' A DBNull CheckedInDate marks a record as still open; the item query and
            ' FillByCheckedOut select on exactly that.
            AddColumn(Me, "CheckedInDate", GetType(Date), True)
            AddColumn(Me, "ChkOutInvItemName", GetType(String), False)
            AddColumn(Me, "ChkOutInvItemDescription", GetType(String), False)
            AddColumn(Me, "ChkOutInvTypeName", GetType(String), False)
            AddColumn(Me, "ChkOutInvItemCost", GetType(Decimal), False)
            AddColumn(Me, "ChkOutNotes", GetType(String), True)
            AddColumn(Me, "ChkInNotes", GetType(String), True)
            AddColumn(Me, "QtyCheckedOut", GetType(Integer), True)
        End Sub
    End Class

    ''' <summary>CheckOutInfo LEFT JOIN InventoryItems; the item's columns are DBNull when the item is gone.</summary>
    Public Class CheckOutReportsInfoDataTable
        Inherits DataTable

        ''' <summary>
        ''' The first nine columns (0 to 8) match CheckOutInfo; PermanentCheckOut 9, Barcode 10,
        ''' InvType 11 and SerialNumber 15 come from the item, and the record's own notes and
        ''' quantity sit at 12, 13 and 14.
        ''' </summary>
        Public Sub New()
            MyBase.New("CheckOutReportsInfo")
            AddKey(Me, "CheckOutID")
            AddColumn(Me, "ItemID", GetType(Integer), False)
            AddColumn(Me, "CheckedOutTo", GetType(String), False)
            AddColumn(Me, "CheckedOutDate", GetType(Date), True)
            AddColumn(Me, "CheckedInDate", GetType(Date), True)
            AddColumn(Me, "ChkOutInvItemName", GetType(String), False)
            AddColumn(Me, "ChkOutInvItemDescription", GetType(String), False)
            AddColumn(Me, "ChkOutInvTypeName", GetType(String), False)
            AddColumn(Me, "ChkOutInvItemCost", GetType(Decimal), False)
            ' The item's columns are nullable and read-only because they are not stored in
            ' CheckOutInfo and the join can find no item.
            AddColumn(Me, "PermanentCheckOut", GetType(Boolean), True, True)
            AddColumn(Me, "Barcode", GetType(String), True, True)
            AddColumn(Me, "InvType", GetType(Integer), True, True)
            AddColumn(Me, "ChkOutNotes", GetType(String), True)
            AddColumn(Me, "ChkInNotes", GetType(String), True)
            AddColumn(Me, "QtyCheckedOut", GetType(Integer), True)
            AddColumn(Me, "SerialNumber", GetType(String), True, True)
        End Sub
    End Class
End Class

Namespace DataSet1TableAdapters

    ''' <summary>
    ''' Runs one statement of a table adapter on its own connection. Arguments are name/value pairs;
    ''' Nothing goes in as NULL. SqlExceptions pass through unchanged (frmSplash sorts them by message).
    ''' </summary>
    Friend Module AdapterCommand
        ''' <summary>
        ''' Each call builds its own connection from the InvManDB1ConnectionString1 setting plus its
        ''' own command, and the Using block disposes both when work returns or throws, so nothing
        ''' stays open between calls and no transaction spans two calls.
        ''' </summary>
        Private Function Run(sql As String, args() As Object, work As Func(Of SqlCommand, Object)) As Object
            Using conn As New SqlConnection(My.Settings.InvManDB1ConnectionString1), cmd As New SqlCommand(sql, conn)
                ' args alternates name and value, so the loop steps by two: for "@A", 1, "@B", 2
                ' it runs with i = 0 and i = 2; an odd count throws IndexOutOfRangeException at
                ' args(i + 1).
                For i As Integer = 0 To args.Length - 1 Step 2
                    ' A Nullable with no value boxes to Nothing, so a Quantity of Nothing reaches
                    ' the database as NULL; AddWithValue takes the parameter type from the value.
                    cmd.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
                Next
                ' ExecuteNonQuery and ExecuteScalar need an open connection; Fill accepts one and
                ' leaves it open, so closing is left to the Using block.
                conn.Open()
                Return work(cmd)
            End Using
        End Function

        Friend Function RunFill(table As DataTable, clearBeforeFill As Boolean, sql As String, ParamArray args() As Object) As Integer
            ' Without clearing, rows whose key matches are refreshed and rows no longer in the
            ' database stay in the table.
            If clearBeforeFill Then table.Clear()
            ' The result is Fill's count of rows added or refreshed.
            Return CInt(Run(sql, args, Function(cmd) New SqlDataAdapter(cmd).Fill(table)))
        End Function

        Friend Function RunNonQuery(sql As String, ParamArray args() As Object) As Integer
            ' Returns the rows affected; for the updates and deletes that match on original
            ' values, 0 means no row matched and is not raised as an error.
            Return CInt(Run(sql, args, Function(cmd) cmd.ExecuteNonQuery()))
        End Function

        ' DBNull and an empty result give Nothing.
        Friend Function RunScalarInteger(sql As String, ParamArray args() As Object) As Integer?
            ' SUM over no rows is one row holding NULL and so arrives as DBNull, while a query
            ' with no row at all arrives as Nothing.
            Dim value As Object = Run(sql, args, Function(cmd) cmd.ExecuteScalar())
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Return CInt(value)
        End Function
    End Module

    ''' <summary>
    ''' Reads and writes InventoryTypes one statement at a time; a DataSet1 table is touched only
    ''' when passed to Fill or returned by GetDataByID.
    ''' </summary>
    Public Class InventoryTypesTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Kept without WHERE or ORDER BY so each query appends its own.
        ''' </summary>
        Private Const SelectTypes As String = "SELECT InvTypeID, InvTypeName, InvTypeDescription FROM InventoryTypes"

        ''' <summary>
        ''' Used only by Fill; GetDataByID always fills a fresh table.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(dataTable As DataSet1.InventoryTypesDataTable) As Integer
            Return RunFill(dataTable, ClearBeforeFill, SelectTypes & " ORDER BY InvTypeID")
        End Function

        Public Function GetDataByID(InvTypeID As Integer) As DataSet1.InventoryTypesDataTable
            Dim dataTable As New DataSet1.InventoryTypesDataTable
            ' Returns an empty table when no type has that ID.
            RunFill(dataTable, True, SelectTypes & " WHERE (InvTypeID = @InvTypeID)", "@InvTypeID", InvTypeID)
            Return dataTable
        End Function

        Public Function Insert(InvTypeName As String, InvTypeDescription As String) As Integer
            ' Returns the rows affected, 1 on success; InvTypeID is left to the database and the
            ' new value is not returned.
            Return RunNonQuery("INSERT INTO InventoryTypes (InvTypeName, InvTypeDescription) VALUES (@InvTypeName, @InvTypeDescription)",
                               "@InvTypeName", InvTypeName, "@InvTypeDescription", InvTypeDescription)
        End Function

        ' Optimistic: the row changes only if it still holds the original values. InvTypeID is the key of
        ' the generated refresh query, which the callers do not need (they fill the table again).
        Public Function Update(InvTypeName As String, InvTypeDescription As String, Original_InvTypeID As Integer, Original_InvTypeName As String, Original_InvTypeDescription As String, InvTypeID As Integer) As Integer
            ' If the name or description was changed meanwhile, or the row removed, the WHERE
            ' matches nothing and the result is 0 rather than an exception.
            Return RunNonQuery("UPDATE InventoryTypes SET InvTypeName = @InvTypeName, InvTypeDescription = @InvTypeDescription " &
                               "WHERE (InvTypeID = @Original_InvTypeID AND InvTypeName = @Original_InvTypeName AND InvTypeDescription = @Original_InvTypeDescription)",
                               "@InvTypeName", InvTypeName, "@InvTypeDescription", InvTypeDescription, "@Original_InvTypeID", Original_InvTypeID,
                               "@Original_InvTypeName", Original_InvTypeName, "@Original_InvTypeDescription", Original_InvTypeDescription)
        End Function

        Public Function Delete(Original_InvTypeID As Integer, Original_InvTypeName As String, Original_InvTypeDescription As String) As Integer
            ' Removes the type only while it still holds the given values; 0 rows means it was
            ' changed or is already gone.
            Return RunNonQuery("DELETE FROM InventoryTypes WHERE (InvTypeID = @Original_InvTypeID AND InvTypeName = @Original_InvTypeName AND InvTypeDescription = @Original_InvTypeDescription)",
                               "@Original_InvTypeID", Original_InvTypeID, "@Original_InvTypeName", Original_InvTypeName, "@Original_InvTypeDescription", Original_InvTypeDescription)
        End Function
    End Class

    ''' <summary>
    ''' Reads items with their type name and open check out data joined in, and writes item fields
    ''' by key.
    ''' </summary>
    Public Class InventoryItemsTableAdapter
        Inherits System.ComponentModel.Component

        ' CheckedOutTo and ChkOutNotes come from the item's latest open check out, QtyOut is the sum of
        ' its open check outs, InventoryTypeName is DBNull for an item whose type is gone.
        Private Const SelectItems As String =
            "SELECT i.InvItemID, i.InvType, i.InvItemName, i.InvItemDescription, t.InvTypeName AS InventoryTypeName, i.CheckedOut, i.Barcode, " &
            "i.InvItemCost, i.PermanentCheckOut, c.CheckedOutTo, c.ChkOutNotes, i.Quantity, " &
            "(SELECT SUM(q.QtyCheckedOut) FROM CheckOutInfo q WHERE q.ItemID = i.InvItemID AND q.CheckedInDate IS NULL) AS QtyOut, " &
            "i.SerialNumber, i.ModelNumber, i.Location " &
            "FROM InventoryItems i LEFT OUTER JOIN InventoryTypes t ON i.InvType = t.InvTypeID " &
            "LEFT OUTER JOIN CheckOutInfo c ON c.CheckOutID = (SELECT MAX(o.CheckOutID) FROM CheckOutInfo o WHERE o.ItemID = i.InvItemID AND o.CheckedInDate IS NULL)"

        ''' <summary>
        ''' Shared by Fill and FillOrderByName.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(dataTable As DataSet1.InventoryItemsDataTable) As Integer
            Return RunFill(dataTable, ClearBeforeFill, SelectItems & " ORDER BY i.InvItemID")
        End Function

        Public Function FillOrderByName(dataTable As DataSet1.InventoryItemsDataTable) As Integer
            ' Same columns as Fill, so column positions are unchanged; only the row order differs.
            Return RunFill(dataTable, ClearBeforeFill, SelectItems & " ORDER BY i.InvItemName")
        End Function

        ' Returns the new InvItemID (the item's picture files are named after it).
        Public Function InsertReturnID(InvType As Integer, InvItemName As String, InvItemDescription As String, Barcode As String, CheckedOut As Boolean, InvItemCost As Decimal, PermanentCheckOut As Boolean, Quantity As Integer?, SerialNumber As String, ModelNumber As String, Location As String) As Integer?
            ' Both statements go in one command, so SCOPE_IDENTITY returns the key made by this
            ' INSERT; the CAST gives an int, and Nothing comes back if no identity was produced.
            Return RunScalarInteger("INSERT INTO InventoryItems (InvType, InvItemName, InvItemDescription, Barcode, CheckedOut, InvItemCost, PermanentCheckOut, Quantity, SerialNumber, ModelNumber, Location) " &
                                    "VALUES (@InvType, @InvItemName, @InvItemDescription, @Barcode, @CheckedOut, @InvItemCost, @PermanentCheckOut, @Quantity, @SerialNumber, @ModelNumber, @Location); " &
                                    "SELECT CAST(SCOPE_IDENTITY() AS int)",
                                    "@InvType", InvType, "@InvItemName", InvItemName, "@InvItemDescription", InvItemDescription, "@Barcode", Barcode,
                                    "@CheckedOut", CheckedOut, "@InvItemCost", InvItemCost, "@PermanentCheckOut", PermanentCheckOut, "@Quantity", Quantity,
                                    "@SerialNumber", SerialNumber, "@ModelNumber", ModelNumber, "@Location", Location)
        End Function

        Public Function UpdateQuery(InvType As Integer, InvItemName As String, InvItemDescription As String, Barcode As String, CheckedOut As Boolean, InvItemCost As Decimal, PermanentCheckOut As Boolean, Quantity As Integer?, SerialNumber As String, ModelNumber As String, Location As String, Original_InvItemID As Integer) As Integer
            ' Matches by key alone, so unlike the type updates it overwrites whatever is stored; a
            ' result of 0 means no item has that ID.
            Return RunNonQuery("UPDATE InventoryItems SET InvType = @InvType, InvItemName = @InvItemName, InvItemDescription = @InvItemDescription, Barcode = @Barcode, " &
                               "CheckedOut = @CheckedOut, InvItemCost = @InvItemCost, PermanentCheckOut = @PermanentCheckOut, Quantity = @Quantity, " &
                               "SerialNumber = @SerialNumber, ModelNumber = @ModelNumber, Location = @Location WHERE (InvItemID = @Original_InvItemID)",
                               "@InvType", InvType, "@InvItemName", InvItemName, "@InvItemDescription", InvItemDescription, "@Barcode", Barcode,
                               "@CheckedOut", CheckedOut, "@InvItemCost", InvItemCost, "@PermanentCheckOut", PermanentCheckOut, "@Quantity", Quantity,
                               "@SerialNumber", SerialNumber, "@ModelNumber", ModelNumber, "@Location", Location, "@Original_InvItemID", Original_InvItemID)
        End Function

        ' The item's quantity on hand, as stored now.
        Public Function SumQtyByID(InvItemID As Integer) As Integer?
            ' With one matching row the SUM is its Quantity; a NULL Quantity and an unknown ID
            ' both come back as Nothing.
            Return RunScalarInteger("SELECT SUM(Quantity) FROM InventoryItems WHERE (InvItemID = @InvItemID)", "@InvItemID", InvItemID)
        End Function

        Public Function UpdateQtyByID(Quantity As Integer?, Original_InvItemID As Integer) As Integer
            ' Nothing stores NULL; every other item column is left as it is.
            Return RunNonQuery("UPDATE InventoryItems SET Quantity = @Quantity WHERE (InvItemID = @Original_InvItemID)",
                               "@Quantity", Quantity, "@Original_InvItemID", Original_InvItemID)
        End Function

        Public Function UpdateCheckedOutStatus(CheckedOut As Boolean, Original_InvItemID As Integer) As Integer
            ' Changes only the CheckedOut flag.
            Return RunNonQuery("UPDATE InventoryItems SET CheckedOut = @CheckedOut WHERE (InvItemID = @Original_InvItemID)",
                               "@CheckedOut", CheckedOut, "@Original_InvItemID", Original_InvItemID)
        End Function

        Public Function UpdateQtyAdd(CheckedOut As Boolean, Quantity As Integer?, Original_InvItemID As Integer) As Integer
            ' Sets the flag and the quantity in one statement, so both change together.
            Return RunNonQuery("UPDATE InventoryItems SET CheckedOut = @CheckedOut, Quantity = @Quantity WHERE (InvItemID = @Original_InvItemID)",
                               "@CheckedOut", CheckedOut, "@Quantity", Quantity, "@Original_InvItemID", Original_InvItemID)
        End Function
    End Class

    ''' <summary>
    ''' Writes check out records one statement at a time; whether a record is open is decided by
    ''' CheckedInDate alone.
    ''' </summary>
    Public Class CheckOutInfoTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(dataTable As DataSet1.CheckOutInfoDataTable) As Integer
            ' Fills all records, open and closed, by ascending CheckOutID.
            Return RunFill(dataTable, ClearBeforeFill,
                           "SELECT CheckOutID, ItemID, CheckedOutTo, CheckedOutDate, CheckedInDate, ChkOutInvItemName, ChkOutInvItemDescription, " &
                           "ChkOutInvTypeName, ChkOutInvItemCost, ChkOutNotes, ChkInNotes, QtyCheckedOut FROM CheckOutInfo ORDER BY CheckOutID")
        End Function

        Public Function Insert(ItemID As Integer, CheckedOutTo As String, CheckedOutDate As Date?, CheckedInDate As Date?, ChkOutInvItemName As String, ChkOutInvItemDescription As String, ChkOutInvTypeName As String, ChkOutInvItemCost As Decimal, ChkOutNotes As String, ChkInNotes As String, QtyCheckedOut As Integer?) As Integer
            ' Name, description, type name and cost are stored as passed, so the record keeps them
            ' when the item later changes; a CheckedInDate of Nothing stores NULL and leaves the
            ' record open.
            Return RunNonQuery("INSERT INTO CheckOutInfo (ItemID, CheckedOutTo, CheckedOutDate, CheckedInDate, ChkOutInvItemName, ChkOutInvItemDescription, ChkOutInvTypeName, ChkOutInvItemCost, ChkOutNotes, ChkInNotes, QtyCheckedOut) " &
                               "VALUES (@ItemID, @CheckedOutTo, @CheckedOutDate, @CheckedInDate, @ChkOutInvItemName, @ChkOutInvItemDescription, @ChkOutInvTypeName, @ChkOutInvItemCost, @ChkOutNotes, @ChkInNotes, @QtyCheckedOut)",
                               "@ItemID", ItemID, "@CheckedOutTo", CheckedOutTo, "@CheckedOutDate", CheckedOutDate, "@CheckedInDate", CheckedInDate,
                               "@ChkOutInvItemName", ChkOutInvItemName, "@ChkOutInvItemDescription", ChkOutInvItemDescription, "@ChkOutInvTypeName", ChkOutInvTypeName,
                               "@ChkOutInvItemCost", ChkOutInvItemCost, "@ChkOutNotes", ChkOutNotes, "@ChkInNotes", ChkInNotes, "@QtyCheckedOut", QtyCheckedOut)
        End Function

        ' A full return: the record is closed.
        Public Function CheckIn(CheckedInDate As Date?, ChkInNotes As String, Original_CheckOutID As Integer) As Integer
            ' Once CheckedInDate is non-null the record drops out of QtyOut, out of the latest
            ' open record joined to the item, and out of FillByCheckedOut.
            Return RunNonQuery("UPDATE CheckOutInfo SET CheckedInDate = @CheckedInDate, ChkInNotes = @ChkInNotes WHERE (CheckOutID = @Original_CheckOutID)",
                               "@CheckedInDate", CheckedInDate, "@ChkInNotes", ChkInNotes, "@Original_CheckOutID", Original_CheckOutID)
        End Function

        ' A partial return: the record stays open with the quantity still out and the note replacing the out notes.
        Public Function UpdateQtyOut(QtyCheckedOut As Integer?, ChkOutNotes As String, Original_CheckOutID As Integer) As Integer
            ' QtyCheckedOut is replaced, not reduced: with 5 out and 2 returned the caller passes
            ' 3.
            Return RunNonQuery("UPDATE CheckOutInfo SET QtyCheckedOut = @QtyCheckedOut, ChkOutNotes = @ChkOutNotes WHERE (CheckOutID = @Original_CheckOutID)",
                               "@QtyCheckedOut", QtyCheckedOut, "@ChkOutNotes", ChkOutNotes, "@Original_CheckOutID", Original_CheckOutID)
        End Function

        Public Function UpdateCheckOutNotes(ChkOutNotes As String, Original_CheckOutID As Integer) As Integer
            ' Leaves quantity and dates untouched.
            Return RunNonQuery("UPDATE CheckOutInfo SET ChkOutNotes = @ChkOutNotes WHERE (CheckOutID = @Original_CheckOutID)",
                               "@ChkOutNotes", ChkOutNotes, "@Original_CheckOutID", Original_CheckOutID)
        End Function

        Public Function DeleteByID(Original_CheckOutID As Integer) As Integer
            ' Deletes by key alone; 0 rows means no such record.
            Return RunNonQuery("DELETE FROM CheckOutInfo WHERE (CheckOutID = @Original_CheckOutID)", "@Original_CheckOutID", Original_CheckOutID)
        End Function

        ' A removal from stock (frmRemoveQty) is logged as a closed record: both dates are the removal date.
        Public Function InsertQtyAdd(ItemID As Integer, CheckedOutTo As String, CheckedOutDate As Date?, ChkOutInvItemName As String, ChkOutInvItemDescription As String, ChkOutInvTypeName As String, ChkOutNotes As String, QtyCheckedOut As Integer?, ChkOutInvItemCost As Decimal) As Integer
            ' CheckedOutDate is bound to both date parameters, so the record is closed from the
            ' start and never counts toward QtyOut or as an open check out; ChkInNotes is not in
            ' the column list.
            Return RunNonQuery("INSERT INTO CheckOutInfo (ItemID, CheckedOutTo, CheckedOutDate, CheckedInDate, ChkOutInvItemName, ChkOutInvItemDescription, ChkOutInvTypeName, ChkOutNotes, QtyCheckedOut, ChkOutInvItemCost) " &
                               "VALUES (@ItemID, @CheckedOutTo, @CheckedOutDate, @CheckedInDate, @ChkOutInvItemName, @ChkOutInvItemDescription, @ChkOutInvTypeName, @ChkOutNotes, @QtyCheckedOut, @ChkOutInvItemCost)",
                               "@ItemID", ItemID, "@CheckedOutTo", CheckedOutTo, "@CheckedOutDate", CheckedOutDate, "@CheckedInDate", CheckedOutDate,
                               "@ChkOutInvItemName", ChkOutInvItemName, "@ChkOutInvItemDescription", ChkOutInvItemDescription, "@ChkOutInvTypeName", ChkOutInvTypeName,
                               "@ChkOutNotes", ChkOutNotes, "@QtyCheckedOut", QtyCheckedOut, "@ChkOutInvItemCost", ChkOutInvItemCost)
        End Function
    End Class

    ''' <summary>
    ''' Reads check out records joined to their items; it has no write methods.
    ''' </summary>
    Public Class CheckOutReportsInfoTableAdapter
        Inherits System.ComponentModel.Component

        Private Const SelectReports As String =
            "SELECT CheckOutInfo.CheckOutID, CheckOutInfo.ItemID, CheckOutInfo.CheckedOutTo, CheckOutInfo.CheckedOutDate, CheckOutInfo.CheckedInDate, " &
            "CheckOutInfo.ChkOutInvItemName, CheckOutInfo.ChkOutInvItemDescription, CheckOutInfo.ChkOutInvTypeName, CheckOutInfo.ChkOutInvItemCost, " &
            "InventoryItems.PermanentCheckOut, InventoryItems.Barcode, InventoryItems.InvType, CheckOutInfo.ChkOutNotes, CheckOutInfo.ChkInNotes, " &
            "CheckOutInfo.QtyCheckedOut, InventoryItems.SerialNumber " &
            "FROM CheckOutInfo LEFT OUTER JOIN InventoryItems ON CheckOutInfo.ItemID = InventoryItems.InvItemID"

        ''' <summary>
        ''' Shared by both fills.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ' All history.
        Public Function Fill(dataTable As DataSet1.CheckOutReportsInfoDataTable) As Integer
            Return RunFill(dataTable, ClearBeforeFill, SelectReports & " ORDER BY CheckOutInfo.CheckOutID")
        End Function

        ' Open check outs only, permanent ones included.
        Public Function FillByCheckedOut(dataTable As DataSet1.CheckOutReportsInfoDataTable) As Integer
            ' Same columns as Fill, so positions 0 to 15 hold for both.
            Return RunFill(dataTable, ClearBeforeFill, SelectReports & " WHERE (CheckOutInfo.CheckedInDate IS NULL) ORDER BY CheckOutInfo.CheckOutID")
        End Function

        Public Function ItemIDByChkOutID(CheckOutID As Integer) As Integer?
            ' Nothing when no record has that CheckOutID or its ItemID is NULL.
            Return RunScalarInteger("SELECT ItemID FROM CheckOutInfo WHERE (CheckOutID = @CheckOutID)", "@CheckOutID", CheckOutID)
        End Function
    End Class
End Namespace
