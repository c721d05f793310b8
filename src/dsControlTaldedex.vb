' The parts of the typed DataSet dsControlTaldedex that its two designer files lack: the DataSet
' body, the row-change delegates and events, the members the generator wrote elsewhere and the row
' classes. Nothing in the program fills it yet; it is here so that the DataSet compiles whole.
Partial Public Class dsControlTaldedex

    ''' <summary>
    ''' Holds the typed table created and added to Tables in the constructor; the matching read-only
    ''' property returns this same reference.
    ''' </summary>
    Private tabledtCasosServicioResumido As dtCasosServicioResumidoDataTable
    Private tabledtFacturasServicio As dtFacturasServicioDataTable
    Private tableRptMovtosAlmacen As RptMovtosAlmacenDataTable

    ''' <summary>
    ''' Builds the schema eagerly. Each typed table is constructed and then registered in Tables, so
    ''' a new dsControlTaldedex already holds three empty tables in the order
    ''' dtCasosServicioResumido, dtFacturasServicio, RptMovtosAlmacen, at indexes 0, 1 and 2.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace are used when the DataSet is written to or read from XML. They
        ' name the root element and the XML namespace of its content.
        DataSetName = "dsControlTaldedex"
        Me.Namespace = "http://tempuri.org/dsControlTaldedex.xsd"
        tabledtCasosServicioResumido = New dtCasosServicioResumidoDataTable()
        ' Tables.Add throws if a table with the same name is already present, so the three table
        ' names must stay distinct. Adding the field's object rather than a new table keeps the
        ' property and Tables(0) pointing at the same instance.
        Tables.Add(tabledtCasosServicioResumido)
        tabledtFacturasServicio = New dtFacturasServicioDataTable()
        Tables.Add(tabledtFacturasServicio)
        tableRptMovtosAlmacen = New RptMovtosAlmacenDataTable()
        Tables.Add(tableRptMovtosAlmacen)
    End Sub

    ''' <summary>
    ''' Returns the cached reference directly. It is the same object as
    ''' Tables("dtCasosServicioResumido"), because the table constructor names it that way.
    ''' </summary>
    Public ReadOnly Property dtCasosServicioResumido() As dtCasosServicioResumidoDataTable
        Get
            Return tabledtCasosServicioResumido
        End Get
    End Property

    Public ReadOnly Property dtFacturasServicio() As dtFacturasServicioDataTable
        Get
            Return tabledtFacturasServicio
        End Get
    End Property

    Public ReadOnly Property RptMovtosAlmacen() As RptMovtosAlmacenDataTable
        Get
            Return tableRptMovtosAlmacen
        End Get
    End Property

    ''' <summary>
    ''' Handler type for typed row events on dtCasosServicioResumido. Handlers receive e with the
    ''' row already typed, so they need no cast of their own.
    ''' </summary>
    Public Delegate Sub dtCasosServicioResumidoRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCasosServicioResumidoRowChangeEvent)

    ''' <summary>
    ''' Wraps a typed row and the DataRowAction (Add, Change, Delete, Commit and so on) that
    ''' produced the notification. Both values are fixed at construction and cannot be changed by
    ''' handlers.
    ''' </summary>
    Public Class dtCasosServicioResumidoRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Auto-implemented read-only property. It can be assigned only inside this class's
        ''' constructor, which is where row and action are stored.
        ''' </summary>
        Public ReadOnly Property Row As dtCasosServicioResumidoRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtCasosServicioResumidoRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as the handler above, but for dtFacturasServicio rows.
    ''' dtFacturasServicioDataTable raises its four typed events with this delegate.
    ''' </summary>
    Public Delegate Sub dtFacturasServicioRowChangeEventHandler(ByVal sender As Object, ByVal e As dtFacturasServicioRowChangeEvent)

    ''' <summary>
    ''' Event data built in the table's OnRow overrides. Row is the same DataRow object the base
    ''' event carried, only viewed through its typed class.
    ''' </summary>
    Public Class dtFacturasServicioRowChangeEvent
        Inherits Global.System.EventArgs
        Public ReadOnly Property Row As dtFacturasServicioRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Stores the arguments exactly as given. A Nothing row is not rejected here and would
        ''' reach handlers as a Nothing Row.
        ''' </summary>
        Public Sub New(ByVal row As dtFacturasServicioRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub
    End Class

    ''' <summary>
    ''' Handler type for typed row events of RptMovtosAlmacen, following the same pattern as the
    ''' other two tables.
    ''' </summary>
    Public Delegate Sub RptMovtosAlmacenRowChangeEventHandler(ByVal sender As Object, ByVal e As RptMovtosAlmacenRowChangeEvent)

    ''' <summary>
    ''' Carries a typed RptMovtosAlmacenRow and its DataRowAction. Both are set once in the
    ''' constructor and are read-only afterwards.
    ''' </summary>
    Public Class RptMovtosAlmacenRowChangeEvent
        Inherits Global.System.EventArgs
        Public ReadOnly Property Row As RptMovtosAlmacenRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As RptMovtosAlmacenRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub
    End Class

    Partial Public Class dtCasosServicioResumidoDataTable
        Public Event dtCasosServicioResumidoRowChanging As dtCasosServicioResumidoRowChangeEventHandler

        ''' <summary>
        ''' Sets TableName first, so the schema built afterwards belongs to a table already named
        ''' dtCasosServicioResumido.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "dtCasosServicioResumido"
            ' BeginInit and EndInit bracket InitClass. The DataTable defers its initialization
            ' work until the whole column set is in place, so EndInit has to follow once the
            ' columns are built.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Each Column property returns the DataColumn held in a field, so row classes can index by
        ''' column object instead of by name. The returned column belongs to this table instance
        ''' only.
        ''' </summary>
        Public ReadOnly Property FolioCasoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFolioCaso
            End Get
        End Property

        Public ReadOnly Property ServicioTallerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServicioTaller
            End Get
        End Property

        Public ReadOnly Property FechaAltaCasoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFechaAltaCaso
            End Get
        End Property

        Public ReadOnly Property EmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmpresa
            End Get
        End Property

        Public ReadOnly Property Sucursal_TallerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSucursal_Taller
            End Get
        End Property

        Public ReadOnly Property Sucursal_ProveedorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSucursal_Proveedor
            End Get
        End Property

        Public ReadOnly Property Id_ClienteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId_Cliente
            End Get
        End Property

        Public ReadOnly Property ClienteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCliente
            End Get
        End Property

        Public ReadOnly Property Id_MaquinariaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId_Maquinaria
            End Get
        End Property

        Public ReadOnly Property TipoMaquinariaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoMaquinaria
            End Get
        End Property

        Public ReadOnly Property MarcaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarca
            End Get
        End Property

        Public ReadOnly Property ModeloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelo
            End Get
        End Property

        Public ReadOnly Property SerieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerie
            End Get
        End Property

        Public ReadOnly Property ConceptoServicioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConceptoServicio
            End Get
        End Property

        Public ReadOnly Property FechaRecepcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFechaRecepcion
            End Get
        End Property

        Public ReadOnly Property EstatusCasoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstatusCaso
            End Get
        End Property

        Public ReadOnly Property CotizacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCotizacion
            End Get
        End Property

        Public ReadOnly Property FacturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactura
            End Get
        End Property

        Public ReadOnly Property Art_TotalesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArt_Totales
            End Get
        End Property

        Public ReadOnly Property Art_PendientesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArt_Pendientes
            End Get
        End Property

        Public ReadOnly Property Art_enCotizacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArt_enCotizacion
            End Get
        End Property

        Public ReadOnly Property Art_FacturadosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArt_Facturados
            End Get
        End Property

        Public ReadOnly Property GeneraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenera
            End Get
        End Property

        Public ReadOnly Property ResponsableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponsable
            End Get
        End Property

        Public ReadOnly Property MecanicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMecanico
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count; an empty table gives 0.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer by position: table(0) returns the first row as dtCasosServicioResumidoRow.
        ''' An index below 0, or not less than Count, makes the Rows lookup throw
        ''' IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCasosServicioResumidoRow
            Get
                Return CType(Me.Rows(index), dtCasosServicioResumidoRow)
            End Get
        End Property

    End Class

    Partial Public Class RptMovtosAlmacenDataTable
        Public Event RptMovtosAlmacenRowChanging As RptMovtosAlmacenRowChangeEventHandler

        ''' <summary>
        ''' Same construction order as the other typed table: name first, then BeginInit, InitClass
        ''' and EndInit. The RptMovtosAlmacen columns therefore exist as soon as the constructor
        ''' returns.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "RptMovtosAlmacen"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Returns its field as is. The field is Nothing until the column setup run from the
        ''' constructor has assigned it.
        ''' </summary>
        Public ReadOnly Property TipoMovtoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoMovto
            End Get
        End Property

        Public ReadOnly Property MovimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMovimiento
            End Get
        End Property

        Public ReadOnly Property RenglonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenglon
            End Get
        End Property

        Public ReadOnly Property ArticuloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArticulo
            End Get
        End Property

        Public ReadOnly Property DivisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivision
            End Get
        End Property

        Public ReadOnly Property DeptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepto
            End Get
        End Property

        Public ReadOnly Property FamiliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFamilia
            End Get
        End Property

        Public ReadOnly Property DescripcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescripcion
            End Get
        End Property

        Public ReadOnly Property UnidadVtaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnidadVta
            End Get
        End Property

        ''' <summary>
        ''' Pedida through PorcDescuento are the numeric columns of this table. Their row accessors
        ''' read them as Decimal, except Importe, which is read as Double.
        ''' </summary>
        Public ReadOnly Property PedidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPedida
            End Get
        End Property

        Public ReadOnly Property CostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCosto
            End Get
        End Property

        Public ReadOnly Property SubTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubTotal
            End Get
        End Property

        Public ReadOnly Property DescuentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescuento
            End Get
        End Property

        Public ReadOnly Property ImpIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImpIva
            End Get
        End Property

        Public ReadOnly Property ImporteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImporte
            End Get
        End Property

        Public ReadOnly Property IvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIva
            End Get
        End Property

        Public ReadOnly Property PorcDescuentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPorcDescuento
            End Get
        End Property

        ''' <summary>
        ''' Row count of this table; for example, after three RptMovtosAlmacenRow objects are added
        ''' it returns 3.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed positional indexer: rpt(2) is the third row. Rows(index) throws
        ''' IndexOutOfRangeException for a negative index or one not less than Count.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As RptMovtosAlmacenRow
            Get
                Return CType(Me.Rows(index), RptMovtosAlmacenRow)
            End Get
        End Property

    End Class

    Partial Public Class dtFacturasServicioDataTable
        ''' <summary>
        ''' These four typed events wrap the DataTable's own RowChanging, RowChanged, RowDeleting
        ''' and RowDeleted. Each is raised from the matching override further down, right after the
        ''' base event has been raised.
        ''' </summary>
        Public Event dtFacturasServicioRowChanging As dtFacturasServicioRowChangeEventHandler
        Public Event dtFacturasServicioRowChanged As dtFacturasServicioRowChangeEventHandler
        Public Event dtFacturasServicioRowDeleting As dtFacturasServicioRowChangeEventHandler
        Public Event dtFacturasServicioRowDeleted As dtFacturasServicioRowChangeEventHandler

        ''' <summary>
        ''' Appends a row made by NewdtFacturasServicioRow on this table. Rows.Add throws if the row
        ''' already belongs to a table or was made by a different table. On success it raises the
        ''' changing and changed events with Action Add.
        ''' </summary>
        Public Sub AdddtFacturasServicioRow(ByVal row As dtFacturasServicioRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' NewRow creates a detached row with this table's schema by calling NewRowFromBuilder
        ''' below, which is why the CType to dtFacturasServicioRow succeeds. The row is not in Rows
        ''' until AdddtFacturasServicioRow adds it.
        ''' </summary>
        Public Function NewdtFacturasServicioRow() As dtFacturasServicioRow
            Return CType(Me.NewRow, dtFacturasServicioRow)
        End Function

        ''' <summary>
        ''' MyBase.Clone copies the schema but no rows, and builds the new object through
        ''' CreateInstance. That is why its result can be cast to the typed class.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtFacturasServicioDataTable = CType(MyBase.Clone, dtFacturasServicioDataTable)
            ' The clone's column fields must refer to the clone's own columns, not to those of the
            ' source table. InitVars rebinds them by name; without this step the typed accessors
            ' of the clone would not reach its own columns.
            cln.InitVars
            Return cln
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this to get an empty instance of the right class. Without
        ''' the override they would create a plain DataTable, and the cast in Clone would fail.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtFacturasServicioDataTable()
        End Function

        ''' <summary>
        ''' Looks up each typed column field by name in Columns. A name with no matching column
        ''' yields Nothing for that field, so renaming a column in InitClass means renaming it here
        ''' as well.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnFecha = MyBase.Columns("Fecha")
            Me.columnFactura = MyBase.Columns("Factura")
            Me.columnCaso = MyBase.Columns("Caso")
            Me.columnCliente = MyBase.Columns("Cliente")
            Me.columnDescripcion = MyBase.Columns("Descripcion")
            Me.columnTotalNeto = MyBase.Columns("TotalNeto")
            Me.columnRefaccionesSnIVA = MyBase.Columns("RefaccionesSnIVA")
            Me.columnMOSnIVA = MyBase.Columns("MOSnIVA")
            Me.columnTotalTraslado = MyBase.Columns("TotalTraslado")
            Me.columnFleteImportacion = MyBase.Columns("FleteImportacion")
            Me.columnMecanico = MyBase.Columns("Mecanico")
        End Sub

        ''' <summary>
        ''' Builds the eleven columns and adds them in a fixed order, which fixes their ordinals:
        ''' Fecha is column 0, Factura 1, and so on through Mecanico at 10. Each column has no
        ''' expression, so its value is stored rather than computed. MappingType.Element makes each
        ''' column a child element in XML.
        ''' </summary>
        Private Sub InitClass()
            ' Fecha is held as String, not Date. Values therefore keep whatever text they were
            ' given, and a sort on this column orders them as text.
            Me.columnFecha = New Global.System.Data.DataColumn("Fecha", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha)
            Me.columnFactura = New Global.System.Data.DataColumn("Factura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactura)
            Me.columnCaso = New Global.System.Data.DataColumn("Caso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaso)
            Me.columnCliente = New Global.System.Data.DataColumn("Cliente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCliente)
            Me.columnDescripcion = New Global.System.Data.DataColumn("Descripcion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescripcion)
            ' TotalNeto through FleteImportacion use Decimal, so amounts are held as exact base-10
            ' values; 0.10 plus 0.20 stays exactly 0.30, unlike with Double.
            Me.columnTotalNeto = New Global.System.Data.DataColumn("TotalNeto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalNeto)
            Me.columnRefaccionesSnIVA = New Global.System.Data.DataColumn("RefaccionesSnIVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefaccionesSnIVA)
            Me.columnMOSnIVA = New Global.System.Data.DataColumn("MOSnIVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSnIVA)
            Me.columnTotalTraslado = New Global.System.Data.DataColumn("TotalTraslado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalTraslado)
            Me.columnFleteImportacion = New Global.System.Data.DataColumn("FleteImportacion", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFleteImportacion)
            Me.columnMecanico = New Global.System.Data.DataColumn("Mecanico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMecanico)
        End Sub

        ''' <summary>
        ''' NewRow calls this whenever the table creates a row. Returning the typed class here is
        ''' what makes the rows this table creates dtFacturasServicioRow objects.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtFacturasServicioRow(builder)
        End Function

        ''' <summary>
        ''' Tells the DataTable which class its rows are, so row arrays it creates, such as the
        ''' result of Select, have the typed element type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtFacturasServicioRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so ordinary RowChanged handlers run before the typed ones.
        ''' The typed event then sees the same row and Action, for example Change after a field is
        ''' set or Add after Rows.Add.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtFacturasServicioRowChanged(Me, New dtFacturasServicioRowChangeEvent(CType(e.Row, dtFacturasServicioRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before a change takes effect. A handler of the base or typed event that throws
        ''' stops the change, because the exception propagates out of the operation that caused it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtFacturasServicioRowChanging(Me, New dtFacturasServicioRowChangeEvent(CType(e.Row, dtFacturasServicioRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs after a row has been marked deleted. Reading its current field values through the
        ''' typed properties at this point fails, because a deleted row has no current version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtFacturasServicioRowDeleted(Me, New dtFacturasServicioRowChangeEvent(CType(e.Row, dtFacturasServicioRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before deletion, while the row's values can still be read. A typed RowDeleting
        ''' handler can therefore inspect what is about to be removed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtFacturasServicioRowDeleting(Me, New dtFacturasServicioRowChangeEvent(CType(e.Row, dtFacturasServicioRow), e.Action))
        End Sub

    End Class

    Partial Public Class dtCasosServicioResumidoRow
        ''' <summary>
        ''' Each get reads the value through the typed table's column object and converts it with
        ''' CType, so a DBNull in the column makes the read throw. Callers reading a column that may
        ''' be empty must check it for null first. A set stores the value, and once the row belongs
        ''' to a table this raises that table's change events.
        ''' </summary>
        Public Property Serie() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.SerieColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.SerieColumn) = value
            End Set
        End Property

        Public Property ConceptoServicio() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.ConceptoServicioColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.ConceptoServicioColumn) = value
            End Set
        End Property

        Public Property FechaRecepcion() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.FechaRecepcionColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.FechaRecepcionColumn) = value
            End Set
        End Property

        Public Property EstatusCaso() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.EstatusCasoColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.EstatusCasoColumn) = value
            End Set
        End Property

        Public Property Cotizacion() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.CotizacionColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.CotizacionColumn) = value
            End Set
        End Property

        Public Property Factura() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.FacturaColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.FacturaColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Art_Totales, Art_Pendientes, Art_enCotizacion and Art_Facturados are read as Integer
        ''' through CType. On a set, the DataColumn converts the Integer to the column's own data
        ''' type, or throws if it cannot.
        ''' </summary>
        Public Property Art_Totales() As Integer
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.Art_TotalesColumn), Integer)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.Art_TotalesColumn) = value
            End Set
        End Property

        Public Property Art_Pendientes() As Integer
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.Art_PendientesColumn), Integer)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.Art_PendientesColumn) = value
            End Set
        End Property

        Public Property Art_enCotizacion() As Integer
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.Art_enCotizacionColumn), Integer)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.Art_enCotizacionColumn) = value
            End Set
        End Property

        Public Property Art_Facturados() As Integer
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.Art_FacturadosColumn), Integer)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.Art_FacturadosColumn) = value
            End Set
        End Property

        Public Property Genera() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.GeneraColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.GeneraColumn) = value
            End Set
        End Property

        Public Property Responsable() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.ResponsableColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.ResponsableColumn) = value
            End Set
        End Property

        Public Property Mecanico() As String
            Get
                Return CType(Me(Me.tabledtCasosServicioResumido.MecanicoColumn), String)
            End Get
            Set
                Me(Me.tabledtCasosServicioResumido.MecanicoColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class dtFacturasServicioRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Reference to the owning typed table, taken once in the constructor so each property
        ''' reaches its column through a field instead of a name lookup.
        ''' </summary>
        Private tabledtFacturasServicio As dtFacturasServicioDataTable

        ''' <summary>
        ''' Needs a DataRowBuilder, which the table passes in through NewRowFromBuilder. The base
        ''' constructor has already attached Me.Table by the time the cast below runs.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtFacturasServicio = CType(Me.Table, dtFacturasServicioDataTable)
        End Sub

        ''' <summary>
        ''' Column and property are both String, so no conversion or date parsing happens here; text
        ''' comes back as it was stored.
        ''' </summary>
        Public Property Fecha() As String
            Get
                Return CType(Me(Me.tabledtFacturasServicio.FechaColumn), String)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.FechaColumn) = value
            End Set
        End Property

        Public Property Factura() As String
            Get
                Return CType(Me(Me.tabledtFacturasServicio.FacturaColumn), String)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.FacturaColumn) = value
            End Set
        End Property

        Public Property Caso() As String
            Get
                Return CType(Me(Me.tabledtFacturasServicio.CasoColumn), String)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.CasoColumn) = value
            End Set
        End Property

        Public Property Cliente() As String
            Get
                Return CType(Me(Me.tabledtFacturasServicio.ClienteColumn), String)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.ClienteColumn) = value
            End Set
        End Property

        Public Property Descripcion() As String
            Get
                Return CType(Me(Me.tabledtFacturasServicio.DescripcionColumn), String)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.DescripcionColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reads the Decimal column through CType, so the value comes back exactly as stored. A row
        ''' whose TotalNeto was never set holds DBNull, and this get then throws.
        ''' </summary>
        Public Property TotalNeto() As Decimal
            Get
                Return CType(Me(Me.tabledtFacturasServicio.TotalNetoColumn), Decimal)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.TotalNetoColumn) = value
            End Set
        End Property

        Public Property RefaccionesSnIVA() As Decimal
            Get
                Return CType(Me(Me.tabledtFacturasServicio.RefaccionesSnIVAColumn), Decimal)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.RefaccionesSnIVAColumn) = value
            End Set
        End Property

        Public Property MOSnIVA() As Decimal
            Get
                Return CType(Me(Me.tabledtFacturasServicio.MOSnIVAColumn), Decimal)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.MOSnIVAColumn) = value
            End Set
        End Property

        Public Property TotalTraslado() As Decimal
            Get
                Return CType(Me(Me.tabledtFacturasServicio.TotalTrasladoColumn), Decimal)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.TotalTrasladoColumn) = value
            End Set
        End Property

        Public Property FleteImportacion() As Decimal
            Get
                Return CType(Me(Me.tabledtFacturasServicio.FleteImportacionColumn), Decimal)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.FleteImportacionColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Mecanico maps to the last column, ordinal 10 in the order InitClass adds them.
        ''' </summary>
        Public Property Mecanico() As String
            Get
                Return CType(Me(Me.tabledtFacturasServicio.MecanicoColumn), String)
            End Get
            Set
                Me(Me.tabledtFacturasServicio.MecanicoColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class RptMovtosAlmacenRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Cached owning table, set in the constructor; every property below reads its column
        ''' object from it.
        ''' </summary>
        Private tableRptMovtosAlmacen As RptMovtosAlmacenDataTable

        ''' <summary>
        ''' The cast relies on the row having been created by a RptMovtosAlmacenDataTable, whose
        ''' table reference the DataRowBuilder passes to the base constructor.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRptMovtosAlmacen = CType(Me.Table, RptMovtosAlmacenDataTable)
        End Sub

        ''' <summary>
        ''' Text fields of a movement line. As in the other row classes, each get casts to String
        ''' and throws when the column holds DBNull.
        ''' </summary>
        Public Property TipoMovto() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.TipoMovtoColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.TipoMovtoColumn) = value
            End Set
        End Property

        Public Property Movimiento() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.MovimientoColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.MovimientoColumn) = value
            End Set
        End Property

        Public Property Renglon() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.RenglonColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.RenglonColumn) = value
            End Set
        End Property

        Public Property Articulo() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.ArticuloColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.ArticuloColumn) = value
            End Set
        End Property

        Public Property Division() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.DivisionColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.DivisionColumn) = value
            End Set
        End Property

        Public Property Depto() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.DeptoColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.DeptoColumn) = value
            End Set
        End Property

        Public Property Familia() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.FamiliaColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.FamiliaColumn) = value
            End Set
        End Property

        Public Property Descripcion() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.DescripcionColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.DescripcionColumn) = value
            End Set
        End Property

        Public Property UnidadVta() As String
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.UnidadVtaColumn), String)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.UnidadVtaColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Quantity and amounts from Pedida to PorcDescuento are read as Decimal, so the exact
        ''' decimal values are kept.
        ''' </summary>
        Public Property Pedida() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.PedidaColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.PedidaColumn) = value
            End Set
        End Property

        Public Property Costo() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.CostoColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.CostoColumn) = value
            End Set
        End Property

        Public Property SubTotal() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.SubTotalColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.SubTotalColumn) = value
            End Set
        End Property

        Public Property Descuento() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.DescuentoColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.DescuentoColumn) = value
            End Set
        End Property

        Public Property ImpIva() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.ImpIvaColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.ImpIvaColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Importe is read and written as Double. CType converts the stored value to Double, and a
        ''' set hands a Double to the row, where the column converts it to its own data type.
        ''' </summary>
        Public Property Importe() As Double
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.ImporteColumn), Double)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.ImporteColumn) = value
            End Set
        End Property

        Public Property Iva() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.IvaColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.IvaColumn) = value
            End Set
        End Property

        Public Property PorcDescuento() As Decimal
            Get
                Return CType(Me(Me.tableRptMovtosAlmacen.PorcDescuentoColumn), Decimal)
            End Get
            Set
                Me(Me.tableRptMovtosAlmacen.PorcDescuentoColumn) = value
            End Set
        End Property

    End Class

End Class
