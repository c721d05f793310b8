Partial Public Class dsCCartaPorte
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtDatosComplementoTrasladoDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDatosComplementoTrasladoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtDatosComplementoTrasladoRow
            Get
                Return CType(Me.Rows(index),dtDatosComplementoTrasladoRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtDatosComplementoTrasladoRowChanging As dtDatosComplementoTrasladoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtDatosComplementoTrasladoRowChanged As dtDatosComplementoTrasladoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtDatosComplementoTrasladoRowDeleting As dtDatosComplementoTrasladoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtDatosComplementoTrasladoRowDeleted As dtDatosComplementoTrasladoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AdddtDatosComplementoTrasladoRow(ByVal row As dtDatosComplementoTrasladoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AdddtDatosComplementoTrasladoRow( _
                    ByVal rfcEmisor As String,  _
                    ByVal numRegIdTribEmisor As String,  _
                    ByVal lugarExpedicion As String,  _
                    ByVal calleEmisorConNumero As String,  _
                    ByVal detalleDomicilioEmisor As String,  _
                    ByVal generalDomicilioEmisor As String,  _
                    ByVal fechaHoraImpresion As String,  _
                    ByVal nombreRazonReceptor As String,  _
                    ByVal calleReceptorConNumero As String,  _
                    ByVal detalleDomicilioReceptor As String,  _
                    ByVal generalDomicilioReceptor As String,  _
                    ByVal rfcReceptor As String,  _
                    ByVal totalEnLetras As String,  _
                    ByVal versionComplemento As String,  _
                    ByVal versionTraslado As String,  _
                    ByVal uuid As String,  _
                    ByVal subtotal As String,  _
                    ByVal descripcionRegimenFiscalEmisor As String,  _
                    ByVal selloCFDI As String,  _
                    ByVal selloSAT As String,  _
                    ByVal fechaTimbrado As String,  _
                    ByVal qr() As Byte,  _
                    ByVal total As String,  _
                    ByVal certificadoSAT As String,  _
                    ByVal timbreFiscal As String,  _
                    ByVal cadenaComplementoSellos As String,  _
                    ByVal informacionPie As String,  _
                    ByVal finalPagina As String,  _
                    ByVal complementoEnHTML As String,  _
                    ByVal nombreRazonEmisor As String,  _
                    ByVal logo() As Byte) As dtDatosComplementoTrasladoRow
            Dim rowdtDatosComplementoTrasladoRow As dtDatosComplementoTrasladoRow = CType(Me.NewRow,dtDatosComplementoTrasladoRow)
            Dim columnValuesArray() As Object = New Object() {rfcEmisor, numRegIdTribEmisor, lugarExpedicion, calleEmisorConNumero, detalleDomicilioEmisor, generalDomicilioEmisor, fechaHoraImpresion, nombreRazonReceptor, calleReceptorConNumero, detalleDomicilioReceptor, generalDomicilioReceptor, rfcReceptor, totalEnLetras, versionComplemento, versionTraslado, uuid, subtotal, descripcionRegimenFiscalEmisor, selloCFDI, selloSAT, fechaTimbrado, qr, total, certificadoSAT, timbreFiscal, cadenaComplementoSellos, informacionPie, finalPagina, complementoEnHTML, nombreRazonEmisor, logo}
            rowdtDatosComplementoTrasladoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtDatosComplementoTrasladoRow)
            Return rowdtDatosComplementoTrasladoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtDatosComplementoTrasladoDataTable = CType(MyBase.Clone,dtDatosComplementoTrasladoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtDatosComplementoTrasladoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnrfcEmisor = MyBase.Columns("rfcEmisor")
            Me.columnnumRegIdTribEmisor = MyBase.Columns("numRegIdTribEmisor")
            Me.columnlugarExpedicion = MyBase.Columns("lugarExpedicion")
            Me.columncalleEmisorConNumero = MyBase.Columns("calleEmisorConNumero")
            Me.columndetalleDomicilioEmisor = MyBase.Columns("detalleDomicilioEmisor")
            Me.columngeneralDomicilioEmisor = MyBase.Columns("generalDomicilioEmisor")
            Me.columnfechaHoraImpresion = MyBase.Columns("fechaHoraImpresion")
            Me.columnnombreRazonReceptor = MyBase.Columns("nombreRazonReceptor")
            Me.columncalleReceptorConNumero = MyBase.Columns("calleReceptorConNumero")
            Me.columndetalleDomicilioReceptor = MyBase.Columns("detalleDomicilioReceptor")
            Me.columngeneralDomicilioReceptor = MyBase.Columns("generalDomicilioReceptor")
            Me.columnrfcReceptor = MyBase.Columns("rfcReceptor")
            Me.columntotalEnLetras = MyBase.Columns("totalEnLetras")
            Me.columnversionComplemento = MyBase.Columns("versionComplemento")
            Me.columnversionTraslado = MyBase.Columns("versionTraslado")
            Me.columnuuid = MyBase.Columns("uuid")
            Me.columnsubtotal = MyBase.Columns("subtotal")
            Me.columndescripcionRegimenFiscalEmisor = MyBase.Columns("descripcionRegimenFiscalEmisor")
            Me.columnselloCFDI = MyBase.Columns("selloCFDI")
            Me.columnselloSAT = MyBase.Columns("selloSAT")
            Me.columnfechaTimbrado = MyBase.Columns("fechaTimbrado")
            Me.columnqr = MyBase.Columns("qr")
            Me.columntotal = MyBase.Columns("total")
            Me.columncertificadoSAT = MyBase.Columns("certificadoSAT")
            Me.columntimbreFiscal = MyBase.Columns("timbreFiscal")
            Me.columncadenaComplementoSellos = MyBase.Columns("cadenaComplementoSellos")
            Me.columninformacionPie = MyBase.Columns("informacionPie")
            Me.columnfinalPagina = MyBase.Columns("finalPagina")
            Me.columncomplementoEnHTML = MyBase.Columns("complementoEnHTML")
            Me.columnnombreRazonEmisor = MyBase.Columns("nombreRazonEmisor")
            Me.columnlogo = MyBase.Columns("logo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnrfcEmisor = New Global.System.Data.DataColumn("rfcEmisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrfcEmisor)
            Me.columnnumRegIdTribEmisor = New Global.System.Data.DataColumn("numRegIdTribEmisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumRegIdTribEmisor)
            Me.columnlugarExpedicion = New Global.System.Data.DataColumn("lugarExpedicion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlugarExpedicion)
            Me.columncalleEmisorConNumero = New Global.System.Data.DataColumn("calleEmisorConNumero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalleEmisorConNumero)
            Me.columndetalleDomicilioEmisor = New Global.System.Data.DataColumn("detalleDomicilioEmisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleDomicilioEmisor)
            Me.columngeneralDomicilioEmisor = New Global.System.Data.DataColumn("generalDomicilioEmisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngeneralDomicilioEmisor)
            Me.columnfechaHoraImpresion = New Global.System.Data.DataColumn("fechaHoraImpresion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaHoraImpresion)
            Me.columnnombreRazonReceptor = New Global.System.Data.DataColumn("nombreRazonReceptor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreRazonReceptor)
            Me.columncalleReceptorConNumero = New Global.System.Data.DataColumn("calleReceptorConNumero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalleReceptorConNumero)
            Me.columndetalleDomicilioReceptor = New Global.System.Data.DataColumn("detalleDomicilioReceptor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleDomicilioReceptor)
            Me.columngeneralDomicilioReceptor = New Global.System.Data.DataColumn("generalDomicilioReceptor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngeneralDomicilioReceptor)
            Me.columnrfcReceptor = New Global.System.Data.DataColumn("rfcReceptor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrfcReceptor)
            Me.columntotalEnLetras = New Global.System.Data.DataColumn("totalEnLetras", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalEnLetras)
            Me.columnversionComplemento = New Global.System.Data.DataColumn("versionComplemento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnversionComplemento)
            Me.columnversionTraslado = New Global.System.Data.DataColumn("versionTraslado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnversionTraslado)
            Me.columnuuid = New Global.System.Data.DataColumn("uuid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuuid)
            Me.columnsubtotal = New Global.System.Data.DataColumn("subtotal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsubtotal)
            Me.columndescripcionRegimenFiscalEmisor = New Global.System.Data.DataColumn("descripcionRegimenFiscalEmisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRegimenFiscalEmisor)
            Me.columnselloCFDI = New Global.System.Data.DataColumn("selloCFDI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnselloCFDI)
            Me.columnselloSAT = New Global.System.Data.DataColumn("selloSAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnselloSAT)
            Me.columnfechaTimbrado = New Global.System.Data.DataColumn("fechaTimbrado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaTimbrado)
            Me.columnqr = New Global.System.Data.DataColumn("qr", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnqr)
            Me.columntotal = New Global.System.Data.DataColumn("total", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal)
            Me.columncertificadoSAT = New Global.System.Data.DataColumn("certificadoSAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncertificadoSAT)
            Me.columntimbreFiscal = New Global.System.Data.DataColumn("timbreFiscal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntimbreFiscal)
            Me.columncadenaComplementoSellos = New Global.System.Data.DataColumn("cadenaComplementoSellos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncadenaComplementoSellos)
            Me.columninformacionPie = New Global.System.Data.DataColumn("informacionPie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninformacionPie)
            Me.columnfinalPagina = New Global.System.Data.DataColumn("finalPagina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfinalPagina)
            Me.columncomplementoEnHTML = New Global.System.Data.DataColumn("complementoEnHTML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomplementoEnHTML)
            Me.columnnombreRazonEmisor = New Global.System.Data.DataColumn("nombreRazonEmisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreRazonEmisor)
            Me.columnlogo = New Global.System.Data.DataColumn("logo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlogo)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewdtDatosComplementoTrasladoRow() As dtDatosComplementoTrasladoRow
            Return CType(Me.NewRow,dtDatosComplementoTrasladoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtDatosComplementoTrasladoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtDatosComplementoTrasladoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtDatosComplementoTrasladoRowChanged(Me, New dtDatosComplementoTrasladoRowChangeEvent(CType(e.Row,dtDatosComplementoTrasladoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtDatosComplementoTrasladoRowChanging(Me, New dtDatosComplementoTrasladoRowChangeEvent(CType(e.Row,dtDatosComplementoTrasladoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtDatosComplementoTrasladoRowDeleted(Me, New dtDatosComplementoTrasladoRowChangeEvent(CType(e.Row,dtDatosComplementoTrasladoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtDatosComplementoTrasladoRowDeleting(Me, New dtDatosComplementoTrasladoRowChangeEvent(CType(e.Row,dtDatosComplementoTrasladoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovedtDatosComplementoTrasladoRow(ByVal row As dtDatosComplementoTrasladoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCCartaPorte = New dsCCartaPorte()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtDatosComplementoTrasladoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtMercanciaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtMercanciaRow)
        
        Private columnclaveArticuloInterna As Global.System.Data.DataColumn
        
        Private columndescripcionInterna As Global.System.Data.DataColumn
        
        Private columnclaveUnidad As Global.System.Data.DataColumn
        
        Private columnunidad As Global.System.Data.DataColumn
        
        Private columnunidades As Global.System.Data.DataColumn
        
        Private columnprecio As Global.System.Data.DataColumn
        
        Private columnimporte As Global.System.Data.DataColumn
        
        Private columnclaveFamiliaSAT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtMercancia"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
    End Class
    
End Class
