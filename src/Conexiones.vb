Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' Data access: the shared connection to SQL Server and the queries that several forms share.
''' </summary>
Public Module Conexiones

    ''' <summary>The connection string, from the program's settings (app.config, "calvaTix").</summary>
    Public CadenaConexion As String = LeeCadenaConexion()

    Private _cnnServer As SqlConnection

    Private Function LeeCadenaConexion() As String
        Dim cs = ConfigurationManager.ConnectionStrings("calvaTix")
        If cs Is Nothing Then Return "Data Source=127.0.0.1,1433;Initial Catalog=calvaTix;User ID=calvatix;Password=calvatix;Encrypt=False;MultipleActiveResultSets=True"
        Return cs.ConnectionString
    End Function

    ''' <summary>
    ''' The shared open connection. A new one is opened when the last was closed or disposed,
    ''' so that a command and the transaction begun on it share one connection.
    ''' </summary>
    Public Function Glb_cnnServer() As SqlConnection
        If _cnnServer Is Nothing OrElse _cnnServer.State <> ConnectionState.Open Then
            _cnnServer = New SqlConnection(CadenaConexion)
            _cnnServer.Open()
        End If
        Return _cnnServer
    End Function

    ''' <summary>True when the user's profile holds the named permission.</summary>
    Public Function ChecaPermisoDeUsuario(ByVal Usuario As String, ByVal Permiso As String) As Boolean
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM Gob_Usuarios U INNER JOIN Gob_PerfilesPermisos P ON P.Id_Perfil = U.Id_Perfil " &
                                    "WHERE U.Usuario = @Usuario AND P.Permiso = @Permiso", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Trim(Usuario))
            cmd.Parameters.AddWithValue("@Permiso", Trim(Permiso))
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>
    ''' Fills a combo with the companies (value and text the company id); Todas adds "TODAS"
    ''' first. A ComboBox gets a bound list, so SelectedValue works; a ToolStripComboBox its Items.
    ''' </summary>
    Public Sub pubRellenarCboEmpresas(ByVal Cbo As Object, Optional ByVal Todas As Boolean = False)
        Dim Dt As New DataTable
        Dt.Columns.Add("Id_Empresa", GetType(String))
        If Todas Then Dt.Rows.Add("TODAS")
        For Each r As DataRow In LeeTabla("SELECT Id_Empresa FROM Gob_Empresas ORDER BY Id_Empresa").Rows
            Dt.Rows.Add(Trim(r(0).ToString))
        Next
        If TypeOf Cbo Is ComboBox Then
            LlenaCombo(Cbo, Dt, "Id_Empresa", "Id_Empresa")
        Else
            Cbo.Items.Clear()
            For Each r As DataRow In Dt.Rows
                Cbo.Items.Add(r(0))
            Next
        End If
    End Sub

    ''' <summary>Reads the company's name, address, city, RFC and phone into the globals.</summary>
    Public Sub DatosEmpresa(ByVal Empresa As String)
        Using cmd As New SqlCommand("SELECT Nombre, Domicilio, CiudadEdoPais, Rfc, Telefono FROM Gob_Empresas WHERE Id_Empresa = @Empresa", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Using dr = cmd.ExecuteReader()
                If dr.Read() Then
                    GLb_NombreEmpresa = Trim(dr("Nombre").ToString)
                    Glb_DomicilioEmpresa = Trim(dr("Domicilio").ToString)
                    Glb_CiudadEdoPaisEmpresa = Trim(dr("CiudadEdoPais").ToString)
                    Glb_Rfc_Empresa = Trim(dr("Rfc").ToString)
                    Glb_TelefonoEmpresa = Trim(dr("Telefono").ToString)
                End If
            End Using
        End Using
    End Sub

    ' ---- Combo fillers. A combo bound to a DataTable: DisplayMember is the text, ValueMember the
    ' value; with Todos the first row is TODOS/TODAS with value 0 ("0" for text values).

    Private Sub LlenaCombo(ByVal Cbo As Object, ByVal Dt As DataTable, ByVal Texto As String, ByVal Valor As String)
        Cbo.DataSource = Nothing
        Cbo.Items.Clear()
        Cbo.DisplayMember = Texto
        Cbo.ValueMember = Valor
        Cbo.DataSource = Dt
        If Dt.Rows.Count > 0 Then Cbo.SelectedIndex = 0
    End Sub

    Private Function LeeTabla(ByVal Sql As String, ByVal ParamArray Parametros() As SqlParameter) As DataTable
        Dim Dt As New DataTable
        Using cmd As New SqlCommand(Sql, Glb_cnnServer)
            cmd.Parameters.AddRange(Parametros)
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Return Dt
    End Function

    ''' <summary>Branches as a list of ids with a numeric value (0 = TODAS, then 1, 2, ...).</summary>
    Private Sub LlenaSucursales(ByVal Cbo As Object, ByVal Sql As String, ByVal Todas As Boolean, ByVal ParamArray Parametros() As SqlParameter)
        Dim Dt As New DataTable
        Dt.Columns.Add("Valor", GetType(Integer))
        Dt.Columns.Add("Id_Sucursal", GetType(String))
        If Todas Then Dt.Rows.Add(0, "TODAS")
        Dim n As Integer = 0
        For Each r As DataRow In LeeTabla(Sql, Parametros).Rows
            n += 1
            Dt.Rows.Add(n, Trim(r(0).ToString))
        Next
        LlenaCombo(Cbo, Dt, "Id_Sucursal", "Valor")
    End Sub

    Private Function SqlSucursales(ByVal ConTipo As Boolean, ByVal ConGrupo As Boolean) As String
        Dim Sql = "SELECT R.Id_Sucursal FROM Gob_Rel_DirEmpSuc R INNER JOIN Gob_Sucursales S ON S.Id_Sucursal = R.Id_Sucursal " &
                  "WHERE R.Id_Empresa = @Empresa"
        If ConTipo Then Sql &= " AND S.Cve_Tipo = @Tipo"
        If ConGrupo Then Sql &= " AND R.Grupo = @Grupo"
        Return Sql & " ORDER BY R.Id_Sucursal"
    End Function

    ''' <summary>The current company's branches.</summary>
    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Todas As Boolean)
        LlenaSucursales(Cbo, SqlSucursales(False, False), Todas, New SqlParameter("@Empresa", Trim(Glb_Id_Empresa)))
    End Sub

    ''' <summary>The current company's branches of one type (Gob_Sucursales.Cve_Tipo); "" = all.</summary>
    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Todas As Boolean, ByVal Tipo As String)
        If Trim(Tipo) = "" Then
            pubRellenarCboSucursales(Cbo, Todas)
        Else
            LlenaSucursales(Cbo, SqlSucursales(True, False), Todas, New SqlParameter("@Empresa", Trim(Glb_Id_Empresa)), New SqlParameter("@Tipo", Trim(Tipo)))
        End If
    End Sub

    ''' <summary>The current company's branches of the given types; an empty list = all.</summary>
    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Todas As Boolean, ByVal Tipos As String())
        If Tipos Is Nothing OrElse Tipos.Length = 0 Then
            pubRellenarCboSucursales(Cbo, Todas)
        Else
            pubRellenarCboSucursales(Cbo, Todas, Tipos(0))
        End If
    End Sub

    ''' <summary>
    ''' A company's branches of a group: Filtro = {grupo, todas[, tipo]}; an empty group = all.
    ''' </summary>
    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Empresa As String, ByVal Filtro As Object())
        Dim Grupo = If(Filtro.Length > 0, Trim(CStr(Filtro(0))), "")
        Dim Todas = Filtro.Length > 1 AndAlso CBool(Filtro(1))
        Dim Tipo = If(Filtro.Length > 2, Trim(CStr(Filtro(2))), "")
        LlenaSucursales(Cbo, SqlSucursales(Tipo <> "", Grupo <> ""), Todas, New SqlParameter("@Empresa", Trim(Empresa)),
                        New SqlParameter("@Tipo", Tipo), New SqlParameter("@Grupo", Grupo))
    End Sub

    ''' <summary>
    ''' Branches for transfers: Opcion 1 (origin) the company's branches of the user's group,
    ''' 2 (destination) all the company's branches; Tipo filters by branch type when given.
    ''' </summary>
    Public Sub pubRellenarCboSucursalesTrapasos(ByVal Cbo As Object, ByVal Empresa As String, ByVal Grupo As String, ByVal Opcion As Integer,
                                                ByVal Todas As Boolean, ByVal Tipo As String)
        Dim ConGrupo = Opcion = 1 AndAlso Trim(Grupo) <> ""
        LlenaSucursales(Cbo, SqlSucursales(Trim(Tipo) <> "", ConGrupo), Todas, New SqlParameter("@Empresa", Trim(Empresa)),
                        New SqlParameter("@Tipo", Trim(Tipo)), New SqlParameter("@Grupo", Trim(Grupo)))
    End Sub

    ''' <summary>Every branch (of all companies), of one type when Tipo is given; TODAS first.</summary>
    Public Sub pubRellenarCboSucursalesTodas(ByVal Cbo As Object, ByVal Tipo As Object)
        Dim sTipo = If(Tipo Is Nothing OrElse TypeOf Tipo Is DBNull OrElse TypeOf Tipo Is DataRowView, "", Trim(Tipo.ToString))
        Dim Sql = "SELECT Id_Sucursal FROM Gob_Sucursales"
        If sTipo <> "" Then Sql &= " WHERE Cve_Tipo = @Tipo"
        LlenaSucursales(Cbo, Sql & " ORDER BY Id_Sucursal", True, New SqlParameter("@Tipo", sTipo))
    End Sub

    Private Function TablaUsuarios(ByVal Todos As Boolean, ByVal Campo As String) As DataTable
        Dim Dt As New DataTable
        Dt.Columns.Add("Valor", GetType(Object))
        Dt.Columns.Add("Texto", GetType(String))
        If Todos Then Dt.Rows.Add(0, "TODOS")
        For Each r As DataRow In LeeTabla("SELECT Id, Usuario, Nombre FROM Gob_Usuarios WHERE Estatus = 'ACTIVO' ORDER BY Usuario").Rows
            Select Case LCase(Campo)
                Case "id" : Dt.Rows.Add(CInt(r("Id")), Trim(r("Nombre").ToString))
                Case Else : Dt.Rows.Add(Trim(r("Usuario").ToString), Trim(r("Usuario").ToString))
            End Select
        Next
        Return Dt
    End Function

    ''' <summary>The users: value and text the user name; TODOS (value 0) first when Todos.</summary>
    Public Sub pubRellenarCboUsuarios(ByVal Cbo As Object, ByVal Todos As Boolean)
        LlenaCombo(Cbo, TablaUsuarios(Todos, "usuario"), "Texto", "Valor")
    End Sub

    ''' <summary>The users; Campo "usuario" (value = user name) or "id" (value = Gob_Usuarios.Id, text = name).</summary>
    Public Sub CargaUsuarios(ByVal Cbo As Object, ByVal Todos As Boolean, ByVal Campo As String)
        LlenaCombo(Cbo, TablaUsuarios(Todos, Campo), "Texto", "Valor")
    End Sub

    ''' <summary>The employees who use the program (value = Gob_Usuarios.Id, text = name).</summary>
    Public Sub CargaEmpleados(ByVal Cbo As Object, ByVal Todos As Boolean, ByVal Sucursal As String, ByVal Filtro As String)
        LlenaCombo(Cbo, TablaUsuarios(Todos, "id"), "Texto", "Valor")
    End Sub

    Private Function TablaCatalogo(ByVal Sql As String, ByVal Todos As Boolean, ByVal ParamArray Parametros() As SqlParameter) As DataTable
        Dim Dt As New DataTable
        Dt.Columns.Add("Valor", GetType(String))
        Dt.Columns.Add("Nombre", GetType(String))
        If Todos Then Dt.Rows.Add("0", "TODOS")
        For Each r As DataRow In LeeTabla(Sql, Parametros).Rows
            Dt.Rows.Add(Trim(r(0).ToString), Trim(r(1).ToString))
        Next
        Return Dt
    End Function

    Private Function SinFiltro(ByVal Valor As Object) As Boolean
        Return Valor Is Nothing OrElse TypeOf Valor Is DBNull OrElse TypeOf Valor Is DataRowView OrElse Trim(Valor.ToString) = "" OrElse Trim(Valor.ToString) = "0"
    End Function

    ''' <summary>The divisions (value Division, text Nombre).</summary>
    Public Sub CargaDivisiones(ByVal Cbo As Object, Optional ByVal Todos As Boolean = False)
        LlenaCombo(Cbo, TablaCatalogo("SELECT Division, Nombre FROM alm.Divisiones WHERE Division <> '' ORDER BY Nombre", Todos), "Nombre", "Valor")
    End Sub

    ''' <summary>The departments; with a division, those that have families in it.</summary>
    Public Sub CargaDepartamentos(ByVal Cbo As Object, Optional ByVal Division As Object = "", Optional ByVal Todos As Boolean = False)
        Dim Sql = "SELECT D.Depto, D.Nombre FROM alm.Departamentos D WHERE D.Depto <> ''"
        If Not SinFiltro(Division) Then Sql &= " AND D.Depto IN (SELECT F.Depto FROM alm.Familias F WHERE F.Division = @Division)"
        LlenaCombo(Cbo, TablaCatalogo(Sql & " ORDER BY D.Nombre", Todos, New SqlParameter("@Division", If(SinFiltro(Division), "", Trim(Division.ToString)))), "Nombre", "Valor")
    End Sub

    ''' <summary>The families of a division and department (either may be ""/"0" = any).</summary>
    Public Sub CargaFamilias(ByVal Cbo As Object, ByVal Division As Object, ByVal Depto As Object, ByVal Todos As Boolean)
        Dim Sql = "SELECT Familia, Nombre FROM alm.Familias WHERE Familia <> ''"
        If Not SinFiltro(Division) Then Sql &= " AND Division = @Division"
        If Not SinFiltro(Depto) Then Sql &= " AND Depto = @Depto"
        LlenaCombo(Cbo, TablaCatalogo(Sql & " ORDER BY Nombre", Todos,
                                      New SqlParameter("@Division", If(SinFiltro(Division), "", Trim(Division.ToString))),
                                      New SqlParameter("@Depto", If(SinFiltro(Depto), "", Trim(Depto.ToString)))), "Nombre", "Valor")
    End Sub

    ''' <summary>The Marcas column that shows a brand for a kind of item (ARTICULOS, HERRAMIENTA, MAQUINARIA, ...).</summary>
    Private Function ColumnaMarca(ByVal Tipo As String) As String
        Select Case UCase(Trim(Tipo))
            Case "HERRAMIENTA" : Return "Ver_Herramienta"
            Case "MAQUINARIA" : Return "Ver_Maquinaria"
            Case "VEHICULOS" : Return "Ver_Vehiculos"
            Case "EQCOMPUTO" : Return "Ver_EqComputo"
            Case "MOBILIARIO" : Return "Ver_Mobiliario"
            Case Else : Return "Ver_Articulos"
        End Select
    End Function

    ''' <summary>The active brands shown for a kind of item (ARTICULOS, HERRAMIENTA, MAQUINARIA, ...); value Id_Marca.</summary>
    Public Sub CargaMarcas(ByVal Cbo As Object, ByVal Tipo As String, ByVal Todos As Boolean)
        Dim Columna = ColumnaMarca(Tipo)
        Dim Dt As New DataTable
        Dt.Columns.Add("Valor", GetType(Integer))
        Dt.Columns.Add("Nombre", GetType(String))
        If Todos Then Dt.Rows.Add(0, "TODOS")
        For Each r As DataRow In LeeTabla("SELECT Id_Marca, Marca FROM Marcas WHERE Estatus = 1 AND " & Columna & " = 1 ORDER BY Marca").Rows
            Dt.Rows.Add(CInt(r(0)), Trim(r(1).ToString))
        Next
        LlenaCombo(Cbo, Dt, "Nombre", "Valor")
    End Sub

    ''' <summary>After frmNuevaMarca: selects the brand it made (aMarca, its id; empty after Cancel, which leaves the list as reloaded).</summary>
    Public Sub SeleccionaMarcaNueva(ByVal Cbo As ComboBox)
        If Val(aMarca) > 0 Then Cbo.SelectedValue = CInt(Val(aMarca))
    End Sub

    ' ---- Look-ups.

    ''' <summary>
    ''' The article's name ("" when there is none). Sets Glb_Articulo, Glb_NombreArticulo,
    ''' Glb_EstatusArticulo and the article's division, department and family globals.
    ''' </summary>
    Public Function TraeArticulo(ByVal Articulo As String, Optional ByVal Campo As String = "") As String
        Glb_Articulo = "" : Glb_NombreArticulo = "" : Glb_EstatusArticulo = ""
        Glb_DivisionArt = "" : Glb_DeptoArt = "" : Glb_FamiliaArt = ""
        Dim Dt = LeeTabla("SELECT Articulo, Nombre, Estatus, Division, Depto, Familia FROM alm.Articulos WHERE Articulo = @Articulo",
                          New SqlParameter("@Articulo", Trim(Articulo)))
        If Dt.Rows.Count = 0 Then Return ""
        Dim r = Dt.Rows(0)
        Glb_Articulo = Trim(r("Articulo").ToString)
        Glb_NombreArticulo = Trim(r("Nombre").ToString)
        Glb_EstatusArticulo = Trim(r("Estatus").ToString)
        Glb_DivisionArt = Trim(r("Division").ToString)
        Glb_DeptoArt = Trim(r("Depto").ToString)
        Glb_FamiliaArt = Trim(r("Familia").ToString)
        Return Glb_NombreArticulo
    End Function

    ''' <summary>How many articles have the code in the column (""/ARTICULO = Articulo, or codbarra_a1, codigobarra).</summary>
    Public Function ExisteArticulo(ByVal Codigo As String, ByVal Campo As String, Optional ByVal Transaccion As SqlTransaction = Nothing) As Integer
        Dim Columna As String
        Select Case LCase(Trim(Campo))
            Case "codbarra_a1" : Columna = "codbarra_a1"
            Case "codigobarra" : Columna = "codigobarra"
            Case "codigo" : Columna = "Codigo"
            Case Else : Columna = "Articulo"
        End Select
        Dim Cnn = If(Transaccion Is Nothing, Glb_cnnServer(), Transaccion.Connection)
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM alm.Articulos WHERE " & Columna & " = @Codigo", Cnn, Transaccion)
            cmd.Parameters.AddWithValue("@Codigo", Trim(Codigo))
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>The supplier's name ("" when there is none); sets Glb_EstatusProveedor.</summary>
    Public Function TraeProveedor(ByVal Proveedor As String, ByVal Campo As String, ByVal Tipo As String) As String
        Glb_EstatusProveedor = ""
        Dim Dt = LeeTabla("SELECT Nombre, Estatus FROM Proveedores WHERE Id_Empresa = @Empresa AND Proveedor = @Proveedor",
                          New SqlParameter("@Empresa", Trim(Glb_Id_Empresa)), New SqlParameter("@Proveedor", Trim(Proveedor)))
        If Dt.Rows.Count = 0 Then Return ""
        Glb_EstatusProveedor = Trim(Dt.Rows(0)("Estatus").ToString)
        Return Trim(Dt.Rows(0)("Nombre").ToString)
    End Function

    ''' <summary>Reads the customer's name into Glb_NombreCliente ("" when there is none).</summary>
    Public Sub CLI_SP_TraerDatosxCliente(ByVal Id_Cliente As String)
        Dim Dt = LeeTabla("SELECT Nombre FROM Clientes WHERE Id_Cliente = @Id_Cliente", New SqlParameter("@Id_Cliente", Trim(Id_Cliente)))
        Glb_NombreCliente = If(Dt.Rows.Count = 0, "", Trim(Dt.Rows(0)("Nombre").ToString))
    End Sub

    ''' <summary>
    ''' The customer's data: {"1" found / "0" not, Nombre, Rfc, Domicilio, Estatus, Moneda, LimiteCredito}.
    ''' </summary>
    Public Function TraeDatosCliente(ByVal Id_Cliente As String, ByVal Moneda As String, ByVal Campo As String, ByVal Opcion As Integer,
                                     ByVal Filtro1 As String, ByVal Filtro2 As String) As Array
        Dim Dt = LeeTabla("SELECT Nombre, Rfc, Domicilio, Estatus, Moneda, LimiteCredito FROM Clientes WHERE Id_Cliente = @Id_Cliente",
                          New SqlParameter("@Id_Cliente", Trim(Id_Cliente)))
        If Dt.Rows.Count = 0 Then Return New String() {"0", "", "", "", "", Moneda, "0"}
        Dim r = Dt.Rows(0)
        Return New String() {"1", Trim(r("Nombre").ToString), Trim(r("Rfc").ToString), Trim(r("Domicilio").ToString),
                             Trim(r("Estatus").ToString), Trim(r("Moneda").ToString), r("LimiteCredito").ToString}
    End Function

    ''' <summary>One column (Estatus, Tipo, Folio, ...) of an inventory movement ("" when there is none).</summary>
    Public Function DameValorMovtoAlmacen(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String, ByVal Campo As String) As String
        If Not System.Text.RegularExpressions.Regex.IsMatch(Trim(Campo), "^[A-Za-z_][A-Za-z0-9_]*$") Then Return ""
        Using cmd As New SqlCommand("SELECT " & Trim(Campo) & " FROM MovtosInvent WHERE Id_Empresa = @Empresa AND Id_Sucursal = @Sucursal AND Movimiento = @Movimiento", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            cmd.Parameters.AddWithValue("@Sucursal", Trim(Sucursal))
            cmd.Parameters.AddWithValue("@Movimiento", Trim(Movimiento))
            Dim v = cmd.ExecuteScalar()
            Return If(v Is Nothing OrElse TypeOf v Is DBNull, "", Trim(v.ToString))
        End Using
    End Function

    ' ---- Formatters.

    ''' <summary>A date as SQL text: 0 the date and its time, 1 the start of the day, 2 its end.</summary>
    Public Function Pub_FechayHora_Str(ByVal Fecha As Date, ByVal Opcion As Integer) As String
        Dim ci = Globalization.CultureInfo.InvariantCulture
        Select Case Opcion
            Case 1 : Return Fecha.ToString("yyyy-MM-dd 00:00:00", ci)
            Case 2 : Return Fecha.ToString("yyyy-MM-dd 23:59:59", ci)
            Case Else : Return Fecha.ToString("yyyy-MM-dd HH:mm:ss", ci)
        End Select
    End Function

    ''' <summary>The date to show (Opcion 0: the date without its time).</summary>
    Public Function Pub_Muestra_Fecha(ByVal Fecha As Object, ByVal Opcion As Integer) As Date
        If Fecha Is Nothing OrElse TypeOf Fecha Is DBNull Then Return Date.Today
        Return CDate(Fecha).Date
    End Function

    ' ---- Export.

    ''' <summary>
    ''' Writes the grid's visible columns (header row, then one row a grid row) to an .xlsx
    ''' workbook; without Archivo the user picks the file.
    ''' </summary>
    Public Sub Exporta_a_Excel(ByVal Grid As DataGridView, Optional ByVal Archivo As String = "")
        Dim Pregunta = Archivo = ""
        If Pregunta Then
            Using Dlg As New SaveFileDialog
                Dlg.Filter = "Libro de Excel (*.xlsx)|*.xlsx"
                Dlg.DefaultExt = "xlsx"
                Dlg.FileName = If(Grid.FindForm() IsNot Nothing, Grid.FindForm().Name, "Exporta") & ".xlsx"
                If Dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                Archivo = Dlg.FileName
            End Using
        End If
        Dim Columnas = Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
        Using Paquete As New OfficeOpenXml.ExcelPackage()
            Dim Hoja = Paquete.Workbook.Worksheets.Add("Hoja1")
            For c = 0 To Columnas.Count - 1
                Hoja.Cells(1, c + 1).Value = Columnas(c).HeaderText
                Hoja.Cells(1, c + 1).Style.Font.Bold = True
            Next
            Dim Fila = 2
            For Each r As DataGridViewRow In Grid.Rows
                If r.IsNewRow Then Continue For
                For c = 0 To Columnas.Count - 1
                    Dim v = r.Cells(Columnas(c).Index).Value
                    Hoja.Cells(Fila, c + 1).Value = If(TypeOf v Is DBNull, Nothing, v)
                    If TypeOf v Is Date Then Hoja.Cells(Fila, c + 1).Style.Numberformat.Format = "dd/mm/yyyy hh:mm"
                Next
                Fila += 1
            Next
            Paquete.SaveAs(New IO.FileInfo(Archivo))
        End Using
        If Pregunta Then MsgBox("Se exportaron los renglones a " & Archivo, MsgBoxStyle.Information, "Exportar a Excel")
    End Sub

End Module
