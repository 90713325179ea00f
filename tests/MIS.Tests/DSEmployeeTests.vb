''' <summary>
''' Exercises the typed employee data set through xUnit facts: keyed lookup, constraint errors, null
''' flags, row events, cloning, and XML and binary round trips. Every fact calls Sample for a fresh
''' two-row set, so no fact depends on another's edits or on run order.
''' </summary>
Public Class DSEmployeeTests

    ''' <summary>
    ''' Arguments go in the order areas of interest, campus, designation, ID, mobile, photograph, as
    ''' the assertions in KeepEmployeeRecords confirm; the other facts look up IDs 1 and 2.
    ''' </summary>
    Private Shared Function Sample() As DSEmployee
        Dim ds As New DSEmployee
        ds.Employee.AddEmployeeRow("Databases", "North Campus", "Lecturer", 1, "0300-1111111", New Byte() {1, 2})
        ds.Employee.AddEmployeeRow("Networks", "South Campus", "Professor", 2, "0300-2222222", New Byte() {3})
        Return ds
    End Function

    <Fact>
    Public Sub KeepEmployeeRecords()
        Dim ds As DSEmployee = Sample()
        Dim row As DSEmployee.EmployeeRow = ds.Employee.FindByID(1)
        Assert.Equal("Databases", row.AreasofInterest)
        Assert.Equal("North Campus", row.Campus)
        Assert.Equal("Lecturer", row.Designation)
        Assert.Equal(1, row.ID)
        Assert.Equal("0300-1111111", row.Mobile)
        Assert.Equal(New Byte() {1, 2}, row.Photograph)

        ' A row from NewEmployeeRow is detached until it is added; setting only ID is enough to
        ' add it, and FindByID then returns that same instance.
        Dim added As DSEmployee.EmployeeRow = ds.Employee.NewEmployeeRow()
        added.ID = 3
        ds.Employee.AddEmployeeRow(added)
        Assert.Same(added, ds.Employee.FindByID(3))

        ' ID is the key, so a second row with ID 1 fails with ConstraintException, while a fresh
        ' row with no ID fails with NoNullAllowedException.
        Assert.Throws(Of ConstraintException)(Sub() ds.Employee.AddEmployeeRow("", "", "", 1, "", Nothing))
        Assert.Throws(Of NoNullAllowedException)(Sub() ds.Employee.AddEmployeeRow(ds.Employee.NewEmployeeRow()))
    End Sub

    <Fact>
    Public Sub FindEmployees()
        Dim ds As DSEmployee = Sample()
        Assert.Equal(2, ds.Employee.FindByID(2).ID)
        ' A missing key gives Nothing rather than an exception, and both enumeration and the
        ' indexer follow insertion order.
        Assert.Null(ds.Employee.FindByID(9))
        Assert.Equal(2, ds.Employee.Count)
        Assert.Equal("Networks", ds.Employee(1).AreasofInterest)
        Dim ids As New List(Of Integer)
        For Each row As DSEmployee.EmployeeRow In ds.Employee
            ids.Add(row.ID)
        Next
        Assert.Equal(New Integer() {1, 2}, ids)
        ' The lower-case literal still matches 'North Campus' because DataTable string comparisons
        ' are case-insensitive by default.
        Dim found As DataRow() = ds.Employee.Select("Campus = 'north campus'")
        Assert.Equal(1, CType(found.Single(), DSEmployee.EmployeeRow).ID)
    End Sub

    <Fact>
    Public Sub EditFieldsAndNulls()
        Dim row As DSEmployee.EmployeeRow = Sample().Employee.FindByID(1)
        row.Mobile = "0311-9999999"
        Assert.Equal("0311-9999999", row.Mobile)
        ' Packs the five null flags into one digit per column, in the order areas, campus,
        ' designation, mobile, photograph, so each SetXNull call adds exactly one more 1, e.g.
        ' 10000 then 11000.
        Dim nulls As Func(Of String) = Function() String.Concat(
            From isNull In {row.IsAreasofInterestNull(), row.IsCampusNull(), row.IsDesignationNull(), row.IsMobileNull(), row.IsPhotographNull()}
            Select If(isNull, "1", "0"))
        Assert.Equal("00000", nulls())
        row.SetAreasofInterestNull()
        Assert.Equal("10000", nulls())
        row.SetCampusNull()
        Assert.Equal("11000", nulls())
        row.SetDesignationNull()
        Assert.Equal("11100", nulls())
        row.SetMobileNull()
        Assert.Equal("11110", nulls())
        row.SetPhotographNull()
        Assert.Equal("11111", nulls())
        ' Once a column is null, its typed getter throws StrongTypingException, so callers must
        ' check IsXNull before reading it.
        Assert.Throws(Of StrongTypingException)(Function() row.AreasofInterest)
        Assert.Throws(Of StrongTypingException)(Function() row.Campus)
        Assert.Throws(Of StrongTypingException)(Function() row.Designation)
        Assert.Throws(Of StrongTypingException)(Function() row.Mobile)
        Assert.Throws(Of StrongTypingException)(Function() row.Photograph)
    End Sub

    <Fact>
    Public Sub RemoveAnEmployee()
        Dim ds As DSEmployee = Sample()
        ds.Employee.RemoveEmployeeRow(ds.Employee.FindByID(1))
        Assert.Null(ds.Employee.FindByID(1))
        Assert.Equal(1, ds.Employee.Count)
    End Sub

    <Fact>
    Public Sub RowEvents()
        Dim ds As DSEmployee = Sample()
        Dim row As DSEmployee.EmployeeRow = ds.Employee.FindByID(1)
        Dim seen As New List(Of String)
        ' Each handler records the event name and DataRowAction; the expected list shows that an
        ' edit raises Changing then Changed, and Delete raises Deleting then Deleted.
        Dim note As Func(Of String, DSEmployee.EmployeeRowChangeEventHandler) =
            Function(name) Sub(sender, e)
                               Assert.Same(row, e.Row)
                               seen.Add(name & " " & e.Action.ToString())
                           End Sub
        AddHandler ds.Employee.EmployeeRowChanging, note("Changing")
        AddHandler ds.Employee.EmployeeRowChanged, note("Changed")
        AddHandler ds.Employee.EmployeeRowDeleting, note("Deleting")
        AddHandler ds.Employee.EmployeeRowDeleted, note("Deleted")
        row.Mobile = "0311-1234567"
        row.Delete()
        Assert.Equal(New String() {"Changing Change", "Changed Change", "Deleting Delete", "Deleted Delete"}, seen)

        Dim other As New DSEmployee
        ' An exception from a Changing handler propagates out of AddEmployeeRow, and the row is
        ' not added, so the count stays 0.
        AddHandler other.Employee.EmployeeRowChanging, Sub(sender, e) Throw New InvalidOperationException("refused")
        Assert.Throws(Of InvalidOperationException)(Sub() other.Employee.AddEmployeeRow("", "", "", 5, "", Nothing))
        Assert.Equal(0, other.Employee.Count)
    End Sub

    <Fact>
    Public Sub CloneGivesEmptyTypedCopies()
        Dim ds As DSEmployee = Sample()
        ' Clones of both the set and the table carry the typed schema but no rows, and each still
        ' accepts typed adds and lookups.
        Dim setCopy As DSEmployee = CType(ds.Clone(), DSEmployee)
        Dim tableCopy As DSEmployee.EmployeeDataTable = CType(ds.Employee.Clone(), DSEmployee.EmployeeDataTable)
        For Each table As DSEmployee.EmployeeDataTable In {setCopy.Employee, tableCopy}
            Assert.Equal(0, table.Count)
            table.AddEmployeeRow("Databases", "East Campus", "Dean", 7, "0300-7777777", Nothing)
            Assert.Equal("East Campus", table.FindByID(7).Campus)
        Next
        Assert.Same(setCopy.Tables("Employee"), setCopy.Employee)
    End Sub

    <Fact>
    Public Sub XmlRoundTrips()
        Dim ds As DSEmployee = Sample()
        Dim text As New StringWriter
        ds.WriteXml(text)
        Dim read As New DSEmployee
        read.ReadXml(New StringReader(text.ToString()))
        Assert.Equal("Professor", read.Employee.FindByID(2).Designation)

        ' XmlSerializer uses the set's IXmlSerializable support, and this round trip also checks
        ' that the photograph bytes survive.
        Dim serializer As New XmlSerializer(GetType(DSEmployee))
        Dim xml As New StringWriter
        serializer.Serialize(xml, ds)
        Dim back As DSEmployee = CType(serializer.Deserialize(New StringReader(xml.ToString())), DSEmployee)
        Assert.Equal(2, back.Employee.Count)
        Assert.Equal(New Byte() {1, 2}, back.Employee.FindByID(1).Photograph)

        Dim schema As Xml.Schema.XmlSchema = CType(ds, IXmlSerializable).GetSchema()
        Assert.Equal("http://www.tempuri.org/DSEmployee.xsd", schema.TargetNamespace)
    End Sub

    <Fact>
    Public Sub BinaryRoundTrip()
        Dim stream As New MemoryStream
#Disable Warning SYSLIB0011
        Dim formatter As New BinaryFormatter
        formatter.Serialize(stream, Sample())
        stream.Position = 0
        Dim back As DSEmployee = CType(formatter.Deserialize(stream), DSEmployee)
#Enable Warning SYSLIB0011
        Assert.IsType(Of DSEmployee.EmployeeDataTable)(back.Employee)
        Assert.Equal("South Campus", back.Employee.FindByID(2).Campus)
    End Sub

    <Fact>
    Public Sub RemovingTheTableClearsEmployee()
        Dim ds As DSEmployee = Sample()
        ' Removing the table by name through Tables leaves the typed Employee property returning
        ' Nothing.
        ds.Tables.Remove("Employee")
        Assert.Null(ds.Employee)
    End Sub
End Class
