Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO

''' <summary>
''' Data access of the stock reports, kardex and stock maintenance: the stored
''' procedures they call, the combos they fill, month helpers and the stock upkeep helpers.
''' </summary>
Partial Module Conexiones

    Private Function ComandoSP(ByVal Nombre As String, ByVal ParamArray Pares() As Object) As SqlCommand
        Dim cmd = AlmComando(Nombre, Nothing, Pares)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0
        Return cmd
    End Function

    ''' <summary>Transfers sent from a branch that the receiving branch has not received yet.</summary>
    Public Function ALM_SP_ArticulosEnTransito(ByVal SucursalOrigen As String, ByVal SucursalDestino As String, ByVal Movimiento As String) As SqlDataReader
        Return ComandoSP("ALM_SP_ArticulosEnTransito", "@Id_Empresa", Trim(Glb_Id_Empresa), "@SucursalOrigen", Trim(SucursalOrigen),
                         "@SucursalDestino", Trim(SucursalDestino), "@Movimiento", Trim(Movimiento)).ExecuteReader()
    End Function

    ''' <summary>Stocked articles whose last exit is older than Dias days before Fecha.</summary>
    Public Function ALM_SP_RPT_ART_LENTO_MOVTO(ByVal Empresa As String, ByVal Sucursal As String, ByVal CodigoSDK As String, ByVal Filtro As String,
                                               ByVal Division As String, ByVal Depto As String, ByVal Familia As String,
                                               ByVal Dias As Integer, ByVal Fecha As String) As SqlDataReader
        Return ComandoSP("ALM_SP_RPT_ART_LENTO_MOVTO", "@Id_Empresa", Empresa, "@Id_Sucursal", Sucursal, "@CodigoSDK", CodigoSDK, "@Filtro", Filtro,
                         "@Division", Division, "@Depto", Depto, "@Familia", Familia, "@Dias", Dias, "@Fecha", Fecha).ExecuteReader()
    End Function

    ''' <summary>Stocked articles today with their last entry and exit (second tab).</summary>
    Public Function ALM_SP_RPT_ART_LENTO_MOVTO_RR(ByVal Empresa As String, ByVal Sucursal As String, ByVal CodigoSDK As String, ByVal Filtro As String,
                                                  ByVal Division As String, ByVal Depto As String, ByVal Familia As String) As SqlDataReader
        Return ComandoSP("ALM_SP_RPT_ART_LENTO_MOVTO_RR", "@Id_Empresa", Empresa, "@Id_Sucursal", Sucursal, "@CodigoSDK", CodigoSDK, "@Filtro", Filtro,
                         "@Division", Division, "@Depto", Depto, "@Familia", Familia).ExecuteReader()
    End Function

    ''' <summary>Kardex rows of an article ("0" = all) between two dates, in a branch ("0" = all).</summary>
    Public Function RPT_SP_KARDEX(ByVal Empresa As String, ByVal Articulo As String, ByVal FechaIni As String, ByVal FechaFin As String, ByVal Sucursal As String) As SqlDataReader
        Return ComandoSP("RPT_SP_KARDEX", "@Id_Empresa", Empresa, "@Articulo", Articulo, "@FechaIni", FechaIni, "@FechaFin", FechaFin, "@Id_Sucursal", Sucursal).ExecuteReader()
    End Function

    ''' <summary>Average cost in Existencias against the kardex's, movement by movement.</summary>
    Public Function RPT_SP_MonitorCostos(ByVal Empresa As String, ByVal Articulo As String, ByVal Sucursal As String) As SqlDataReader
        Return ComandoSP("RPT_SP_MonitorCostos", "@Id_Empresa", Empresa, "@Articulo", Articulo, "@Id_Sucursal", Sucursal).ExecuteReader()
    End Function

    ''' <summary>Recalculates the stock balances of a company for a year.</summary>
    Public Function SP_ActualizaExistencias(ByVal Empresa As String, ByVal Ejercicio As String) As Boolean
        Try
            ComandoSP("SP_ActualizaExistencias", "@Id_Empresa", Empresa, "@Ejercicio", CInt(Val(Ejercicio))).ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SP_ActualizaExistencias")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recalculates the average cost of the movement's lines and of the later movements of its
    ''' articles. Returns {error number ("0" = done), message, movement}.
    ''' </summary>
    Public Function ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO(ByVal Sucursal As String, ByVal Movimiento As String) As String()
        Dim r As String() = New String(3) {"1", "", Movimiento, ""}
        Try
            Dim cmd = ComandoSP("ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO", "@Id_Sucursal", Trim(Sucursal), "@Movimiento", Trim(Movimiento))
            cmd.Parameters.Add("@iError", SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 500).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            r(0) = CStr(If(IsDBNull(cmd.Parameters("@iError").Value), 0, cmd.Parameters("@iError").Value))
            r(1) = CStr(If(IsDBNull(cmd.Parameters("@msg").Value), "", cmd.Parameters("@msg").Value))
        Catch ex As Exception
            r(1) = ex.Message
        End Try
        Return r
    End Function

    ''' <summary>Stock of an article in a branch ("TODAS" = all) at the end of the given day.</summary>
    Public Function ExistenciaArticulo(ByVal Articulo As String, ByVal Empresa As String, ByVal Sucursal As String, ByVal Fecha As String,
                                       ByVal Opc1 As String, ByVal Opc2 As String, ByVal Tx As SqlTransaction) As Decimal
        Dim todas = {"", "0", "TODAS", "TODOS"}.Contains(UCase(Trim(Sucursal)))
        Dim Sql = "SELECT COALESCE(SUM(MID.Entrada - MID.Salida), 0) FROM MovtosInvent MI INNER JOIN MovtosInventDet MID " &
                  "ON MI.Movimiento = MID.Movimiento AND MI.Id_Empresa = MID.Id_Empresa " &
                  "WHERE MI.Id_Empresa = @Id_Empresa AND MI.Estatus = 'Actualizad' AND MID.Articulo = @Articulo AND MI.Fecha < @Fecha" &
                  If(todas, "", " AND MID.Id_Sucursal = @Id_Sucursal")
        Using cmd As New SqlCommand(Sql, If(Tx IsNot Nothing, Tx.Connection, Glb_cnnServer), Tx)
            cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Empresa))
            cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
            cmd.Parameters.AddWithValue("@Fecha", CDate(Fecha).Date.AddDays(1))
            cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(Sucursal))
            Return Valor(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>The description (name) of an article, "" when it does not exist.</summary>
    Public Function TraeArticuloDescripcion(ByVal Articulo As String) As String
        Using cmd As New SqlCommand("SELECT Nombre FROM alm.Articulos WHERE Articulo = @Articulo", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
            Return Trim(If(cmd.ExecuteScalar(), "").ToString)
        End Using
    End Function

    Private Sub LlenaComboTabla(ByVal Cbo As Object, ByVal Sql As String, ByVal Todos As Boolean, ByVal ValorTodos As Object, ByVal TextoTodos As String)
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(Sql, Glb_cnnServer)
            da.Fill(dt)
        End Using
        LlenaComboTabla(Cbo, dt, Todos, ValorTodos, TextoTodos)
    End Sub

    ''' <summary>Binds the table (value column first, text second); Todos puts ValorTodos/TextoTodos first.</summary>
    Private Sub LlenaComboTabla(ByVal Cbo As Object, ByVal dt As DataTable, ByVal Todos As Boolean, ByVal ValorTodos As Object, ByVal TextoTodos As String)
        If Todos Then
            Dim r = dt.NewRow
            r(0) = ValorTodos : r(1) = TextoTodos
            dt.Rows.InsertAt(r, 0)
        End If
        Cbo.DataSource = Nothing
        Cbo.ValueMember = dt.Columns(0).ColumnName
        Cbo.DisplayMember = dt.Columns(1).ColumnName
        Cbo.DataSource = dt
    End Sub

    ''' <summary>Fills a combo from a table's value and text fields; Todos adds TODOS (value 0) first.</summary>
    Public Sub pubRellenarCbos(ByVal Cbo As Object, ByVal Tabla As String, ByVal CampoValor As String, ByVal CampoTexto As String,
                               ByVal Todos As Boolean, ByVal Ordenar As Boolean)
        LlenaComboTabla(Cbo, "SELECT " & CampoValor & ", " & CampoTexto & " FROM " & Tabla & If(Ordenar, " ORDER BY " & CampoTexto, ""), Todos, 0, "TODOS")
    End Sub

    ''' <summary>Fills a combo with the branch types (Gob_Sucursales.Cve_Tipo), TODAS first.</summary>
    Public Sub pubRellenarCboTipoSucursalTodas(ByVal Cbo As Object)
        LlenaComboTabla(Cbo, "SELECT DISTINCT Cve_Tipo AS Valor, Cve_Tipo AS Texto FROM Gob_Sucursales ORDER BY Cve_Tipo", True, "", "TODAS")
    End Sub

    Private ReadOnly Meses As String() = {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"}

    ''' <summary>The kardex report of an article (rptKardexArticulos.rpt) on its rows, shown in FrmReporte.</summary>
    Public Sub MuestraReporteKardex(ByVal Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal Datos As DataTable, ByVal Titulo As String, ByVal Articulo As String)
        Dim Frm As New FrmReporte
        NombreReporteCrystal = "rptKardexArticulos.rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
        Reporte.SetDataSource(Datos)
        Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
        Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Titulo & " : " & Trim(Articulo) & "'"
        Frm.Text = Titulo
        Frm.Visor.ReportSource = Reporte
        Frm.WindowState = FormWindowState.Maximized
        Frm.Show()
    End Sub

    ''' <summary>Month number of a Spanish month name (ENERO = 1), 0 when unknown.</summary>
    Public Function NumMes(ByVal Nombre As String) As Integer
        Return Array.IndexOf(Meses, UCase(Trim(Nombre))) + 1
    End Function

    ''' <summary>Month number of a Spanish month name as two digits ("01").</summary>
    Public Function NumMesTexto(ByVal Nombre As String) As String
        Return String.Format("{0:00}", NumMes(Nombre))
    End Function

    ''' <summary>Spanish month name of a month number (1 = ENERO), "" when out of range.</summary>
    Public Function NombreMes(ByVal Mes As Integer) As String
        If Mes < 1 Or Mes > 12 Then Return ""
        Return Meses(Mes - 1)
    End Function

    ''' <summary>Last day of the named month of a year.</summary>
    Public Function UltimoDiaMes(ByVal Anio As Integer, ByVal NombreDelMes As String) As Integer
        Dim m = NumMes(NombreDelMes)
        If m = 0 Then m = 12
        Return Date.DaysInMonth(Anio, m)
    End Function

    ''' <summary>Last day of the month of a date.</summary>
    Public Function pubUltDiaMes(ByVal Fecha As Date) As Integer
        Return Date.DaysInMonth(Fecha.Year, Fecha.Month)
    End Function

    ''' <summary>Short Spanish month name (1 = Ene).</summary>
    Public Function pubMesCorto(ByVal Mes As Integer) As String
        Return StrConv(Left(NombreMes(Mes), 3), VbStrConv.ProperCase)
    End Function

    ''' <summary>The store key (Gob_Rel_DirEmpSuc.Clave) of a branch of the current company.</summary>
    Public Function pubTraerClaveSucursal(ByVal IdSucursal As String) As String
        Using cn As New SqlConnection(CadenaConexion), cmd As New SqlCommand("SELECT Clave FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @Id_Empresa AND Id_Sucursal = @Id_Sucursal", cn)
            cn.Open()
            cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
            cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(IdSucursal))
            Return Trim(If(cmd.ExecuteScalar(), "").ToString)
        End Using
    End Function

    ''' <summary>The branch id of a company's store key (Gob_Rel_DirEmpSuc.Clave).</summary>
    Public Function pubTraerIdSucursal(ByVal Empresa As String, ByVal Tienda As String) As String
        Using cn As New SqlConnection(CadenaConexion), cmd As New SqlCommand("SELECT Id_Sucursal FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @Id_Empresa AND Clave = @Clave", cn)
            cn.Open()
            cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Empresa))
            cmd.Parameters.AddWithValue("@Clave", Trim(Tienda))
            Return Trim(If(cmd.ExecuteScalar(), "").ToString)
        End Using
    End Function

    ''' <summary>Makes sure the article has its Existencias row in the store; Crear adds it when missing.</summary>
    Public Function pubRevisaExistenciasOFI(ByVal Articulo As String, ByVal Tienda As String, ByVal Empresa As String, ByVal Crear As Boolean, ByVal Tx As SqlTransaction) As Boolean
        Try
            Using cn As New SqlConnection(CadenaConexion)
                cn.Open()
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM Existencias WHERE Id_Empresa = @Id_Empresa AND Tienda = @Tienda AND Articulo = @Articulo", cn)
                    cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Empresa))
                    cmd.Parameters.AddWithValue("@Tienda", Trim(Tienda))
                    cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
                    If CInt(cmd.ExecuteScalar()) > 0 Then Return True
                    If Not Crear Then Return False
                    cmd.CommandText = "INSERT INTO Existencias (Id_Empresa, Tienda, Articulo, Existencia, Disponible) VALUES (@Id_Empresa, @Tienda, @Articulo, 0, 0)"
                    Return cmd.ExecuteNonQuery() > 0
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>UPDATE Tabla SET Campos WHERE Donde; returns the rows changed (-1 on error, shown when Mensaje).</summary>
    Public Function Modifica_TablaOFI(ByVal Tabla As String, ByVal Campos As String, ByVal Donde As String, ByVal Tx As SqlTransaction, ByVal Mensaje As Boolean) As Integer
        Try
            Using cn As New SqlConnection(CadenaConexion)
                cn.Open()
                Using cmd As New SqlCommand("UPDATE " & Tabla & " SET " & Campos & " WHERE " & Donde, If(Tx IsNot Nothing, Tx.Connection, cn), Tx)
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            If Mensaje Then MsgBox(ex.Message, MsgBoxStyle.Critical, Tabla)
            Return -1
        End Try
    End Function

    ''' <summary>A database value as Decimal: NULL and empty text are 0.</summary>
    Public Function Valor(ByVal Dato As Object) As Decimal
        If Dato Is Nothing OrElse IsDBNull(Dato) OrElse Trim(Dato.ToString) = "" Then Return 0
        Return CDec(Dato)
    End Function

    ''' <summary>The next tanker-log id (Id_Bitacora).</summary>
    Public Function SiguienteBitacoraPipas(ByVal Tx As SqlTransaction) As Integer
        Using cmd As New SqlCommand("SELECT COALESCE(MAX(Id_Bitacora), 0) + 1 FROM BitacoraPipas", If(Tx IsNot Nothing, Tx.Connection, Glb_cnnServer), Tx)
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

