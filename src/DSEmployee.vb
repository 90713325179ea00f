' Defines a typed DataSet holding one Employee table of six columns keyed by an integer ID, plus a
' row class whose properties read and write those columns through cached DataColumn references. On
' normal construction the outer class builds the table in InitClass. When rebuilt from serialized
' XML, it creates a bare typed table, merges schema and data into it, and then calls InitVars to
' re-point the cached table and column fields at what the Tables collection now holds. Those
' cached fields are the shared state every row property depends on, so any path that replaces
' tables or columns must end with InitVars; SchemaChanged does this when a table is removed. Row
' events from the table are re-raised as typed events carrying an EmployeeRow.
Option Strict Off
Option Explicit On

<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.ToolboxItem(True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class DSEmployee
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the Employee table, kept in step with Tables by InitVars; it is Nothing
    ''' when no table named Employee is present.
    ''' </summary>
    Private tableEmployee As EmployeeDataTable

    ''' <summary>
    ''' Normal construction path: InitClass builds the fixed schema, then the handler is attached so
    ''' later table or relation removals refresh the cached field.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the payload carries a schema string, the table is rebuilt
    ''' from that schema; otherwise the fixed schema from InitClass is used. In both cases the rows
    ''' arrive afterwards through GetSerializationData.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String
        strSchema = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet
            ds = New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table copies only table-level settings from the parsed one; its columns
            ' arrive through the Merge below.
            If (Not (ds.Tables("Employee")) Is Nothing) Then Me.Tables.Add(New EmployeeDataTable(ds.Tables("Employee")))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge create the columns and constraints the bare typed
            ' table lacks; False means incoming values replace existing ones rather than keeping
            ' current changes.
            Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow Merge, since only then do the columns exist for the table to cache by
            ' name.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Loads the serialized row data into the tables built above, so the schema has to be in
        ' place before this call.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Hidden from property grids and designer code; returns the cached field, so it reflects
    ''' Tables only as of the last InitVars.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Employee() As EmployeeDataTable
        Get
            Return Me.tableEmployee
        End Get
    End Property

    ''' <summary>
    ''' InitVars re-reads the clone's Employee table by name, so the clone's cached field matches
    ''' what its own Tables collection holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As DSEmployee
        cln = CType(MyBase.Clone, DSEmployee)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False for Tables and Relations keeps the base from persisting these collections
    ''' itself; the typed class recreates them.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the dataset from XML carrying schema and data, in the same order as the
    ''' deserialization constructor: add the typed table, copy dataset settings, Merge columns and
    ''' rows, then InitVars.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        ' Reset drops the current tables, which raises a Refresh on Tables. The cached table field
        ' keeps the old table until InitVars runs at the end.
        Me.Reset()
        Dim ds As System.Data.DataSet
        ds = New System.Data.DataSet
        ' ReadXml on a plain DataSet reads or infers the schema from the XML, so the table found
        ' here has whatever columns the XML declares.
        ds.ReadXml(reader)
        If (Not (ds.Tables("Employee")) Is Nothing) Then Me.Tables.Add(New EmployeeDataTable(ds.Tables("Employee")))
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        ' Here ds holds rows as well as schema, so Merge brings both into the typed table.
        Merge(ds, False, System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    ''' <summary>
    ''' Produces the schema by writing it to an in-memory stream and parsing it back into an
    ''' XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream
        stream = New System.IO.MemoryStream
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds to the start; after writing, the position sits at the end, where the reader
        ' would find nothing.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Re-synchronises the cached table field by name, then the table's own column fields; called
    ''' after each operation that can replace tables.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEmployee = CType(Me.Tables("Employee"), EmployeeDataTable)
        ' The guard covers a removed Employee table, which leaves the field Nothing.
        If (Not (Me.tableEmployee) Is Nothing) Then Me.tableEmployee.InitVars()
    End Sub

    ''' <summary>
    ''' Fixed schema for normal construction: dataset-level settings, then the one typed table,
    ''' whose constructor adds its columns.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "DSEmployee"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DSEmployee.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        ' With constraints on, the unique ID constraint is checked as each row is added.
        Me.EnforceConstraints = True
        Me.tableEmployee = New EmployeeDataTable
        Me.Tables.Add(Me.tableEmployee)
    End Sub

    ''' <summary>
    ''' Returns False so the Employee property is not persisted apart from the dataset.
    ''' </summary>
    Private Function ShouldSerializeEmployee() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals trigger a refresh, since a removed table would leave the cached field pointing
    ''' at a table no longer in the set; additions are ignored.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then Me.InitVars()
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events raised by EmployeeDataTable.
    ''' </summary>
    Public Delegate Sub EmployeeRowChangeEventHandler(ByVal sender As Object, ByVal e As EmployeeRowChangeEvent)

    ''' <summary>
    ''' Typed Employee table; its cached column fields let the row class reach columns directly
    ''' instead of by name lookup.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields are set by InitClass when the table builds its own schema, or by InitVars
        ''' when columns come from elsewhere, such as a merge or clone.
        ''' </summary>
        Private columnAreasofInterest As System.Data.DataColumn

        Private columnCampus As System.Data.DataColumn

        Private columnDesignation As System.Data.DataColumn

        Private columnID As System.Data.DataColumn

        Private columnMobile As System.Data.DataColumn

        Private columnPhotograph As System.Data.DataColumn

        ''' <summary>
        ''' Builds the full column set and key; CreateInstance relies on this constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Employee")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies only table-level settings, not columns or rows; the caller must add those and
        ''' then call InitVars. Settings equal to the parent dataset's are left unset, so they keep
        ''' inheriting from whichever dataset the new table joins. The source table must belong to a
        ''' DataSet, since its DataSet is read directly.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until changes are accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property AreasofInterestColumn() As System.Data.DataColumn
            Get
                Return Me.columnAreasofInterest
            End Get
        End Property

        Friend ReadOnly Property CampusColumn() As System.Data.DataColumn
            Get
                Return Me.columnCampus
            End Get
        End Property

        Friend ReadOnly Property DesignationColumn() As System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property MobileColumn() As System.Data.DataColumn
            Get
                Return Me.columnMobile
            End Get
        End Property

        Friend ReadOnly Property PhotographColumn() As System.Data.DataColumn
            Get
                Return Me.columnPhotograph
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a position; an out-of-range index fails inside Rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As EmployeeRow
            Get
                Return CType(Me.Rows(index), EmployeeRow)
            End Get
        End Property

        Public Event EmployeeRowChanged As EmployeeRowChangeEventHandler

        Public Event EmployeeRowChanging As EmployeeRowChangeEventHandler

        Public Event EmployeeRowDeleting As EmployeeRowChangeEventHandler

        Public Event EmployeeRowDeleted As EmployeeRowChangeEventHandler

        Public Overloads Sub AddEmployeeRow(ByVal row As EmployeeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values go into ItemArray by position, so their order must match the column order from
        ''' InitClass; ID, for example, lands in the fourth column. Rows.Add then enforces the key,
        ''' so adding a second row with ID 7 raises a constraint error and that row is not added.
        ''' </summary>
        Public Overloads Function AddEmployeeRow(ByVal AreasofInterest As String, ByVal Campus As String, ByVal Designation As String, ByVal ID As Integer, ByVal Mobile As String, ByVal Photograph() As Byte) As EmployeeRow
            Dim rowEmployeeRow As EmployeeRow
            rowEmployeeRow = CType(Me.NewRow, EmployeeRow)
            rowEmployeeRow.ItemArray = New Object() {AreasofInterest, Campus, Designation, ID, Mobile, Photograph}
            Me.Rows.Add(rowEmployeeRow)
            Return rowEmployeeRow
        End Function

        ''' <summary>
        ''' Rows.Find searches the primary key, which Constraint1 makes the ID column; it returns
        ''' Nothing when no row has that ID.
        ''' </summary>
        Public Function FindByID(ByVal ID As Integer) As EmployeeRow
            Return CType(Me.Rows.Find(New Object() {ID}), EmployeeRow)
        End Function

        ''' <summary>
        ''' Enumerates Rows directly, so each item is an EmployeeRow typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars re-reads the column fields from the clone's Columns by name, so they refer to
        ''' the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As EmployeeDataTable
            cln = CType(MyBase.Clone, EmployeeDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base creates new tables through this when cloning, which is what lets the cast in
        ''' Clone succeed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EmployeeDataTable
        End Function

        ''' <summary>
        ''' Looks each column up by name; a column absent from the table leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAreasofInterest = Me.Columns("AreasofInterest")
            Me.columnCampus = Me.Columns("Campus")
            Me.columnDesignation = Me.Columns("Designation")
            Me.columnID = Me.Columns("ID")
            Me.columnMobile = Me.Columns("Mobile")
            Me.columnPhotograph = Me.Columns("Photograph")
        End Sub

        ''' <summary>
        ''' Columns are added in the order that AddEmployeeRow's ItemArray expects.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAreasofInterest = New System.Data.DataColumn("AreasofInterest", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAreasofInterest)
            Me.columnCampus = New System.Data.DataColumn("Campus", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCampus)
            Me.columnDesignation = New System.Data.DataColumn("Designation", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDesignation)
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID)
            Me.columnMobile = New System.Data.DataColumn("Mobile", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMobile)
            Me.columnPhotograph = New System.Data.DataColumn("Photograph", GetType(Byte()), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPhotograph)
            ' The True argument makes this constraint the primary key, which FindByID depends on.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnID}, True))
            ' Rows without an ID are rejected; ID is the only column that refuses DBNull.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        Public Function NewEmployeeRow() As EmployeeRow
            Return CType(Me.NewRow, EmployeeRow)
        End Function

        ''' <summary>
        ''' Called by NewRow, so every row this table creates is an EmployeeRow and the casts
        ''' elsewhere hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EmployeeRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base which row type to use when it builds arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EmployeeRow)
        End Function

        ''' <summary>
        ''' Base handlers run first, then the typed event; the cast relies on rows coming from
        ''' NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EmployeeRowChanged(Me, New EmployeeRowChangeEvent(CType(e.Row, EmployeeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is committed, in the same base-then-typed order.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EmployeeRowChanging(Me, New EmployeeRowChangeEvent(CType(e.Row, EmployeeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EmployeeRowDeleted(Me, New EmployeeRowChangeEvent(CType(e.Row, EmployeeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Deleting fires before the row is marked deleted and Deleted fires after; both follow the
        ''' base-then-typed order.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EmployeeRowDeleting(Me, New EmployeeRowChangeEvent(CType(e.Row, EmployeeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove detaches the row at once, unlike Delete, which only marks it.
        ''' </summary>
        Public Sub RemoveEmployeeRow(ByVal row As EmployeeRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row; each property reads or writes one column through the cached column fields of its
    ''' table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once from the builder's table at creation; the properties depend on that table's
        ''' column fields being current.
        ''' </summary>
        Private tableEmployee As EmployeeDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmployee = CType(Me.Table, EmployeeDataTable)
        End Sub

        ''' <summary>
        ''' The getters wrap the InvalidCastException raised by casting DBNull into a
        ''' StrongTypingException, so callers should check IsAreasofInterestNull first. The same
        ''' pattern holds for Campus, Designation, Mobile and Photograph.
        ''' </summary>
        Public Property AreasofInterest() As String
            Get
                Try
                    Return CType(Me(Me.tableEmployee.AreasofInterestColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableEmployee.AreasofInterestColumn) = Value
            End Set
        End Property

        Public Property Campus() As String
            Get
                Try
                    Return CType(Me(Me.tableEmployee.CampusColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableEmployee.CampusColumn) = Value
            End Set
        End Property

        Public Property Designation() As String
            Get
                Try
                    Return CType(Me(Me.tableEmployee.DesignationColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableEmployee.DesignationColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' No DBNull handling here, since the ID column disallows nulls.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableEmployee.IDColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableEmployee.IDColumn) = Value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Try
                    Return CType(Me(Me.tableEmployee.MobileColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableEmployee.MobileColumn) = Value
            End Set
        End Property

        Public Property Photograph() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableEmployee.PhotographColumn), Byte())
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Byte())
                Me(Me.tableEmployee.PhotographColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Null checks and setters exist for every column except ID. Setting a column to null
        ''' stores DBNull, after which the matching getter throws until a value is written again.
        ''' </summary>
        Public Function IsAreasofInterestNull() As Boolean
            Return Me.IsNull(Me.tableEmployee.AreasofInterestColumn)
        End Function

        Public Sub SetAreasofInterestNull()
            Me(Me.tableEmployee.AreasofInterestColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCampusNull() As Boolean
            Return Me.IsNull(Me.tableEmployee.CampusColumn)
        End Function

        Public Sub SetCampusNull()
            Me(Me.tableEmployee.CampusColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDesignationNull() As Boolean
            Return Me.IsNull(Me.tableEmployee.DesignationColumn)
        End Function

        Public Sub SetDesignationNull()
            Me(Me.tableEmployee.DesignationColumn) = System.Convert.DBNull
        End Sub

        Public Function IsMobileNull() As Boolean
            Return Me.IsNull(Me.tableEmployee.MobileColumn)
        End Function

        Public Sub SetMobileNull()
            Me(Me.tableEmployee.MobileColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPhotographNull() As Boolean
            Return Me.IsNull(Me.tableEmployee.PhotographColumn)
        End Function

        Public Sub SetPhotographNull()
            Me(Me.tableEmployee.PhotographColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the typed row events: the affected row and the action, both fixed at
    ''' construction.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As EmployeeRow

        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As EmployeeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EmployeeRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
