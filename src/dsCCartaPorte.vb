''' <summary>
''' The parts of the typed DataSet dsCCartaPorte that its designer fragment (dsCCartaPorte.Designer.vb)
''' lacks: the DataSet's own body, the column fields and constructor of dtDatosComplementoTraslado,
''' the InitClass/InitVars/row members of dtMercancia, the row classes and the RowChange types.
''' ExtraccionDatosXml fills both tables for the Carta Porte report.
''' </summary>
Partial Public Class dsCCartaPorte

    ''' <summary>
    ''' Each table is kept in a field as well as in Tables, so the typed properties return the very
    ''' instance the constructor added, without a lookup by name.
    ''' </summary>
    Private tabledtDatosComplementoTraslado As dtDatosComplementoTrasladoDataTable
    Private tabledtMercancia As dtMercanciaDataTable

    ''' <summary>
    ''' Each table is created and then added to Tables. The fields and the Tables collection must
    ''' hold the same objects, or code that reaches a table by name and code that uses the property
    ''' would see different data.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCCartaPorte"
        ' This namespace becomes the target namespace of the schema that GetSchemaSerializable
        ' writes, and it qualifies the XML that WriteXml produces for this data set.
        Me.Namespace = "http://tempuri.org/dsCCartaPorte.xsd"
        Me.tabledtDatosComplementoTraslado = New dtDatosComplementoTrasladoDataTable()
        MyBase.Tables.Add(Me.tabledtDatosComplementoTraslado)
        Me.tabledtMercancia = New dtMercanciaDataTable()
        MyBase.Tables.Add(Me.tabledtMercancia)
    End Sub

    ''' <summary>
    ''' Returns the cached table, the same object as Tables("dtDatosComplementoTraslado"), so rows
    ''' added through either reach the report.
    ''' </summary>
    Public ReadOnly Property dtDatosComplementoTraslado As dtDatosComplementoTrasladoDataTable
        Get
            Return Me.tabledtDatosComplementoTraslado
        End Get
    End Property

    ''' <summary>
    ''' Returns the same dtMercancia instance the constructor added to Tables.
    ''' </summary>
    Public ReadOnly Property dtMercancia As dtMercanciaDataTable
        Get
            Return Me.tabledtMercancia
        End Get
    End Property

    ''' <summary>
    ''' Writes the data set's schema into memory and parses it back as an XmlSchema object, which
    ''' gives the schema of both tables with the namespace set in the constructor.
    ''' </summary>
    Public Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The write leaves the stream at its end. Going back to 0 lets XmlSchema.Read parse from
        ' the first byte instead of finding nothing to read.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Signature for handlers of row-change events on the complement table. They receive the typed
    ''' event arguments defined at the end of this class.
    ''' </summary>
    Public Delegate Sub dtDatosComplementoTrasladoRowChangeEventHandler(ByVal sender As Object, ByVal e As dtDatosComplementoTrasladoRowChangeEvent)

    Partial Public Class dtDatosComplementoTrasladoDataTable

        ''' <summary>
        ''' Each column has a field that the Column properties below return. A field holds its
        ''' column only after the constructor's InitClass call has stored it, and is Nothing before
        ''' that.
        ''' </summary>
        Private columnrfcEmisor As Global.System.Data.DataColumn
        Private columnnumRegIdTribEmisor As Global.System.Data.DataColumn
        Private columnlugarExpedicion As Global.System.Data.DataColumn
        Private columncalleEmisorConNumero As Global.System.Data.DataColumn
        Private columndetalleDomicilioEmisor As Global.System.Data.DataColumn
        Private columngeneralDomicilioEmisor As Global.System.Data.DataColumn
        Private columnfechaHoraImpresion As Global.System.Data.DataColumn
        ''' <summary>
        ''' The receptor's name, street, address detail and RFC are kept as separate columns,
        ''' matching the emisor columns above them.
        ''' </summary>
        Private columnnombreRazonReceptor As Global.System.Data.DataColumn
        Private columncalleReceptorConNumero As Global.System.Data.DataColumn
        Private columndetalleDomicilioReceptor As Global.System.Data.DataColumn
        Private columngeneralDomicilioReceptor As Global.System.Data.DataColumn
        Private columnrfcReceptor As Global.System.Data.DataColumn
        Private columntotalEnLetras As Global.System.Data.DataColumn
        Private columnversionComplemento As Global.System.Data.DataColumn
        Private columnversionTraslado As Global.System.Data.DataColumn
        ''' <summary>
        ''' The uuid, seals, stamp date, SAT certificate and fiscal stamp columns carry the stamp
        ''' data of the CFDI that the report prints.
        ''' </summary>
        Private columnuuid As Global.System.Data.DataColumn
        Private columnsubtotal As Global.System.Data.DataColumn
        Private columndescripcionRegimenFiscalEmisor As Global.System.Data.DataColumn
        Private columnselloCFDI As Global.System.Data.DataColumn
        Private columnselloSAT As Global.System.Data.DataColumn
        Private columnfechaTimbrado As Global.System.Data.DataColumn
        ''' <summary>
        ''' The qr and logo columns are ordinary columns like the rest. Whatever a caller stores in
        ''' them is what the report gets.
        ''' </summary>
        Private columnqr As Global.System.Data.DataColumn
        Private columntotal As Global.System.Data.DataColumn
        Private columncertificadoSAT As Global.System.Data.DataColumn
        Private columntimbreFiscal As Global.System.Data.DataColumn
        Private columncadenaComplementoSellos As Global.System.Data.DataColumn
        Private columninformacionPie As Global.System.Data.DataColumn
        Private columnfinalPagina As Global.System.Data.DataColumn
        Private columncomplementoEnHTML As Global.System.Data.DataColumn
        Private columnnombreRazonEmisor As Global.System.Data.DataColumn
        Private columnlogo As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before the columns exist. BeginInit and EndInit bracket InitClass so
        ''' that setup done while initializing is completed at EndInit, and the table should be used
        ''' only after EndInit returns.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "dtDatosComplementoTraslado"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Returns the stored column object as it is, without a lookup by name, so it is the same
        ''' column the constructor's setup assigned. Every property of this class works this way.
        ''' </summary>
        Public ReadOnly Property rfcEmisorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnrfcEmisor
            End Get
        End Property

        Public ReadOnly Property numRegIdTribEmisorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnnumRegIdTribEmisor
            End Get
        End Property

        Public ReadOnly Property lugarExpedicionColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnlugarExpedicion
            End Get
        End Property

        Public ReadOnly Property calleEmisorConNumeroColumn As Global.System.Data.DataColumn
            Get
                Return Me.columncalleEmisorConNumero
            End Get
        End Property

        Public ReadOnly Property detalleDomicilioEmisorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleDomicilioEmisor
            End Get
        End Property

        Public ReadOnly Property generalDomicilioEmisorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columngeneralDomicilioEmisor
            End Get
        End Property

        Public ReadOnly Property fechaHoraImpresionColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaHoraImpresion
            End Get
        End Property

        ''' <summary>
        ''' The receptor columns are available directly for code that fills or reads a row by column
        ''' rather than by name.
        ''' </summary>
        Public ReadOnly Property nombreRazonReceptorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreRazonReceptor
            End Get
        End Property

        Public ReadOnly Property calleReceptorConNumeroColumn As Global.System.Data.DataColumn
            Get
                Return Me.columncalleReceptorConNumero
            End Get
        End Property

        Public ReadOnly Property detalleDomicilioReceptorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleDomicilioReceptor
            End Get
        End Property

        Public ReadOnly Property generalDomicilioReceptorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columngeneralDomicilioReceptor
            End Get
        End Property

        Public ReadOnly Property rfcReceptorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnrfcReceptor
            End Get
        End Property

        Public ReadOnly Property totalEnLetrasColumn As Global.System.Data.DataColumn
            Get
                Return Me.columntotalEnLetras
            End Get
        End Property

        Public ReadOnly Property versionComplementoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnversionComplemento
            End Get
        End Property

        Public ReadOnly Property versionTrasladoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnversionTraslado
            End Get
        End Property

        ''' <summary>
        ''' Returns the uuid column, which holds the fiscal identifier printed on the Carta Porte.
        ''' </summary>
        Public ReadOnly Property uuidColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnuuid
            End Get
        End Property

        Public ReadOnly Property subtotalColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnsubtotal
            End Get
        End Property

        Public ReadOnly Property descripcionRegimenFiscalEmisorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRegimenFiscalEmisor
            End Get
        End Property

        Public ReadOnly Property selloCFDIColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnselloCFDI
            End Get
        End Property

        Public ReadOnly Property selloSATColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnselloSAT
            End Get
        End Property

        Public ReadOnly Property fechaTimbradoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaTimbrado
            End Get
        End Property

        ''' <summary>
        ''' Returns the qr column. Its content is whatever ExtraccionDatosXml or another caller puts
        ''' in the row.
        ''' </summary>
        Public ReadOnly Property qrColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnqr
            End Get
        End Property

        Public ReadOnly Property totalColumn As Global.System.Data.DataColumn
            Get
                Return Me.columntotal
            End Get
        End Property

        Public ReadOnly Property certificadoSATColumn As Global.System.Data.DataColumn
            Get
                Return Me.columncertificadoSAT
            End Get
        End Property

        Public ReadOnly Property timbreFiscalColumn As Global.System.Data.DataColumn
            Get
                Return Me.columntimbreFiscal
            End Get
        End Property

        Public ReadOnly Property cadenaComplementoSellosColumn As Global.System.Data.DataColumn
            Get
                Return Me.columncadenaComplementoSellos
            End Get
        End Property

        Public ReadOnly Property informacionPieColumn As Global.System.Data.DataColumn
            Get
                Return Me.columninformacionPie
            End Get
        End Property

        Public ReadOnly Property finalPaginaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnfinalPagina
            End Get
        End Property

        Public ReadOnly Property complementoEnHTMLColumn As Global.System.Data.DataColumn
            Get
                Return Me.columncomplementoEnHTML
            End Get
        End Property

        Public ReadOnly Property nombreRazonEmisorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreRazonEmisor
            End Get
        End Property

        ''' <summary>
        ''' Returns the logo column, the last of the 31 column fields declared above.
        ''' </summary>
        Public ReadOnly Property logoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnlogo
            End Get
        End Property

    End Class

    Partial Public Class dtMercanciaDataTable

        ''' <summary>
        ''' Default property, so table(i) gives a typed row. The cast holds because
        ''' NewRowFromBuilder builds every row as dtMercanciaRow, and an index out of range throws
        ''' from Rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtMercanciaRow
            Get
                Return CType(Me.Rows(index), dtMercanciaRow)
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone makes a new instance through CreateInstance and copies the schema. InitVars
        ''' then points the clone's column fields at the clone's own columns, found by name, so its
        ''' typed members do not reach this table's columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtMercanciaDataTable = CType(MyBase.Clone(), dtMercanciaDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets Clone and Copy build a dtMercanciaDataTable rather than a plain DataTable, which
        ''' makes the cast in Clone valid.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtMercanciaDataTable()
        End Function

        ''' <summary>
        ''' Refreshes the eight column fields by name from the current Columns collection. A name
        ''' not found leaves that field Nothing, because the name indexer of DataColumnCollection
        ''' returns Nothing for unknown names.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnclaveArticuloInterna = MyBase.Columns("claveArticuloInterna")
            Me.columndescripcionInterna = MyBase.Columns("descripcionInterna")
            Me.columnclaveUnidad = MyBase.Columns("claveUnidad")
            Me.columnunidad = MyBase.Columns("unidad")
            Me.columnunidades = MyBase.Columns("unidades")
            Me.columnprecio = MyBase.Columns("precio")
            Me.columnimporte = MyBase.Columns("importe")
            Me.columnclaveFamiliaSAT = MyBase.Columns("claveFamiliaSAT")
        End Sub

        ''' <summary>
        ''' Creates eight columns, all strings, mapped as XML elements, so each becomes a child
        ''' element when the table is written as XML. Amounts such as precio and importe are text,
        ''' so they must be formatted before they are stored, and sorting on them compares text.
        ''' </summary>
        Private Sub InitClass()
            Me.columnclaveArticuloInterna = New Global.System.Data.DataColumn("claveArticuloInterna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclaveArticuloInterna)
            Me.columndescripcionInterna = New Global.System.Data.DataColumn("descripcionInterna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionInterna)
            Me.columnclaveUnidad = New Global.System.Data.DataColumn("claveUnidad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclaveUnidad)
            Me.columnunidad = New Global.System.Data.DataColumn("unidad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunidad)
            Me.columnunidades = New Global.System.Data.DataColumn("unidades", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunidades)
            Me.columnprecio = New Global.System.Data.DataColumn("precio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprecio)
            Me.columnimporte = New Global.System.Data.DataColumn("importe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimporte)
            Me.columnclaveFamiliaSAT = New Global.System.Data.DataColumn("claveFamiliaSAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclaveFamiliaSAT)
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is a dtMercanciaRow. It stays out
        ''' of the table until it is passed to Rows.Add.
        ''' </summary>
        Public Function NewdtMercanciaRow() As dtMercanciaRow
            Return CType(Me.NewRow(), dtMercanciaRow)
        End Function

        ''' <summary>
        ''' Every row this table creates is built here, which is why Item and NewdtMercanciaRow can
        ''' cast without checking.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtMercanciaRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table to create dtMercanciaRow arrays, so row arrays from this table are
        ''' typed.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtMercanciaRow)
        End Function

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Return New Global.System.Xml.Schema.XmlSchemaComplexType()
        End Function
    End Class

    Partial Public Class dtDatosComplementoTrasladoRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The row keeps its table, already cast to the typed class, when it is built. The cast
        ''' succeeds because such rows are built only by their table's NewRowFromBuilder.
        ''' </summary>
        Private tabledtDatosComplementoTraslado As dtDatosComplementoTrasladoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is cast once here, so later typed access from the row does not have to
            ' cast again.
            Me.tabledtDatosComplementoTraslado = CType(Me.Table, dtDatosComplementoTrasladoDataTable)
        End Sub
    End Class

    Partial Public Class dtMercanciaRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Like the complement row, this row keeps its owning dtMercanciaDataTable, cast once when
        ''' it is built.
        ''' </summary>
        Private tabledtMercancia As dtMercanciaDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtMercancia = CType(Me.Table, dtMercanciaDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that pair the changed row with the DataRowAction that caused the change,
    ''' such as Add, Change or Delete.
    ''' </summary>
    Public Class dtDatosComplementoTrasladoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtDatosComplementoTrasladoRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Both values are fixed when the arguments are built and are exposed only through
        ''' read-only properties, so a handler cannot replace them.
        ''' </summary>
        Public Sub New(ByVal row As dtDatosComplementoTrasladoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The typed row the event concerns. It is the same object as in the table, so changes made
        ''' through it change the table's data.
        ''' </summary>
        Public ReadOnly Property Row As dtDatosComplementoTrasladoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The action that raised the event. Handlers can branch on it, for example to skip Delete.
        ''' </summary>
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