End Module

''' <summary>Company -> region -> zone -> branch lists of the service dashboards.</summary>
Partial Module Conexiones

    Private Function LeeLista(ByVal Sql As String, ByVal Valores As IEnumerable(Of String)) As List(Of String)
        Dim r As New List(Of String)
        Using cmd As New SqlCommand(Sql, Glb_cnnServer)
            Dim i = 0
            For Each v In Valores
                cmd.Parameters.AddWithValue("@p" & i, v)
                i += 1
            Next
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    r.Add(Trim(dr(0).ToString))
                End While
            End Using
        End Using
        Return r
    End Function

    Private Function EnLista(ByVal Campo As String, ByVal Cuantos As Integer, Optional ByVal Desde As Integer = 0) As String
        If Cuantos = 0 Then Return " AND 1 = 0"
        Return " AND " & Campo & " IN (" & String.Join(", ", Enumerable.Range(Desde, Cuantos).Select(Function(i) "@p" & i)) & ")"
    End Function

    ''' <summary>Binds the companies to a list: column 0 the name (shown), column 1 Id_Empresa (the value), the session's company selected.</summary>
    Public Sub LlenarEmprsDataList(ByVal Lista As ListBox)
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT Nombre, Id_Empresa FROM Gob_Empresas ORDER BY Id_Empresa", Glb_cnnServer)
            da.Fill(dt)
        End Using
        Lista.DataSource = Nothing
        Lista.DisplayMember = "Nombre"
        Lista.ValueMember = "Id_Empresa"
        Lista.DataSource = dt
        Lista.SelectedValue = Glb_Id_Empresa
    End Sub

    ''' <summary>Lists the regions of a company's branches.</summary>
    Public Sub LlenarGridConRegion(ByVal Lista As ListBox, ByVal IdEmpresa As String)
        Lista.Items.Clear()
        For Each r In LeeLista("SELECT DISTINCT Region FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @p0 AND COALESCE(Region, '') <> '' ORDER BY Region", {IdEmpresa})
            Lista.Items.Add(r)
        Next
    End Sub

    ''' <summary>Lists the zones of the regions selected in the region list.</summary>
    Public Sub LlenarGridConZona(ByVal Lista As ListBox, ByVal Regiones As ListBox)
        Lista.Items.Clear()
        Dim sel = Regiones.SelectedItems.Cast(Of Object).Select(Function(x) x.ToString).ToList
        For Each z In LeeLista("SELECT DISTINCT Zona FROM Gob_Rel_DirEmpSuc WHERE COALESCE(Zona, '') <> ''" & EnLista("Region", sel.Count) & " ORDER BY Zona", sel)
            Lista.Items.Add(z)
        Next
    End Sub

    ''' <summary>Lists the branches (Id_Sucursal) of the selected company in the selected zones.</summary>
    Public Sub LlenarSucDataListEmp(ByVal Lista As ListBox, ByVal Empresas As ListBox, ByVal Zonas As ListBox)
        Lista.Items.Clear()
        Dim emp = Empresas.SelectedItems.Cast(Of DataRowView).Select(Function(x) x(1).ToString).ToList
        Dim zon = Zonas.SelectedItems.Cast(Of Object).Select(Function(x) x.ToString).ToList
        For Each s In LeeLista("SELECT DISTINCT Id_Sucursal FROM Gob_Rel_DirEmpSuc WHERE 1 = 1" & EnLista("Id_Empresa", emp.Count) &
                               EnLista("Zona", zon.Count, emp.Count) & " ORDER BY Id_Sucursal", emp.Concat(zon))
            Lista.Items.Add(s)
        Next
    End Sub

End Module
