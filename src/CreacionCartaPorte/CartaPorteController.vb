' Coordinates the carta porte screens by keeping the traslado and carta porte keys and handing
' them to the location, merchandise, transport, operator and validation connection objects. It
' turns the first row of the DataTables those objects return into Ubicacion, Mercancia, Transporte
' and Operador instances. Both keys start empty. They are filled either by the two-key constructor
' or by the first successful GuardaUbicacion. Many loading methods read _llaveGeneradaCartaPorte,
' so they query with an empty key until one is set. Validators are built per tab from parameters
' read through the validation connection.
Imports calvaTix.CreacionCartaPorte.Validacion

Namespace CreacionCartaPorte
    Public Class CartaPorteController
        Private _ubicacion As Ubicacion 'instancia de un objeto ubicacion, puede ser origen, destino intremedio, destino final
        Private _mercancia As Mercancia 'objeto que guarda el id de la mercancia del movimiento.
        Private _ubicacionConexiones As UbicacionConexiones 'instancia del objeto que maneja las acciones en la bd de las ubicaciones
        Private _mercanciaConexiones As MercanciaConexiones 'instancia del objeto que maneja las conexiones de la bd de la entidad mercancia
        Private _transporteConexiones As TransporteConexiones
        Private _operadorConexiones As OperadorConexiones
        Private _validacionConexiones As ValidacionConexiones
        Private _llaveGeneradaTraslado As String 'llave generada de la tabla trasladosControlFlete
        Private _llaveGeneradaCartaPorte As String 'llave de la tabla trasladoCartaPorteTab
        ''' <summary>
        ''' These are indexes into the DataSet that Filtros returns, passed as opcion to
        ''' FiltrosUsuario; for example FILTRO_SUCURSAL (2) selects the third table.
        ''' </summary>
        Public FILTRO_TIPO_MOVIMIENTO As Integer = 0
        Public FILTRO_EMPRESA As Integer = 1
        Public FILTRO_SUCURSAL As Integer = 2
        Public FILTRO_SUCURSALDESTINO_VENDEDOR As Integer = 3
        Public FILTRO_TIPO_DOMICILIO As Integer = 4
        Public FILTRO_VEHICULO As Integer = 5

        ''' <summary>
        ''' Runs New() first so the defaults and the shared connection objects exist, then sets the
        ''' keys of an existing document so the loading methods query it without a prior
        ''' GuardaUbicacion.
        ''' </summary>
        Public Sub New(llaveGeneradaTraslado As String, llaveGeneradaCartaPorte As String)
            Me.New()
            Me.LlaveGeneradaTraslado = llaveGeneradaTraslado
            Me.LlaveGeneradaCartaPorte = llaveGeneradaCartaPorte
            ' Only this constructor creates the transport connection; an instance built with New()
            ' alone has no object behind VehiculosCatalogo, ObtenerTotalMercanciasPeligrosas,
            ' ObtenerDatosVehiculo or VehiculoGuarda.
            _transporteConexiones = New TransporteConexiones()
        End Sub
        ''' <summary>
        ''' Queries with the carta porte key, not the traslado key.
        ''' </summary>
        Public Function ObtenDatosGenerales() As DataTable
            Return _ubicacionConexiones.DatosGeneralesCartaPorte(_llaveGeneradaCartaPorte)
        End Function

        Public Property LlaveGeneradaTraslado As String
            Get
                Return _llaveGeneradaTraslado
            End Get
            Set(value As String)
                _llaveGeneradaTraslado = value
            End Set
        End Property

        Public Property LlaveGeneradaCartaPorte As String
            Get
                Return _llaveGeneradaCartaPorte
            End Get
            Set(value As String)
                _llaveGeneradaCartaPorte = value
            End Set
        End Property


        ''' <summary>
        ''' Both keys start as empty strings, which GuardaUbicacion reads as a new document whose
        ''' generated keys it may adopt.
        ''' </summary>
        Public Sub New()
            LlaveGeneradaCartaPorte = String.Empty
            LlaveGeneradaTraslado = String.Empty
            _ubicacion = Nothing 'instancia de un objeto ubicacion, puede ser origen, destino intremedio, destino final
            _mercancia = Nothing
            _ubicacionConexiones = New UbicacionConexiones
            _validacionConexiones = New ValidacionConexiones
            _mercanciaConexiones = New MercanciaConexiones
            _operadorConexiones = New OperadorConexiones

        End Sub

        ''' <summary>
        ''' Declared without As, so callers receive Object; the new Ubicacion also replaces
        ''' _ubicacion, the same field UbicacionCarga fills.
        ''' </summary>
        Public Function ObtenNuevaUbicacion(ByRef tipo As String)
            _ubicacion = New Ubicacion(tipo)
            Return _ubicacion
        End Function

        ''' <summary>
        ''' Filtros returns a DataSet with one table per filter and opcion picks it, matching the
        ''' FILTRO_* fields; an index past the returned tables makes the Tables indexer throw.
        ''' </summary>
        Public Function FiltrosUsuario(ByRef usuario As String, ByRef tipoMovimiento As String, ByRef empresa As String, ByRef sucursal As String, ByRef opcion As Integer) As DataTable
            Return _ubicacionConexiones.Filtros(usuario, tipoMovimiento, empresa, sucursal).Tables(opcion)
        End Function
        Public Function DomiciliosCatalogo(ByRef usuario As String,
                 ByRef tipo As String,
                 ByRef empresa As String,
                 ByRef sucursal As String,
                 ByRef sugerencia As String) As DataTable

            Return _ubicacionConexiones.CatalogoDestinos(usuario, tipo, empresa, sucursal, sugerencia)
        End Function
        ''' <summary>
        ''' The tab parameters are read before the Select, even when the name matches no case; an
        ''' unmatched name leaves valida as Nothing, so callers get Nothing back.
        ''' </summary>
        Public Function ObtenValidador(ByRef pestana As String) As IValidador
            Dim valida As IValidador = Nothing
            Dim parametros As DataTable = _validacionConexiones.ObtenParametrosPestana(pestana)

            Select Case pestana
                Case "MERCANCIA"
                    valida = New ValidacionMercancia(parametros)
                Case "OPERADOR"
                    valida = New ValidacionOperador(parametros)
                Case "TRANSPORTE"
                    valida = New ValidadorTransporte(parametros)
                Case "UBICACION"
                    valida = New ValidadorUbicacion(parametros)
                Case Else
            End Select

            Return valida
        End Function

        ''' <summary>
        ''' llaveTraslado and llaveCartaPorte start empty and are read back after UbicacionGuarda,
        ''' so they only carry keys if that call sets them.
        ''' </summary>
        Public Function GuardaUbicacion(ByRef ubicacion As Ubicacion, ByRef usuario As String, ByRef empresaEntorno As String, ByRef sucursalEntorno As String, ByRef msgSalida As String) As Boolean
            Dim llaveTraslado As String = String.Empty
            Dim llaveCartaPorte As String = String.Empty
            Dim res As Boolean = _ubicacionConexiones.UbicacionGuarda(ubicacion, usuario, empresaEntorno, sucursalEntorno, llaveTraslado, llaveCartaPorte, msgSalida)

            ' Keys are adopted only when the controller has no traslado key yet and the save
            ' succeeded. The first location saved for a new document sets both keys. Later saves,
            ' or saves on a controller opened with keys, keep the current ones. A failed first
            ' save leaves both empty.
            If String.IsNullOrEmpty(LlaveGeneradaTraslado) Then
                If res Then
                    LlaveGeneradaTraslado = llaveTraslado
                    LlaveGeneradaCartaPorte = llaveCartaPorte
                End If
            End If

            Return res
        End Function

        ''' <summary>
        ''' Takes the carta porte key as an argument instead of using the field; idUbicacionActual
        ''' defaults to an empty string.
        ''' </summary>
        Public Function UbicacionLimites(ByRef llaveGeneradaCartaPorte As String, Optional ByRef idUbicacionActual As String = "") As DataSet
            Return _ubicacionConexiones.UbicacionLimitesDestinoIntermedio(llaveGeneradaCartaPorte, idUbicacionActual)
        End Function

        Public Function DestinosIntermedios() As DataTable
            Return _ubicacionConexiones.UbicacionDestinosIntermedios(_llaveGeneradaCartaPorte)
        End Function

        ''' <summary>
        ''' Deletes by location id within the current carta porte key; the connection's message
        ''' comes back through msgSalida.
        ''' </summary>
        Public Function UbicacionElimina(ByRef idUbicacion As String, ByRef msgSalida As String) As Boolean
            Return _ubicacionConexiones.UbicacionElimina(_llaveGeneradaCartaPorte, idUbicacion, msgSalida)
        End Function

        ''' <summary>
        ''' Throws when the lookup finds no rows. Otherwise it maps only the first row into a new
        ''' Ubicacion, which also becomes _ubicacion. Text columns go through ToString, so a DBNull
        ''' value becomes an empty string.
        ''' </summary>
        Public Function UbicacionCarga(ByRef llaveGeneradaCartaPorte As String, ByRef idUbicacion As String) As Ubicacion
            Dim tabla As DataTable = _ubicacionConexiones.UbicacionCarga(llaveGeneradaCartaPorte, idUbicacion)
            Dim reg As DataRow = Nothing
            If tabla.Rows.Count = 0 Then
                Throw New Exception("No se localizó la ubicación seleccionada")
            End If

            reg = tabla.Rows(0)
            _ubicacion = New Ubicacion(reg("TipoUbicacion").ToString())
            _ubicacion.LlaveGeneradaCartaPorte = reg("LlaveGeneradaCartaPorte").ToString()
            _ubicacion.IdUbicacion = reg("IDUbicacion").ToString
            ' Flag columns like this one are assigned from the raw field, relying on Visual Basic
            ' implicit conversion to the property type, while EsPersonaMoral and EsExtranjero go
            ' through ToString first.
            _ubicacion.EsPersonaFisica = reg("EsPersonaFisica")
            _ubicacion.EsPersonaMoral = reg("EsPersonaMoral").ToString()
            _ubicacion.EsExtranjero = reg("EsExtranjero").ToString()
            _ubicacion.Rfc = reg("Rfc").ToString()
            _ubicacion.NombreRazonSocial = reg("NombreRazonSocial").ToString()
            _ubicacion.ApellidoPaterno = reg("ApellidoPaterno").ToString()
            _ubicacion.ApellidoMaterno = reg("ApellidoMaterno").ToString()
            _ubicacion.NumRegIdTrib = reg("NumRegIdTrib").ToString()
            _ubicacion.CodigoPostalResidenciaFiscal = reg("CodigoPostalResidenciaFiscal").ToString()
            _ubicacion.ResidenciaFiscal = reg("ResidenciaFiscal").ToString()
            _ubicacion.RegimenFiscal = reg("RegimenFiscal").ToString()
            _ubicacion.FechaSalidaLlegada = reg("FechaSalidaLlegada")
            _ubicacion.HoraSalidaLlegada = reg("HoraSalidaLlegada").ToString()
            ' Parsed from the column's text form, so a DBNull distance becomes an empty string and
            ' Decimal.Parse throws.
            _ubicacion.DistanciaRecorrida = Decimal.Parse(reg("DistanciaRecorrida").ToString())
            _ubicacion.EsOrigen = reg("EsOrigen")
            _ubicacion.EsDestinoIntermedio = reg("EsDestinoIntermedio")
            _ubicacion.EsDestino = reg("EsDestinoFinal")
            _ubicacion.EsTerritorioExtranjero = reg("EsTerritorioExtranjero")
            _ubicacion.EsTerritorioNacional = reg("EsTerritorioNacional")
            _ubicacion.EsCliente = reg("EsCliente")
            _ubicacion.EsSucursal = reg("EsSucursal")
            _ubicacion.EsPersonalizado = reg("EsPersonalizado")
            _ubicacion.IdEmpresa = reg("IdEmpresa").ToString()
            _ubicacion.IdSucursal = reg("IdSucursal").ToString()
            _ubicacion.IdCliente = Integer.Parse(reg("IdCliente"))
            _ubicacion.Calle = reg("Calle").ToString()
            _ubicacion.SinNumExt = reg("SinNumeroExterior")
            _ubicacion.NumExt = reg("NumeroExterior").ToString()
            _ubicacion.SinNumInt = reg("SinNumeroInterior")
            _ubicacion.NumInt = reg("NumeroInterior").ToString()
            _ubicacion.Colonia = reg("Colonia").ToString()
            _ubicacion.Localidad = reg("Localidad").ToString()
            _ubicacion.Municipio = reg("Municipio").ToString()
            _ubicacion.Estado = reg("Estado").ToString()
            _ubicacion.Pais = reg("Pais").ToString()
            _ubicacion.Referencia = reg("Referencia").ToString()
            _ubicacion.CodigoPostal = reg("CodigoPostal").ToString()

            Return _ubicacion
        End Function

        Public Function MercanciasMovimiento() As DataTable
            Return _mercanciaConexiones.MercanciasIncluidas(_llaveGeneradaCartaPorte)
        End Function

        Public Function MercanciaElimina(ByRef id As Long, ByRef msgSalida As String) As Boolean
            Return _mercanciaConexiones.MercanciaElimina(id, msgSalida)
        End Function

        ''' <summary>
        ''' Builds a Mercancia bound to the current key, then overwrites that key with the one
        ''' stored on the row, so the object carries the document the record belongs to; a missing
        ''' record throws.
        ''' </summary>
        Public Function MercanciaDetalle(ByRef numeroInterno As Long) As Mercancia
            _mercancia = New Mercancia(_llaveGeneradaCartaPorte)
            Dim tabla As DataTable = _mercanciaConexiones.MercanciasDetalle(numeroInterno)
            If tabla.Rows.Count = 0 Then
                Throw New Exception("Mercancía no encontrada. Vuelva a intentarlo o contacte a sistemas")
            End If

            Dim reg As DataRow = tabla.Rows(0)
            _mercancia.LlaveGeneradaCartaPorte = reg("LlaveGeneradaCartaPorte").ToString()
            _mercancia.IdInterno = numeroInterno
            _mercancia.EsArticuloEmpresa = reg("EsArticuloInterno")
            _mercancia.ClaveProdServ = reg("CadProdServ").ToString()
            _mercancia.DescripcionFamiliaSat = reg("DescripcionFamiliaSat").ToString()
            _mercancia.IdEmpresa = reg("IdEmpresa").ToString()
            _mercancia.Articulo = reg("Articulo").ToString()
            _mercancia.DescripcionArticulo = reg("DescripcionInterna").ToString()
            _mercancia.Cantidad = Decimal.Parse(reg("Cantidad"))
            _mercancia.ClaveUnidad = reg("ClaveUnidad").ToString()
            _mercancia.Unidad = reg("Unidad").ToString()
            _mercancia.Dimensiones = reg("Dimensiones").ToString()
            _mercancia.EsPulgadas = reg("EsPulgadas")
            _mercancia.EsCentimetros = reg("EsCentimetros")
            _mercancia.RequiereNodoMaterialPeligroso = reg("RequiereNodoMaterialPeligroso")
            _mercancia.MaterialPeligroso = reg("MaterialPeligroso")
            _mercancia.CveMaterialPeligroso = reg("CveMaterialPeligroso").ToString()
            Dim catalogos As New CatalogosController()
            ' Only the hazardous material description is resolved through the SAT catalog lookup;
            ' the packaging description comes straight from the row.
            _mercancia.DescMaterialPeligroso = catalogos.ObtenDescripcionCatalogo(_mercancia.CveMaterialPeligroso, catalogos.CATALOGO_SAT_DESCRIPCION_MATERIAL_PELIGROSO)
            _mercancia.CveEmbalaje = reg("Embalaje").ToString()
            _mercancia.DescEmbalaje = reg("DescripcionEmbalaje").ToString()
            _mercancia.Peso = Decimal.Parse(reg("PesoEnKg"))
            ' Valor receives text: the field is parsed to Decimal and converted back, which throws
            ' if the column is not numeric.
            _mercancia.Valor = Decimal.Parse(reg("ValorMercancia")).ToString()
            _mercancia.Importada = reg("MercanciaImportada")
            _mercancia.FraccionArancelaria = reg("FraccionArancelaria").ToString()
            _mercancia.Pedimento = reg("Pedimento").ToString()


            Return _mercancia
        End Function

        ''' <summary>
        ''' Creates an empty Mercancia tied to the current carta porte key and keeps it as
        ''' _mercancia.
        ''' </summary>
        Public Function MercanciaNueva() As Mercancia
            _mercancia = New Mercancia(_llaveGeneradaCartaPorte)
            Return _mercancia
        End Function

        Public Function MercanciaGuarda(ByRef m As Mercancia, ByRef msgSalida As String) As Boolean
            Return _mercanciaConexiones.MercanciaGuarda(m, msgSalida)
        End Function

        ''' <summary>
        ''' The connection receives empresa before usuario, and the same suggestion text fills both
        ''' of the last two arguments.
        ''' </summary>
        Public Function CatalogoArticulos(ByRef usuario As String, ByRef empresa As String, ByRef sugerenciaArticulo As String) As DataTable
            Return _mercanciaConexiones.ArticulosCatalogo(empresa, usuario, sugerenciaArticulo, sugerenciaArticulo)
        End Function

        ''' <summary>
        ''' Builds the two string columns, Cadena and Campo2, that both movement methods fill before
        ''' handing the table to the merchandise connection; the names must match what those methods
        ''' write.
        ''' </summary>
        Private Function TablaMovimientos() As DataTable
            Dim dt As DataTable = New DataTable()
            Dim col As DataColumn = New DataColumn()
            Dim col2 As DataColumn = New DataColumn()

            col.DataType = GetType(String)
            col.ColumnName = "Cadena"
            col2.DataType = GetType(String)
            col2.ColumnName = "Campo2"

            dt.Columns.Add(col)
            dt.Columns.Add(col2)

            Return dt
        End Function

        Public Function MovimientosParaImportar(ByRef usuario As String,
                ByRef tipoMovimiento As String,
                ByRef empresa As String,
                ByRef sucursal As String,
                ByRef filtroVariable As String,
                ByRef folio As String,
                ByRef fechaInicio As Date,
                ByRef fechaFin As Date,
                ByRef listaMovtos As List(Of String)) As DataTable

            ' Each requested movement becomes one row with an empty Campo2, while dates and
            ' filters travel as separate arguments; an empty list yields a table with columns and
            ' no rows.
            Dim dt As DataTable = TablaMovimientos()

            For Each mov As String In listaMovtos
                Dim reg As DataRow = dt.NewRow()
                reg("Cadena") = mov
                reg("Campo2") = String.Empty
                dt.Rows.Add(reg)
            Next

            Return _mercanciaConexiones.MovimientosCatalogo(usuario, tipoMovimiento, empresa, sucursal,
             filtroVariable, folio, fechaInicio, fechaFin, dt)
        End Function

        Public Function MovimientosRealizarImportacion(ByRef listaMovtos As List(Of String),
                 ByRef msgSalida As String) As Boolean

            Dim dt As DataTable = TablaMovimientos()
            For Each mov As String In listaMovtos
                Dim reg As DataRow = dt.NewRow()
                ' Each entry must contain a semicolon: 'A12;B3' gives Cadena 'A12' and Campo2
                ' 'B3', further parts are ignored, and an entry without a semicolon makes items(1)
                ' throw IndexOutOfRangeException.
                Dim items As String() = mov.Split(";")
                reg("Cadena") = items(0)
                reg("Campo2") = items(1)
                dt.Rows.Add(reg)
            Next
            Return _mercanciaConexiones.MovimientosImportar(_llaveGeneradaCartaPorte, dt, msgSalida)
        End Function

        Public Function VehiculosCatalogo(ByRef usuario As String, ByRef empresa As String, ByRef marca As String, ByRef sugerencia As String) As DataTable
            Return _transporteConexiones.Catalogo(usuario, empresa, marca, sugerencia)
        End Function

        Public Function ObtenerTotalMercanciasPeligrosas() As Integer
            Dim tabla As DataTable = _transporteConexiones.ObtenerTotalMercanciasPeligrosas(_llaveGeneradaCartaPorte)
            ' The total is the first column of the first row; an empty result makes Rows(0) throw.
            Return Integer.Parse(tabla.Rows(0)(0))
        End Function

        ''' <summary>
        ''' With no transport row stored, the result is a Transporte holding only the carta porte
        ''' key, so callers get a blank object rather than Nothing.
        ''' </summary>
        Public Function ObtenerDatosVehiculo() As Transporte
            Dim vehiculo = New Transporte(_llaveGeneradaCartaPorte)
            Dim tabla As DataTable = _transporteConexiones.ObtenerDatosTransporte(_llaveGeneradaCartaPorte)
            Dim reg As DataRow = Nothing
            If tabla.Rows.Count > 0 Then
                reg = tabla.Rows(0)
                vehiculo.PermSct = reg("PermSCT").ToString
                vehiculo.NumPermisoSct = reg("NumPermisoSCT").ToString
                vehiculo.ConfigVehicular = reg("ConfigVehicular").ToString
                vehiculo.Placa = reg("PlacaVM").ToString
                vehiculo.AnioModelo = reg("AnioModelo").ToString
                vehiculo.Aseguradora = reg("AseguraRespCivil").ToString
                vehiculo.Poliza = reg("PolizaRespCivil").ToString
                vehiculo.AseguradoraMedAmbiente = reg("AseguraMedioAmbiente").ToString
                vehiculo.PolizaMedAmbiente = reg("PolizaMedAmbiente").ToString
                vehiculo.AseguradoraCarga = reg("AseguraCarga").ToString
                vehiculo.PolizaCarga = reg("PolizaCarga").ToString
                vehiculo.PrimaSeguro = Decimal.Parse(reg("PrimaSeguro"))
                ' Boolean.Parse accepts only the text True or False, in any case, and throws for
                ' other values such as 1.
                vehiculo.TieneRemolque1 = Boolean.Parse(reg("Remolque1"))
                vehiculo.TieneRemolque2 = Boolean.Parse(reg("Remolque2"))
                vehiculo.PesoVehicular = Decimal.Parse(reg("pesoVehicular"))
                vehiculo.LogisticaInversa = Boolean.Parse(reg("LogisticaInversa"))
                ' Trailer subtype and plate are read only when the matching flag is set; otherwise
                ' they are blanked, so row values for an absent trailer never reach the object.
                If vehiculo.TieneRemolque1 Then
                    vehiculo.SubTipoRem1 = reg("SubTipoRem1").ToString
                    vehiculo.Placa1 = reg("Placa1").ToString
                Else
                    vehiculo.SubTipoRem1 = String.Empty
                    vehiculo.Placa1 = String.Empty
                End If

                If vehiculo.TieneRemolque2 Then
                    vehiculo.SubTipoRem2 = reg("SubTipoRem2").ToString
                    vehiculo.Placa2 = reg("Placa2").ToString
                Else
                    vehiculo.SubTipoRem2 = String.Empty
                    vehiculo.Placa2 = String.Empty
                End If
            End If

            Return vehiculo
        End Function

        Public Function VehiculoGuarda(ByRef t As Transporte, ByRef msgSalida As String) As Boolean
            Return _transporteConexiones.GuardaDatosVehiculo(t, msgSalida)
        End Function

        ''' <summary>
        ''' Scans the MERCANCIA tab parameters for the REGEXP_CARACTERES_NOVALIDOS key with a
        ''' case-sensitive match and returns the first hit's value, or an empty string when the key
        ''' is absent.
        ''' </summary>
        Public Function ObtenCaracteresInvalidosMercancia() As String
            Dim parametros As DataTable = _validacionConexiones.ObtenParametrosPestana("MERCANCIA")
            Dim res As String = String.Empty

            For Each reg As DataRow In parametros.Rows
                If reg("clave").ToString().Equals("REGEXP_CARACTERES_NOVALIDOS") Then
                    Return reg("valor").ToString()
                End If
            Next

            Return res
        End Function

        Public Function OperadorGuarda(ByRef operador As Operador, ByRef msgSalida As String) As Boolean
            Return _operadorConexiones.OperadorGuarda(operador, msgSalida)
        End Function

        ''' <summary>
        ''' Returns an Operador holding only the key when no row is stored.
        ''' </summary>
        Public Function OperadorCarga() As Operador
            Dim tabla As DataTable = _operadorConexiones.OperadorCarga(_llaveGeneradaCartaPorte)
            Dim operador = New Operador(_llaveGeneradaCartaPorte)
            If tabla.Rows.Count > 0 Then
                Dim reg As DataRow = tabla.Rows(0)
                operador.TipoFigura = reg("TipoFigura").ToString
                operador.Rfc = reg("RfcFiguraTransporte").ToString
                operador.NumLicencia = reg("NumLicencia").ToString
                operador.EsTransportistaExtranjero = Boolean.Parse(reg("EsTransportistaExtranjero"))
                operador.EsTransportistaNacional = Boolean.Parse(reg("EsTransportistaNacional"))
                operador.NumRegIdTrib = reg("NumRegIdTribTransportista").ToString
                operador.Nombre = reg("Nombre").ToString
                operador.ApPaterno = reg("ApPaterno").ToString
                operador.ApMaterno = reg("ApMaterno").ToString
                operador.ResidenciaFiscal = reg("ResidenciaFiscalFigura").ToString
                operador.Calle = reg("Calle").ToString
                operador.NumExt = reg("NumeroExterior").ToString
                operador.NumInt = reg("NumeroInterior").ToString
                operador.SinNumInt = Boolean.Parse(reg("SinNumeroInterior"))
                operador.SinNumExt = Boolean.Parse(reg("SinNumeroExterior"))
                operador.Pais = reg("Pais").ToString
                operador.Estado = reg("Estado").ToString
                operador.Municipio = reg("Municipio").ToString
                operador.Localidad = reg("Localidad").ToString
                operador.Colonia = reg("Colonia").ToString
                operador.CodigoPostal = reg("CodigoPostal").ToString
                operador.Referencia = reg("Referencia").ToString
                Dim cadPartes As String = String.Empty
                cadPartes = reg("PartesTransporte").ToString()
                ' Transport parts are stored as one semicolon-separated string. The text is split
                ' only when it contains a semicolon, so 'A;B' adds A and B, a lone 'A' adds
                ' nothing, and a trailing semicolon adds an empty part.
                If cadPartes.Contains(";") Then
                    Dim partes() As String = cadPartes.Split(";")
                    For Each p As String In partes
                        operador.AnadeParteTransporte(p)
                    Next
                End If
            End If
            Return operador
        End Function

        Public Function ObtenCatalogoOperador(ByRef usuario As String,
                 ByRef empresa As String,
                 ByRef sucursal As String,
                 ByRef sugerencia As String) As DataTable

            Return _operadorConexiones.OperadorCatalogo(usuario, empresa, sucursal, sugerencia)

        End Function

        Public Function ObtenIndiceUbicaciones() As DataTable
            Return _ubicacionConexiones.UbicacionesActivas(_llaveGeneradaCartaPorte)
        End Function
    End Class
End Namespace
