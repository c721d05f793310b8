' Runs reporting stored procedures for delivery costs and delivery periods and returns their
' results, either as raw DataSets or, for the cost report, mapped into ReporteRepartoDisplay rows.
' ObtenDatos calls ObtenDatosDataSet, takes the first result table and derives total cost, cost
' per unit and cost per kilometre for each row. Each query method disposes the shared
' Glb_cnnServer connection, builds a stored-procedure command on it and lets SqlDataAdapter.Fill
' open and close it. ReporteRepartoDisplay is the property bag holding one mapped row.
Imports calvaTix.RegistroReparto.Reporte
Imports System.Data.SqlClient

Namespace RegistroReparto.Reporte
Public Class RegistroRepartoConexiones

    ''' <summary>
    ''' Maps each row of the first result table into a display object, keeping row order; an empty
    ''' result gives an empty list. Although most parameters are ByRef, none is reassigned here or
    ''' in the methods below, so the caller's variables come back unchanged.
    ''' </summary>
    Public Function ObtenDatos(ByVal opcion As Integer, ByRef dtRegion As DataTable, ByRef dtZona As DataTable, ByRef dtSucursal As DataTable, ByRef empresa As String, ByRef fechaInicio As DateTime, ByRef fechaFin As DateTime, Optional ByRef sucursal As String = "", Optional ByRef salida As String = "", Optional ByRef movimiento As String = "") As List(Of ReporteRepartoDisplay)
        Dim ds As DataSet = ObtenDatosDataSet(opcion, dtRegion, dtZona, dtSucursal, empresa, fechaInicio, fechaFin, sucursal, salida, movimiento)
        ' Only Tables(0) is read, so any further result sets are ignored; if the procedure returns
        ' no result set at all, this indexing throws.
        Dim dt As DataTable = ds.Tables(0)
        Dim dr As DataRow = Nothing

        Dim reportesDisplay As New List(Of ReporteRepartoDisplay)
        Dim reporteDisplay As ReporteRepartoDisplay = Nothing

        For i = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)
            reporteDisplay = New ReporteRepartoDisplay
            ' Text columns go through Contiene, so a column absent from the result leaves the
            ' field empty instead of throwing.
            reporteDisplay.IdZona = Contiene(dt, dr, "idZona")
            reporteDisplay.Zona = Contiene(dt, dr, "Zona")
            reporteDisplay.Sucursal = Contiene(dt, dr, "sucursal")
            reporteDisplay.IdSalida = Contiene(dt, dr, "idSalida")
            ' The date arrives as text: a DateTime column becomes its ToString form in the current
            ' culture.
            reporteDisplay.Fecha = Contiene(dt, dr, "fechaSalida")
            ' Numeric columns are read directly and parsed from their text in the current culture;
            ' a missing column or a DBNull value throws here instead of defaulting to zero.
            reporteDisplay.TotalOtrosGastos = Decimal.Parse(dr("totalOtrosGastos"))
            reporteDisplay.TotalGasolina = Decimal.Parse(dr("totalGasolina"))
            ' UnidadesEntregadas is an Integer, so the parsed Decimal is rounded to the nearest
            ' whole number with ties to even: 40.5 becomes 40 and 41.5 becomes 42.
            reporteDisplay.UnidadesEntregadas = Decimal.Parse(dr("totalEntregadas"))
            reporteDisplay.KmRecorridos = Decimal.Parse(dr("totalDistanciaRecorrida"))
            reporteDisplay.TotalSalarios = Decimal.Parse(dr("totalSalarios"))
            ' Total cost is other expenses plus fuel plus salaries, and it must be computed before
            ' the two ratios that divide it; for example 100 + 250 + 650 gives 1000.
            reporteDisplay.TotalGasto = reporteDisplay.TotalOtrosGastos + reporteDisplay.TotalGasolina + reporteDisplay.TotalSalarios
            ' Divides by the already rounded unit count: 1000 over 40 units gives 25. Zero units
            ' raises DivideByZeroException, which ends the whole mapping.
            reporteDisplay.CostoPorUnidad = reporteDisplay.TotalGasto / reporteDisplay.UnidadesEntregadas

            ' Like the delivered count, these piece counts are rounded into Integer properties;
            ' they take no part in the cost calculations.
            reporteDisplay.UnidadesEagle = Decimal.Parse(dr("piezasEagle"))
            reporteDisplay.UnidadesLincoln = Decimal.Parse(dr("piezasLincoln"))

            ' Uses the unrounded Decimal distance: 1000 over 200 km gives 5. A zero distance also
            ' raises DivideByZeroException.
            reporteDisplay.CostoPorKm = reporteDisplay.TotalGasto / reporteDisplay.KmRecorridos

            reportesDisplay.Add(reporteDisplay)

        Next


        Return reportesDisplay
    End Function

    ''' <summary>
    ''' Builds and runs regrep.ReporteCostos and returns every result set it produces; ObtenDatos
    ''' relies on the first one. The three DataTable arguments go through AddWithValue, which sends
    ''' them as table-valued parameters.
    ''' </summary>
    Public Function ObtenDatosDataSet(ByVal opcion As Integer, ByRef dtRegion As DataTable, ByRef dtZona As DataTable, ByRef dtSucursal As DataTable, ByRef empresa As String, ByRef fechaInicio As DateTime, ByRef fechaFin As DateTime, Optional ByRef sucursal As String = "", Optional ByRef salida As String = "", Optional ByRef movimiento As String = "") As DataSet
        Dim cmd As SqlCommand = Nothing
        ' Glb_cnnServer is disposed, and so closed, before the command is built on it;
        ' SqlDataAdapter.Fill opens a closed connection itself and returns it to the closed state
        ' afterwards.
        Glb_cnnServer.Dispose()
        cmd = New SqlCommand("regrep.ReporteCostos", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@ParIntOpcion", opcion)
        ' Input is already the default direction, so these Direction assignments restate it
        ' without changing behaviour.
        cmd.Parameters("@ParIntOpcion").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabRegion", dtRegion)
        cmd.Parameters("@ParTabRegion").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabZona", dtZona)
        cmd.Parameters("@ParTabZona").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabSucursal", dtSucursal)
        cmd.Parameters("@ParTabSucursal").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        cmd.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDatFechaInicio", fechaInicio)
        cmd.Parameters("@ParDatFechaInicio").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDatFechaFin", fechaFin)
        cmd.Parameters("@ParDatFechaFin").Direction = ParameterDirection.Input
        ' Optional filters are added only when they hold non-blank text; a blank or Nothing value
        ' leaves the parameter out entirely rather than sending an empty string.
        If (Not String.IsNullOrWhiteSpace(sucursal)) Then
            cmd.Parameters.AddWithValue("@ParCadSucursal", sucursal)
            cmd.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input
        End If

        If (Not String.IsNullOrWhiteSpace(salida)) Then
            cmd.Parameters.AddWithValue("@ParCadSalida", salida)
            cmd.Parameters("@ParCadSalida").Direction = ParameterDirection.Input
        End If

        If (Not String.IsNullOrWhiteSpace(movimiento)) Then
            ' The movement is parsed as Int32 before the query runs, so non-numeric text throws
            ' FormatException and digits beyond the Int32 range throw OverflowException.
            cmd.Parameters.AddWithValue("@ParIntMovimiento", Int32.Parse(movimiento))
            cmd.Parameters("@ParIntMovimiento").Direction = ParameterDirection.Input
        End If


        Dim ds As New DataSet
        Dim oAdapter As New SqlDataAdapter(cmd)
        ' Fill runs the procedure and adds one DataTable per result set to ds.
        oAdapter.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Same pattern as ObtenDatosDataSet against regrep.ReporteEntregasTiempoForma, with the branch
    ''' as the only optional filter; the raw DataSet goes straight back to the caller.
    ''' </summary>
    Public Function ObtenDatosPeriodo(ByVal opcion As Integer, ByRef dtRegion As DataTable, ByRef dtZona As DataTable, ByRef dtSucursal As DataTable, ByRef empresa As String, ByRef fechaInicio As DateTime, ByRef fechaFin As DateTime, Optional ByRef sucursal As String = "") As DataSet
        Dim cmd As SqlCommand = Nothing
        Glb_cnnServer.Dispose()
        cmd = New SqlCommand("regrep.ReporteEntregasTiempoForma", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@ParIntOpcion", opcion)
        cmd.Parameters("@ParIntOpcion").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabRegion", dtRegion)
        cmd.Parameters("@ParTabRegion").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabZona", dtZona)
        cmd.Parameters("@ParTabZona").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabSucursal", dtSucursal)
        cmd.Parameters("@ParTabSucursal").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        cmd.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDatFechaInicio", fechaInicio)
        cmd.Parameters("@ParDatFechaInicio").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDatFechaFin", fechaFin)
        cmd.Parameters("@ParDatFechaFin").Direction = ParameterDirection.Input
        If (Not String.IsNullOrWhiteSpace(sucursal)) Then
            cmd.Parameters.AddWithValue("@ParCadSucursal", sucursal)
            cmd.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input
        End If

        Dim ds As New DataSet
        Dim oAdapter As New SqlDataAdapter(cmd)
        oAdapter.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Returns the named column's value as text when the table has that column, otherwise an empty
    ''' string; a DBNull value also becomes an empty string through ToString.
    ''' </summary>
    Private Function Contiene(ByRef dt As DataTable, ByRef dr As DataRow, ByRef nombre As String) As String
        If (dt.Columns.Contains(nombre)) Then
            Return dr(nombre).ToString()
        End If

        Return String.Empty
    End Function

    Public Function ReporteCostosCorregido(ByRef fechaInicio As DateTime, ByRef fechaFin As DateTime, ByVal idOpcion As Integer, ByRef dtZonas As DataTable, ByRef dtSucursal As DataTable, Optional ByRef zonaEspecifica As String = "", Optional ByRef sucursalEspecifica As String = "", Optional ByRef salidaEspecifica As String = "", Optional ByVal movimientoEspecifico As Integer = 0) As DataSet
        Dim cmd As SqlCommand = Nothing
        Glb_cnnServer.Dispose()
        cmd = New SqlCommand("regrep.ReporteCostosReparto", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@ParIntOpcion", idOpcion)
        cmd.Parameters("@ParIntOpcion").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabZona", dtZonas)
        cmd.Parameters("@ParTabZona").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabSucursal", dtSucursal)
        cmd.Parameters("@ParTabSucursal").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadZonaEspecifica", zonaEspecifica)
        cmd.Parameters("@ParCadZonaEspecifica").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadSucursalEspecifica", sucursalEspecifica)
        cmd.Parameters("@ParCadSucursalEspecifica").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadSalidaEspecifica", salidaEspecifica)
        cmd.Parameters("@ParCadSalidaEspecifica").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParIntMovimientoEspecifico", movimientoEspecifico)
        cmd.Parameters("@ParIntMovimientoEspecifico").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDateFechaInicio", fechaInicio)
        cmd.Parameters("@ParDateFechaInicio").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDateFechaFin", fechaFin)
        cmd.Parameters("@ParDateFechaFin").Direction = ParameterDirection.Input

        Dim ds As New DataSet
        Dim oAdapter As New SqlDataAdapter(cmd)
        oAdapter.Fill(ds)
        Return ds
    End Function

    Public Function ReportePeriodosRepartoCorregido(ByVal opcion As Integer, ByRef fechaInicio As DateTime, ByRef fechaFin As DateTime, ByRef zonas As DataTable, ByRef sucursales As DataTable, Optional ByRef zonaEspecifica As String = "", Optional ByRef sucursalEspecifica As String = "") As DataSet
        Dim cmd As SqlCommand = Nothing
        Glb_cnnServer.Dispose()
        cmd = New SqlCommand("regrep.ReportePeriodosRepartoCorregido", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@ParIntOpcion", opcion)
        cmd.Parameters("@ParIntOpcion").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDatFechaInicio", fechaInicio)
        cmd.Parameters("@ParDatFechaInicio").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParDatFechaFin", fechaFin)
        cmd.Parameters("@ParDatFechaFin").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabZonas", zonas)
        cmd.Parameters("@ParTabZonas").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParTabSucursales", sucursales)
        cmd.Parameters("@ParTabSucursales").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadZonaEspecifica", zonaEspecifica)
        cmd.Parameters("@ParCadZonaEspecifica").Direction = ParameterDirection.Input
        cmd.Parameters.AddWithValue("@ParCadSucursalEspecifica", sucursalEspecifica)
        cmd.Parameters("@ParCadSucursalEspecifica").Direction = ParameterDirection.Input

        Dim ds As New DataSet
        Dim oAdapter As New SqlDataAdapter(cmd)
        oAdapter.Fill(ds)
        Return ds
    End Function


End Class

''' <summary>
''' Holds one mapped row of the cost report; ObtenDatos fills every property, computing TotalGasto,
''' CostoPorUnidad and CostoPorKm from the others.
''' </summary>
Public Class ReporteRepartoDisplay
    Private _idZona As String
    Private _idSalida As String
    Private _zona As String
    Private _sucursal As String
    Private _totalOtrosGastos As Decimal
    Private _totalGasolina As Decimal
    Private _totalSalarios As Decimal
    ''' <summary>
    ''' TotalGasto and the two cost ratios are stored values, not recomputed on read, so changing a
    ''' component total afterwards leaves them as they were.
    ''' </summary>
    Private _totalGasto As Decimal
    Private _unidadesEagle As Integer
    Private _unidadesLincoln As Integer
    Private _unidadesEntregadas As Integer
    Private _costoPorUnidad As Decimal
    Private _kmRecorridos As Decimal
    Private _costoPorKm As Decimal
    Private _fecha As String

    ''' <summary>
    ''' Strings start empty rather than Nothing; numeric fields not assigned here, such as
    ''' TotalGasto, CostoPorKm and the two piece counts, start at zero by default.
    ''' </summary>
    Public Sub New()
        _idSalida = String.Empty
        _idZona = String.Empty
        _zona = String.Empty
        _sucursal = String.Empty
        _totalOtrosGastos = 0D
        _totalGasolina = 0D
        _totalSalarios = 0D
        _totalGasolina = 0D
        _unidadesEntregadas = 0
        _costoPorUnidad = 0D
        KmRecorridos = 0D
        Fecha = String.Empty
    End Sub

    Public Property IdZona() As String
        Get
            Return _idZona
        End Get
        Set(ByVal value As String)
            _idZona = value
        End Set
    End Property
    Public Property Zona() As String
        Get
            Return _zona
        End Get
        Set(ByVal value As String)
            _zona = value
        End Set
    End Property
    Public Property Sucursal() As String
        Get
            Return _sucursal
        End Get
        Set(ByVal value As String)
            _sucursal = value
        End Set
    End Property
    Public Property TotalOtrosGastos() As Decimal
        Get
            Return _totalOtrosGastos
        End Get
        Set(ByVal value As Decimal)
            _totalOtrosGastos = value
        End Set
    End Property
    Public Property TotalGasolina() As Decimal
        Get
            Return _totalGasolina
        End Get
        Set(ByVal value As Decimal)
            _totalGasolina = value
        End Set
    End Property
    Public Property TotalSalarios() As Decimal
        Get
            Return _totalSalarios
        End Get
        Set(ByVal value As Decimal)
            _totalSalarios = value
        End Set
    End Property
    Public Property TotalGasto() As Decimal
        Get
            Return _totalGasto
        End Get
        Set(ByVal value As Decimal)
            _totalGasto = value
        End Set
    End Property
    Public Property UnidadesEntregadas() As Integer
        Get
            Return _unidadesEntregadas
        End Get
        Set(ByVal value As Integer)
            _unidadesEntregadas = value
        End Set
    End Property
    Public Property CostoPorUnidad() As Decimal
        Get
            Return _costoPorUnidad
        End Get
        Set(ByVal value As Decimal)
            _costoPorUnidad = value
        End Set
    End Property
    Public Property IdSalida() As String
        Get
            Return _idSalida
        End Get
        Set(ByVal value As String)
            _idSalida = value
        End Set
    End Property
    Public Property KmRecorridos() As Decimal
        Get
            Return _kmRecorridos
        End Get
        Set(ByVal value As Decimal)
            _kmRecorridos = value
        End Set
    End Property
    Public Property Fecha() As String
        Get
            Return _fecha
        End Get
        Set(ByVal value As String)
            _fecha = value
        End Set
    End Property
    Public Property UnidadesEagle() As Integer
        Get
            Return _unidadesEagle
        End Get
        Set(ByVal value As Integer)
            _unidadesEagle = value
        End Set
    End Property
    Public Property UnidadesLincoln() As Integer
        Get
            Return _unidadesLincoln
        End Get
        Set(ByVal value As Integer)
            _unidadesLincoln = value
        End Set
    End Property
    Public Property CostoPorKm() As Decimal
        Get
            Return _costoPorKm
        End Get
        Set(ByVal value As Decimal)
            _costoPorKm = value
        End Set
    End Property
End Class
End Namespace
