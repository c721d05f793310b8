Imports System.Data.SqlClient

''' <summary>
''' Warehouse movements (movtosinvent / movtosinventdet): the lists of the transfer tabs, the
''' capture, modification, posting, unposting and deletion of a movement, and the report SQL.
''' No stored procedure is named by the program for these, so each wrapper does its work with
''' parameterised SQL in a transaction. Stock (Existencias) moves only when a movement is posted
''' (ACTUALIZAD) and moves back when it is unposted; the sign comes from
''' operacionesinv.Entrada_Salida (E, TE: in; S, TS: out).
''' </summary>
Partial Module Conexiones

    ' ---------------------------------------------------------------- small helpers

    Friend Function AlmComando(ByVal Sql As String, ByVal Tr As SqlTransaction, ByVal ParamArray Valores() As Object) As SqlCommand
        ' Builds a command on the shared connection Glb_cnnServer, enlisted in Tr. SqlClient
        ' requires a command on a connection with an open transaction to carry that transaction,
        ' which is why every helper takes Tr. The parameters arrive as flat name/value pairs, so
        ' ("@E", "01", "@S", "02") gives two parameters.
        Dim cmd As New SqlCommand(Sql, Glb_cnnServer, Tr)
        ' Steps by two over the pairs, so Valores must hold an even count: a name at each even
        ' index and its value right after it.
        For i = 0 To Valores.Length - 1 Step 2
            ' A Nothing value becomes DBNull.Value, so the statement receives SQL NULL rather than
            ' a parameter with no value.
            cmd.Parameters.AddWithValue(CStr(Valores(i)), If(Valores(i + 1), DBNull.Value))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Gives the first column of the first row, or Nothing. Callers can then use If(v, default)
    ''' both when no row comes back and when the value is NULL.
    ''' </summary>
    Private Function AlmValor(ByVal Sql As String, ByVal Tr As SqlTransaction, ByVal ParamArray Valores() As Object) As Object
        ' Passing Valores straight on hands the same array to AlmComando's ParamArray, so the
        ' pairs keep their order.
        Using cmd = AlmComando(Sql, Tr, Valores)
            Dim v = cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing when there is no row and DBNull.Value for a NULL; both
            ' reach the caller as Nothing.
            Return If(v Is DBNull.Value, Nothing, v)
        End Using
    End Function

    ''' <summary>
    ''' Returns the affected row count; AlmMueveExistencia uses a count of 0 to choose an insert
    ''' over an update.
    ''' </summary>
    Private Function AlmEjecuta(ByVal Sql As String, ByVal Tr As SqlTransaction, ByVal ParamArray Valores() As Object) As Integer
        Using cmd = AlmComando(Sql, Tr, Valores)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Reads the whole result into a DataTable and closes the reader before returning, so the
    ''' caller can run its next command on the same connection and transaction while it walks the
    ''' rows.
    ''' </summary>
    Private Function AlmTabla(ByVal Sql As String, ByVal Tr As SqlTransaction, ByVal ParamArray Valores() As Object) As DataTable
        Dim dt As New DataTable
        Using cmd = AlmComando(Sql, Tr, Valores)
            Using dr = cmd.ExecuteReader()
                dt.Load(dr)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>The value of the named column of a DataRow, or the default when absent or null.</summary>
    Private Function AlmCampo(ByVal Renglon As DataRow, ByVal Defecto As Object, ByVal ParamArray Columnas() As String) As Object
        ' Tries the columns in the order given, and the first one that exists, is not NULL and is
        ' not an empty string wins. A numeric 0 converts to "0", so a zero counts as a value and
        ' stops the search. Example: AlmCampo(r, 0, "enviada", "cantidad") on a row with no
        ' enviada column and cantidad 8 gives 8, and gives 0 when neither column has a value.
        For Each c In Columnas
            If Renglon.Table.Columns.Contains(c) AndAlso Renglon(c) IsNot DBNull.Value AndAlso CStr(Renglon(c)) <> "" Then Return Renglon(c)
        Next
        Return Defecto
    End Function

    ''' <summary>
    ''' Converts a date typed in the forms. A blank or unparseable string gives the current moment
    ''' instead of failing; parsing follows the current culture.
    ''' </summary>
    Private Function AlmFecha(ByVal Fecha As String) As Object
        If Trim(Fecha) = "" Then Return Now
        Dim d As Date
        If Date.TryParse(Fecha, d) Then Return d
        Return Now
    End Function

    ''' <summary>
    ''' Next folio of the type at the branch (by number: seeded folios need not be zero-padded), and the
    ''' movement key built from them with the branch's short key (Gob_Rel_DirEmpSuc.Clave), so that the
    ''' key fits the 20 characters of the movement report's table (SAL-TRAREC-000001).
    ''' </summary>
    Private Function AlmNuevoMovimiento(ByVal Empresa As String, ByVal Sucursal As String, ByVal Tipo As String, ByVal Tr As SqlTransaction, ByRef Folio As Integer) As String
        ' Takes the highest numeric folio of this company, branch and type and adds 1. ISNUMERIC
        ' leaves out non-numeric folios, and casting to int means "000009" and "9" both count as
        ' 9. With no rows MAX is NULL, AlmValor gives Nothing, and the folio becomes 1.
        Folio = CInt(If(AlmValor("SELECT MAX(CAST(Folio AS int)) FROM movtosinvent WHERE Id_Empresa = @E AND id_sucursal = @S AND Tipo = @T AND ISNUMERIC(Folio) = 1", Tr,
                                 "@E", Empresa, "@S", Sucursal, "@T", Tipo), 0)) + 1
        ' The branch's short key. A missing row or NULL gives "", and the next line then falls
        ' back to the trimmed branch id.
        Dim clave = Trim(CStr(If(AlmValor("SELECT Clave FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @E AND Id_Sucursal = @S", Tr, "@E", Empresa, "@S", Sucursal), "")))
        ' Example: clave "SAL", type "TRAREC" and folio 1 give "SAL-TRAREC-000001". With no clave
        ' for branch "07" the key is "07-TRAREC-000001".
        Return If(clave = "", Trim(Sucursal), clave) & "-" & Trim(Tipo) & "-" & Folio.ToString("000000")
    End Function

    ''' <summary>Renglones, articles, cost and VAT of the movement, from its lines.</summary>
    Private Sub AlmTotales(ByVal Movimiento As String, ByVal Tr As SqlTransaction)
        ' Recomputes the header from the lines already stored, so it must run after the lines are
        ' written or replaced. Example: line A costs 10, quantity 3, iva 16, and line B costs 5,
        ' quantity 2, iva 0. That gives renglones 2, cantart 5, costo 40 and ivacosto 30*16/100 =
        ' 4.8. With no lines the COALESCEs give 0 rather than NULL.
        AlmEjecuta("UPDATE movtosinvent SET renglones = (SELECT COUNT(*) FROM movtosinventdet D WHERE D.movimiento = @M), " &
                   "cantart = COALESCE((SELECT SUM(D.cantidad) FROM movtosinventdet D WHERE D.movimiento = @M), 0), " &
                   "costo = COALESCE((SELECT SUM(D.costoneto * D.cantidad) FROM movtosinventdet D WHERE D.movimiento = @M), 0), " &
                   "ivacosto = COALESCE((SELECT SUM(D.costoneto * D.cantidad * D.iva / 100) FROM movtosinventdet D WHERE D.movimiento = @M), 0) " &
                   "WHERE Movimiento = @M", Tr, "@M", Movimiento)
    End Sub

    ''' <summary>Writes the lines of a movement. Pedida and Cantidad come from the capture columns the forms use.</summary>
    Private Sub AlmInsertaDetalle(ByVal Movimiento As String, ByVal Empresa As String, ByVal Sucursal As String, ByVal Sucursal1 As String,
                                  ByVal Tipo As String, ByVal Pedido As String, ByVal dt As DataTable, ByVal Tr As SqlTransaction)
        ' Lines are numbered from 1 over the kept rows only, so skipped rows leave no gaps in
        ' renglon.
        Dim renglon = 0
        For Each r As DataRow In dt.Rows
            ' Reading a deleted DataRow's values throws, so such rows are passed over before any
            ' column is read.
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim articulo = Trim(CStr(AlmCampo(r, "", "Articulo")))
            ' A row without an article writes nothing and takes no renglon number.
            If articulo = "" Then Continue For
            renglon += 1
            Dim pedida As Decimal, cantidad As Decimal
            ' The capture columns differ by form, so the type chooses where the requested (Pedida)
            ' and moved (cantidad) quantities come from, each with fallbacks.
            Select Case UCase(Tipo)
                Case "SOLTRA"
                    ' A request's asked quantity: solicitada, else Pedida, else cantidad. Its
                    ' cantidad is enviada, else cantidad, else the asked quantity. Example:
                    ' solicitada 10 with no enviada or cantidad stores Pedida 10 and cantidad 10.
                    pedida = CDec(AlmCampo(r, 0, "solicitada", "Pedida", "cantidad"))
                    cantidad = CDec(AlmCampo(r, pedida, "enviada", "cantidad"))
                Case "TRAREC"
                    ' A receipt's Pedida is the quantity sent and its cantidad the quantity
                    ' received. ALM_SP_Recibir_TRAENV feeds both from the sent quantity.
                    pedida = CDec(AlmCampo(r, 0, "enviada", "Pedida"))
                    cantidad = CDec(AlmCampo(r, 0, "recibida", "cantidad"))
                Case Else
                    ' Every other type reads the moved quantity first, and Pedida defaults to it.
                    ' The rows built by ALM_SP_Actualizar_MovtosInvent and AlmLineasDevPro carry
                    ' cantidad and Pedida columns for this branch.
                    cantidad = CDec(AlmCampo(r, 0, "cantidad", "Recibida", "recibida", "enviada"))
                    pedida = CDec(AlmCampo(r, cantidad, "Pedida", "solicitada", "enviada"))
            End Select
            ' The branch ids fill both id_sucursal and cve_sucursal columns. pendiente is Pedida
            ' minus cantidad for a TRAREC and the whole cantidad otherwise. Example: a receipt
            ' with 10 sent and 8 received keeps 2 pending, while a TRAENV line of 10 starts with
            ' 10 pending, which its receipt lowers when posted.
            AlmEjecuta("INSERT INTO movtosinventdet (movimiento, renglon, id_empresa, id_sucursal, id_sucursal1, cve_sucursal, cve_sucursal1, articulo, " &
                       "costoneto, Pedida, cantidad, pendiente, iva, pedido, fum, id_usuario) VALUES " &
                       "(@M, @R, @E, @S, @S1, @S, @S1, @A, @C, @P, @Q, @Pend, @I, @Ped, @F, @U)", Tr,
                       "@M", Movimiento, "@R", renglon, "@E", Empresa, "@S", Sucursal, "@S1", Sucursal1, "@A", articulo,
                       "@C", CDec(AlmCampo(r, 0, "costo", "costoneto")), "@P", pedida, "@Q", cantidad,
                       "@Pend", If(UCase(Tipo) = "TRAREC", pedida - cantidad, cantidad),
                       "@I", CDec(AlmCampo(r, 0, "iva")), "@Ped", Pedido, "@F", Now, "@U", Glb_Usuario)
        Next
    End Sub

    ''' <summary>Adds Cantidad to the stock of the article at the branch (negative takes stock).</summary>
    Private Sub AlmMueveExistencia(ByVal Empresa As String, ByVal Sucursal As String, ByVal Articulo As String, ByVal Cantidad As Decimal, ByVal Tr As SqlTransaction)
        ' Update first. When no Existencias row exists for the article at the branch, a row is
        ' inserted with Cantidad as its stock, so taking 5 from an article never stocked leaves a
        ' row with -5.
        If AlmEjecuta("UPDATE Existencias SET Existencia = Existencia + @Q WHERE id_empresa = @E AND tienda = @S AND articulo = @A", Tr,
                      "@Q", Cantidad, "@E", Empresa, "@S", Sucursal, "@A", Articulo) = 0 Then
            AlmEjecuta("INSERT INTO Existencias (id_empresa, tienda, articulo, Existencia) VALUES (@E, @S, @A, @Q)", Tr,
                       "@Q", Cantidad, "@E", Empresa, "@S", Sucursal, "@A", Articulo)
        End If
    End Sub

    ''' <summary>+1 for a movement type that brings stock in at its branch, -1 for one that takes it out.</summary>
    Private Function AlmSigno(ByVal Empresa As String, ByVal Sucursal As String, ByVal Tipo As String, ByVal Tr As SqlTransaction) As Integer
        ' Looks the direction up for the type at the movement's own company and branch first.
        Dim es = UCase(Trim(CStr(If(AlmValor("SELECT Entrada_Salida FROM operacionesinv WHERE Tipo = @T AND id_Empresa = @E AND id_sucursal = @S", Tr,
                                            "@T", Tipo, "@E", Empresa, "@S", Sucursal), ""))))
        ' When the branch has no row, the lowest Entrada_Salida of the type across all companies
        ' and branches is used instead.
        If es = "" Then es = UCase(Trim(CStr(If(AlmValor("SELECT MIN(Entrada_Salida) FROM operacionesinv WHERE Tipo = @T", Tr, "@T", Tipo), ""))))
        Select Case es
            Case "E", "TE" : Return 1
            Case "S", "TS" : Return -1
            ' An unknown or blank direction gives 0, and AlmAplicaMovimiento then moves no stock
            ' for any line.
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>Moves the stock of every line of the movement, Factor +1 to post and -1 to unpost.</summary>
    Private Sub AlmAplicaMovimiento(ByVal M As DataRow, ByVal Factor As Integer, ByVal Tr As SqlTransaction)
        ' M must be a full movtosinvent row (SELECT *), because Pedido1 and movimiento1 are read
        ' below.
        Dim empresa = Trim(CStr(M("Id_Empresa"))), sucursal = Trim(CStr(M("id_sucursal"))), tipo = Trim(CStr(M("Tipo")))
        Dim signo = AlmSigno(empresa, sucursal, tipo, Tr)
        ' The lines are read back from the database inside the same transaction, so a movement's
        ' lines must be stored before it is posted or unposted.
        Dim lineas = AlmTabla("SELECT articulo, cantidad FROM movtosinventdet WHERE movimiento = @M", Tr, "@M", M("Movimiento"))
        For Each l As DataRow In lineas.Rows
            ' The stored quantity's own sign is dropped; the direction comes only from the type
            ' and Factor. Example: a TRAENV whose direction is TS, with a line of 5, takes 5 from
            ' the branch when posted (-1 * 1 * 5) and returns 5 when unposted (-1 * -1 * 5).
            Dim q = Math.Abs(CDec(l("cantidad")))
            ' Stock moves only at the header's id_sucursal, never at id_sucursal1.
            If signo <> 0 AndAlso q <> 0 Then AlmMueveExistencia(empresa, sucursal, Trim(CStr(l("articulo"))), signo * Factor * q, Tr)
            ' A purchase-order receipt (or an adjustment tied to an order) lowers what the order still has pending.
            If (UCase(tipo) = "RECPED" OrElse UCase(tipo) = "EAJ") AndAlso Trim(CStr(If(M("Pedido1"), ""))) <> "" Then
                ' Example: posting a receipt line of 4 against order P lowers CantPendiente by 4
                ' and raises Recibida by 4 on every PedidosDet row of that order and article.
                ' Unposting (Factor -1) adds the 4 back.
                AlmEjecuta("UPDATE PedidosDet SET CantPendiente = CantPendiente - @Q, Recibida = Recibida + @Q WHERE Pedido = @P AND id_empresa = @E AND articulo = @A", Tr,
                           "@Q", Factor * q, "@P", Trim(CStr(M("Pedido1"))), "@E", empresa, "@A", Trim(CStr(l("articulo"))))
            End If
            ' A received transfer lowers what its sent transfer (movimiento1) still has pending, so it leaves the receiving list.
            If UCase(tipo) = "TRAREC" AndAlso Trim(CStr(If(M("movimiento1"), ""))) <> "" Then
                ' Every line of the sent transfer with the same article has its pendiente lowered
                ' by the received quantity, and unposting raises it again.
                AlmEjecuta("UPDATE movtosinventdet SET pendiente = pendiente - @Q WHERE movimiento = @M AND articulo = @A", Tr,
                           "@Q", Factor * q, "@M", Trim(CStr(M("movimiento1"))), "@A", Trim(CStr(l("articulo"))))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks the movement up by company, branch and key, then by company and key alone. A caller
    ''' passing another branch of the same company still finds it.
    ''' </summary>
    Private Function AlmMovimiento(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String, ByVal Tr As SqlTransaction) As DataRow
        Dim dt = AlmTabla("SELECT * FROM movtosinvent WHERE Id_Empresa = @E AND id_sucursal = @S AND Movimiento = @M", Tr,
                          "@E", Trim(Empresa), "@S", Trim(Sucursal), "@M", Trim(Movimiento))
        If dt.Rows.Count = 0 Then dt = AlmTabla("SELECT * FROM movtosinvent WHERE Id_Empresa = @E AND Movimiento = @M", Tr, "@E", Trim(Empresa), "@M", Trim(Movimiento))
        ' The ApplicationException reaches AlmTransaccion, which rolls back and shows this text.
        If dt.Rows.Count = 0 Then Throw New ApplicationException("No existe el movimiento " & Trim(Movimiento))
        Return dt.Rows(0)
    End Function

    ''' <summary>Runs the work in one transaction; an error rolls back and is shown, and gives False.</summary>
    Private Function AlmTransaccion(ByVal Titulo As String, ByVal Trabajo As Action(Of SqlTransaction)) As Boolean
        ' One transaction on the shared connection per operation; everything Trabajo does goes
        ' through tr, so it all commits or is all rolled back together.
        Dim tr = Glb_cnnServer.BeginTransaction()
        Try
            Trabajo(tr)
            tr.Commit()
            ' True only after the commit has succeeded.
            Return True
        Catch ex As Exception
            Try
                ' A failing rollback is ignored so that the message shown is the original error.
                tr.Rollback()
            Catch
            End Try
            ' The error is shown to the user here; the caller only learns False.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error ( " & Titulo & " )")
            Return False
        End Try
    End Function

    ' ---------------------------------------------------------------- transfer lists

    Private Function AlmFiltros(ByVal Alias_ As String, ByVal cmd As SqlCommand, ByVal Origen As String, ByVal Destino As String, ByVal Movimiento As String,
                                ByVal FechaIni As String, ByVal FechaFin As String, ByVal Estatus As String) As String
        ' Builds the optional AND clauses and adds their parameters to cmd, so it must be given
        ' the same command that will run the text it returns. All filters blank gives "". Alias_
        ' is placed into the SQL as text.
        Dim w = ""
        If Trim(Origen) <> "" Then w &= " AND " & Alias_ & ".id_sucursal = @Origen" : cmd.Parameters.AddWithValue("@Origen", Trim(Origen))
        If Trim(Destino) <> "" Then w &= " AND " & Alias_ & ".id_sucursal1 = @Destino" : cmd.Parameters.AddWithValue("@Destino", Trim(Destino))
        ' The leading % matches keys that end with the typed text, so "000012" finds
        ' "SAL-TRAREC-000012".
        If Trim(Movimiento) <> "" Then w &= " AND " & Alias_ & ".Movimiento LIKE @Mov" : cmd.Parameters.AddWithValue("@Mov", "%" & Trim(Movimiento))
        ' Both date bounds go through AlmFecha, so an unparseable date filters by the current
        ' moment.
        If Trim(FechaIni) <> "" Then w &= " AND " & Alias_ & ".fecha >= @FIni" : cmd.Parameters.AddWithValue("@FIni", AlmFecha(FechaIni))
        If Trim(FechaFin) <> "" Then w &= " AND " & Alias_ & ".fecha <= @FFin" : cmd.Parameters.AddWithValue("@FFin", AlmFecha(FechaFin))
        If Trim(Estatus) <> "" Then w &= " AND " & Alias_ & ".estatus = @Estatus" : cmd.Parameters.AddWithValue("@Estatus", Trim(Estatus))
        Return w
    End Function

    ''' <summary>
    ''' A template whose {0} String.Format replaces with the table alias. Example: lines carrying
    ''' pólizas A and B show "...", lines carrying only A show A, and lines with none show ''.
    ''' </summary>
    Private Const AlmPoliza As String = " CASE WHEN COALESCE((SELECT COUNT(DISTINCT Poliza) FROM movtosinventdet Det WHERE Det.movimiento = {0}.movimiento), 0) > 1 THEN '...' " &
                                        "ELSE COALESCE((SELECT MAX(Poliza) FROM movtosinventdet Det WHERE Det.movimiento = {0}.movimiento), '') END "

    ''' <summary>Transfer requests (SOLTRA) of the company, with the sent and received transfers they led to (dates not yet reached show as 01/01/1999, as the forms' own SQL does).</summary>
    Public Function ALM_SP_Rpt_SolTra(ByVal Origen As String, ByVal Destino As String, ByVal Movimiento As String, ByVal FechaIni As String,
                                      ByVal FechaFin As String, ByVal Estatus As String) As SqlDataReader
        ' The reader stays open on the shared connection, so the caller must close it before
        ' running any other command on Glb_cnnServer.
        Dim cmd As New SqlCommand("", Glb_cnnServer)
        ' The company parameter is added before AlmFiltros adds its own to the same command.
        cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        ' Follows the chain request -> sent transfer (SOL.movimiento1) -> receipt
        ' (ENV.movimiento1). A step not yet reached shows an empty key and the 1999-01-01 date.
        cmd.CommandText = "SELECT SOL.Movimiento, SOL.Tipo AS TipoMovimiento, SOL.Folio AS FolioAlmacen, SOL.id_sucursal AS SucOrigen, SOL.id_sucursal1 AS SucDestino, " &
            "SOL.estatus AS Estatus, COALESCE(ENV.Movimiento, '') AS TraEnv, COALESCE(REC.Movimiento, '') AS TraRec, SOL.fecha AS Fecha, COALESCE(ENV.fecha, '1999-01-01') AS FechaEnvio, " &
            "COALESCE(REC.fecha, '1999-01-01') AS FechaRecepcion, COALESCE(SOL.coment2, '') AS Comentarios, COALESCE(SOL.renglones, 0) AS Renglones, COALESCE(SOL.cantart, 0) AS CantArt, " &
            "COALESCE(SOL.costo, 0) AS SubTotal, COALESCE(SOL.ivacosto, 0) AS ImpIva, COALESCE(SOL.costo, 0) + COALESCE(SOL.ivacosto, 0) AS Importe, SOL.fum AS Fum, SOL.id_usuario AS id_Usuario " &
            "FROM movtosinvent SOL LEFT JOIN movtosinvent ENV ON ENV.Movimiento = SOL.movimiento1 AND ENV.Tipo = 'TRAENV' " &
            "LEFT JOIN movtosinvent REC ON REC.Movimiento = ENV.movimiento1 AND REC.Tipo = 'TRAREC' " &
            "WHERE SOL.Id_Empresa = @Empresa AND SOL.Tipo = 'SOLTRA'" & AlmFiltros("SOL", cmd, Origen, Destino, Movimiento, FechaIni, FechaFin, Estatus) &
            " ORDER BY SOL.fecha, SOL.Movimiento"
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>Requests to accept or send (SOLTRA past CAPTURA) and the sent transfers (TRAENV), with what followed them.</summary>
    Public Function ALM_SP_Rpt_TraEnv(ByVal Origen As String, ByVal Destino As String, ByVal Movimiento As String, ByVal FechaIni As String,
                                      ByVal FechaFin As String, ByVal Estatus As String) As SqlDataReader
        ' The reader returned is open on the shared connection until the caller closes it.
        Dim cmd As New SqlCommand("", Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        ' Requests are listed only while PENDIENTE, ACEPTADO or RECHAZADO, so one still in CAPTURA
        ' or already ENVIADO does not show here. Entrada_Salida comes from the row's own type at
        ' its own branch. X repeats the related key.
        cmd.CommandText = "SELECT M.id_sucursal AS SucOrigen, M.Movimiento, M.Tipo AS TipoMovimiento, M.Folio AS FolioAlmacen, M.id_sucursal1 AS SucDestino, " &
            "COALESCE(M1.Movimiento, '') AS Movimiento1, COALESCE(M1.Tipo, '') AS TipoMovimiento1, COALESCE(CAST(M1.Folio AS varchar(20)), '') AS FolioAlmacen1, " &
            "M.estatus AS Estatus, " & String.Format(AlmPoliza, "M") & " AS Poliza, M.fecha AS Fecha, COALESCE(M.coment1, '') AS Concepto, " &
            "COALESCE(M.renglones, 0) AS Renglones, COALESCE(M.cantart, 0) AS CantArt, COALESCE(M.costo, 0) AS SubTotal, COALESCE(M.ivacosto, 0) AS ImpIva, " &
            "COALESCE(M.costo, 0) + COALESCE(M.ivacosto, 0) AS Importe, M.fum AS Fum, M.id_usuario AS id_Usuario, COALESCE(O.Entrada_Salida, '') AS Entrada_Salida, " &
            "COALESCE(M.CFDI_Traslado, '') AS CFDI_Traslado, COALESCE(M.XML_Traslado, '') AS XML_Traslado, COALESCE(M1.Movimiento, '') AS X " &
            "FROM movtosinvent M LEFT JOIN operacionesinv O ON O.Tipo = M.Tipo AND O.id_Empresa = M.Id_Empresa AND O.id_sucursal = M.id_sucursal " &
            "LEFT JOIN movtosinvent M1 ON M1.Movimiento = M.movimiento1 " &
            "WHERE M.Id_Empresa = @Empresa AND (M.Tipo = 'TRAENV' OR (M.Tipo = 'SOLTRA' AND M.estatus IN ('PENDIENTE', 'ACEPTADO', 'RECHAZADO')))" &
            AlmFiltros("M", cmd, Origen, Destino, Movimiento, FechaIni, FechaFin, Estatus) & " ORDER BY M.fecha, M.Movimiento"
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>Sent transfers (TRAENV, posted) to receive, each with its receipt (TRAREC) once there is one; ES is the type to act on.</summary>
    Public Function ALM_SP_Rpt_TraRec(ByVal Origen As String, ByVal Destino As String, ByVal Movimiento As String, ByVal FechaIni As String,
                                      ByVal FechaFin As String, ByVal Estatus As String) As SqlDataReader
        ' The reader returned is open on the shared connection until the caller closes it.
        Dim cmd As New SqlCommand("", Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        ' Only posted sent transfers are listed, so a row's status, date, user and ES come from
        ' its receipt once there is one. ES and Entrada_Salida read TRAENV/TS before a receipt
        ' exists and TRAREC/TE after.
        cmd.CommandText = "SELECT ENV.id_sucursal AS SucOrigen, ENV.Movimiento, ENV.Tipo AS TipoMovimiento, ENV.Folio AS FolioAlmacen, ENV.id_sucursal1 AS SucDestino, " &
            "COALESCE(REC.Movimiento, '') AS Movimiento1, COALESCE(REC.Tipo, '') AS TipoMovimiento1, COALESCE(CAST(REC.Folio AS varchar(20)), '') AS FolioAlmacen1, " &
            "COALESCE(REC.estatus, ENV.estatus) AS Estatus, " & String.Format(AlmPoliza, "ENV") & " AS Poliza, COALESCE(REC.fecha, ENV.fecha) AS Fecha, " &
            "COALESCE(ENV.coment1, '') AS Concepto, COALESCE(ENV.renglones, 0) AS Renglones, COALESCE(ENV.cantart, 0) AS CantArt, COALESCE(ENV.costo, 0) AS SubTotal, " &
            "COALESCE(ENV.ivacosto, 0) AS ImpIva, COALESCE(ENV.costo, 0) + COALESCE(ENV.ivacosto, 0) AS Importe, COALESCE(REC.fum, ENV.fum) AS Fum, " &
            "COALESCE(REC.id_usuario, ENV.id_usuario) AS id_Usuario, CASE WHEN REC.Movimiento IS NULL THEN 'TRAENV' ELSE 'TRAREC' END AS ES, " &
            "CASE WHEN REC.Movimiento IS NULL THEN 'TS' ELSE 'TE' END AS Entrada_Salida, COALESCE(REC.Movimiento, '') AS X " &
            "FROM movtosinvent ENV LEFT JOIN movtosinvent REC ON REC.Movimiento = ENV.movimiento1 AND REC.Tipo = 'TRAREC' " &
            "WHERE ENV.Id_Empresa = @Empresa AND ENV.Tipo = 'TRAENV' AND ENV.estatus = 'ACTUALIZAD'" &
            AlmFiltros("ENV", cmd, Origen, Destino, Movimiento, FechaIni, FechaFin, "") &
            If(Trim(Estatus) <> "", " AND COALESCE(REC.estatus, ENV.estatus) = @EstatusRec", "") & " ORDER BY ENV.fecha, ENV.Movimiento"
        ' The parameter is added after the text is built; it only has to exist before
        ' ExecuteReader.
        If Trim(Estatus) <> "" Then cmd.Parameters.AddWithValue("@EstatusRec", Trim(Estatus))
        Return cmd.ExecuteReader()
    End Function

    ' ---------------------------------------------------------------- transfer workflow

    ''' <summary>CAPTURA -> PENDIENTE: the request goes to the branch that sends.</summary>
    Public Function ALM_SP_Solicitar_Traspaso(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String) As Boolean
        ' Only a request in CAPTURA that has at least one line can be sent on.
        Return AlmTransaccion("Solicitar Traspaso", Sub(tr)
                                                         Dim m = AlmMovimiento(Empresa, Sucursal, Movimiento, tr)
                                                         If UCase(Trim(CStr(m("estatus")))) <> "CAPTURA" Then Throw New ApplicationException("El movimiento no cuenta con un estatus CAPTURA")
                                                         ' Counts the stored lines, so a request captured
                                                         ' without articles is refused.
                                                         If CInt(AlmValor("SELECT COUNT(*) FROM movtosinventdet WHERE movimiento = @M", tr, "@M", m("Movimiento"))) = 0 Then Throw New ApplicationException("La solicitud no tiene articulos")
                                                         ' fum and id_usuario record who made the last
                                                         ' change, as every status change in this module
                                                         ' does.
                                                         AlmEjecuta("UPDATE movtosinvent SET estatus = 'PENDIENTE', fum = @F, id_usuario = @U WHERE Movimiento = @M", tr, "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                     End Sub)
    End Function

    ''' <summary>PENDIENTE or ACEPTADO -> RECHAZADO.</summary>
    Public Function ALM_SP_Rechazar_SOLTRA(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String) As Boolean
        ' A request can be refused before it is sent; once ENVIADO the status check below fails.
        Return AlmTransaccion("Rechazar Solicitud", Sub(tr)
                                                         Dim m = AlmMovimiento(Empresa, Sucursal, Movimiento, tr)
                                                         Dim est = UCase(Trim(CStr(m("estatus"))))
                                                         If est <> "PENDIENTE" AndAlso est <> "ACEPTADO" Then Throw New ApplicationException("La solicitud no esta PENDIENTE ni ACEPTADA")
                                                         AlmEjecuta("UPDATE movtosinvent SET estatus = 'RECHAZADO', fum = @F, id_usuario = @U WHERE Movimiento = @M", tr, "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                     End Sub)
    End Function

    ''' <summary>
    ''' Receives a posted sent transfer: a TRAREC in CAPTURA at the receiving branch with the sent
    ''' quantities as received, linked both ways; its key is left in glb_sMovimientoTraRec.
    ''' </summary>
    Public Function ALM_SP_Recibir_TRAENV(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String) As Boolean
        ' The receipt is created in CAPTURA, so no stock moves until it is posted with
        ' ALM_SP_Actualizar_MovtosInvent.
        Return AlmTransaccion("Recibir Traspaso", Sub(tr)
                                                       Dim env = AlmMovimiento(Empresa, Sucursal, Movimiento, tr)
                                                       ' Only a posted TRAENV can be received.
                                                       If UCase(Trim(CStr(env("Tipo")))) <> "TRAENV" OrElse UCase(Trim(CStr(env("estatus")))) <> "ACTUALIZAD" Then Throw New ApplicationException("Solo se reciben traspasos enviados ACTUALIZADOS")
                                                       ' A sent transfer whose movimiento1 is set already
                                                       ' has a receipt, so a second one is refused.
                                                       If Trim(CStr(If(env("movimiento1"), ""))) <> "" Then Throw New ApplicationException("El traspaso ya fue recibido con el movimiento " & Trim(CStr(env("movimiento1"))))
                                                       ' The sent quantity is read under both enviada and
                                                       ' recibida, which AlmInsertaDetalle's TRAREC case
                                                       ' maps to Pedida and cantidad. Example: 10 sent
                                                       ' gives Pedida 10, cantidad 10 and pendiente 0 until
                                                       ' the user changes the received quantity.
                                                       Dim lineas = AlmTabla("SELECT articulo AS Articulo, cantidad AS enviada, cantidad AS recibida, costoneto AS costo, iva FROM movtosinventdet WHERE movimiento = @M ORDER BY renglon", tr, "@M", env("Movimiento"))
                                                       ' The receipt belongs to the destination branch (the
                                                       ' transfer's id_sucursal1), names the sender as its
                                                       ' second branch and points back to the TRAENV
                                                       ' through movimiento1. Its key is written to
                                                       ' glb_sMovimientoTraRec before the transaction
                                                       ' commits.
                                                       glb_sMovimientoTraRec = AlmCreaMovimiento(Empresa, Trim(CStr(env("id_sucursal1"))), Trim(CStr(env("id_sucursal"))), "TRAREC", "CAPTURA", Now,
                                                                                                 CStr(If(env("coment1"), "")), CStr(If(env("coment2"), "")), Trim(CStr(env("Movimiento"))), "", lineas, tr, Nothing)
                                                       AlmEjecuta("UPDATE movtosinvent SET movimiento1 = @R WHERE Movimiento = @M", tr, "@R", glb_sMovimientoTraRec, "@M", env("Movimiento"))
                                                   End Sub)
    End Function

    ''' <summary>Inserts a movement header and its lines; gives its key (and folio).</summary>
    Private Function AlmCreaMovimiento(ByVal Empresa As String, ByVal Sucursal As String, ByVal Sucursal1 As String, ByVal Tipo As String, ByVal Estatus As String,
                                       ByVal Fecha As Object, ByVal Concepto As String, ByVal Comentarios As String, ByVal Movimiento1 As String, ByVal Pedido1 As String,
                                       ByVal dt As DataTable, ByVal Tr As SqlTransaction, ByVal Extra As Dictionary(Of String, Object), Optional ByRef Folio As Integer = 0) As String
        ' The key and folio come from the same transaction that inserts the header. Folio is
        ' passed ByRef so callers can show the number as well as the key.
        Dim mov = AlmNuevoMovimiento(Empresa, Sucursal, Tipo, Tr, Folio)
        Dim cols = "Movimiento, Id_Empresa, id_sucursal, id_sucursal1, Tipo, Folio, estatus, fecha, movimiento1, Pedido1, coment1, coment2, fum, id_usuario"
        Dim vals = "@M, @E, @S, @S1, @T, @Fo, @Es, @Fe, @M1, @P1, @C1, @C2, @Fum, @U"
        ' The folio is stored zero-padded to six digits. Movimiento1 and Pedido1 go into the
        ' header as given, even when empty.
        Dim prm As New List(Of Object) From {"@M", mov, "@E", Empresa, "@S", Sucursal, "@S1", Sucursal1, "@T", Tipo, "@Fo", Folio.ToString("000000"), "@Es", Estatus, "@Fe", Fecha,
                                             "@M1", Movimiento1, "@P1", Pedido1, "@C1", Concepto, "@C2", Comentarios, "@Fum", Now, "@U", Glb_Usuario}
        If Extra IsNot Nothing Then
            Dim i = 0
            For Each kv In Extra
                ' Each extra entry adds its key as a column name, written into the SQL as text,
                ' and its value as a parameter @X0, @X1 and so on.
                cols &= ", " & kv.Key : vals &= ", @X" & i : prm.Add("@X" & i) : prm.Add(kv.Value) : i += 1
            Next
        End If
        ' ToArray hands the pairs to AlmEjecuta's ParamArray in order.
        AlmEjecuta("INSERT INTO movtosinvent (" & cols & ") VALUES (" & vals & ")", Tr, prm.ToArray())
        ' Order matters: header, then lines, then totals, because AlmTotales sums the lines
        ' already written.
        AlmInsertaDetalle(mov, Empresa, Sucursal, Sucursal1, Tipo, Pedido1, dt, Tr)
        AlmTotales(mov, Tr)
        Return mov
    End Function

    ''' <summary>
    ''' Captures a movement. aFolio: 0 company, 1 branch, 2 second branch, 3 date, 4 folio, 5 type,
    ''' 6 concept, 7 comments, 8 status, 9 date, 10 order, 11 related movement (the TRAENV of a
    ''' TRAREC). Gives (movement, folio, error): error "0" when done.
    ''' </summary>
    Public Function ALM_SP_Insertar_MovtosInvent(ByVal aFolio() As String, ByVal dt As DataTable) As String()
        ' The result starts as an error ("1") and is set to success only after the commit.
        Dim res() As String = {"", "", "1"}
        Dim folio As Integer
        ' The lambda writes to folio and res; VB shares these locals with the lambda, so the
        ' values are seen here after it returns.
        If AlmTransaccion("Insertar Movimiento", Sub(tr)
                                                      Dim tipo = UCase(Trim(aFolio(5)))
                                                      ' Entries 10 and 11 are optional, and a shorter
                                                      ' array leaves the order and the related movement
                                                      ' empty.
                                                      Dim relacionado = If(aFolio.Length > 11, Trim(aFolio(11)), "")
                                                      If tipo = "TRAREC" AndAlso relacionado <> "" Then
                                                          ' The sent transfer is looked up at the second
                                                          ' branch first (the sender), falling back to any
                                                          ' branch of the company.
                                                          Dim env = AlmMovimiento(aFolio(0), aFolio(2), relacionado, tr)
                                                          ' Refuses a second receipt of a transfer that
                                                          ' already has one.
                                                          If Trim(CStr(If(env("movimiento1"), ""))) <> "" Then Throw New ApplicationException("El traspaso ya fue recibido con el movimiento " & Trim(CStr(env("movimiento1"))))
                                                      End If
                                                      ' Every movement starts in CAPTURA; stock only moves
                                                      ' when it is posted.
                                                      res(0) = AlmCreaMovimiento(Trim(aFolio(0)), Trim(aFolio(1)), Trim(aFolio(2)), tipo, "CAPTURA", AlmFecha(aFolio(3)),
                                                                                 Trim(aFolio(6)), Trim(aFolio(7)), relacionado, If(aFolio.Length > 10, Trim(aFolio(10)), ""), dt, tr, Nothing, folio)
                                                      If tipo = "TRAREC" AndAlso relacionado <> "" Then
                                                          ' The back link is written only when the related
                                                          ' movement is a TRAENV; for any other type the
                                                          ' UPDATE matches nothing.
                                                          AlmEjecuta("UPDATE movtosinvent SET movimiento1 = @R WHERE Movimiento = @M AND Tipo = 'TRAENV'", tr, "@R", res(0), "@M", relacionado)
                                                      End If
                                                  End Sub) Then
            ' The folio and success code are set only once AlmTransaccion has committed.
            res(1) = folio.ToString("000000")
            res(2) = "0"
        End If
        Return res
    End Function

    ''' <summary>
    ''' Modifies a movement in CAPTURA (or a request being accepted): aFolio 0 movement, 1 date,
    ''' 3 concept, 4 comments, 9 user; the lines are replaced by the table's. Gives (error, message).
    ''' </summary>
    Public Function ALM_SP_Modifica_MovtosInvent(ByVal aFolio() As String, ByVal dt As DataTable) As String()
        Dim res() As String = {"1", ""}
        If AlmTransaccion("Modificar Movimiento", Sub(tr)
                                                       ' Looks the movement up by key alone, without
                                                       ' company or branch.
                                                       Dim t = AlmTabla("SELECT * FROM movtosinvent WHERE Movimiento = @M", tr, "@M", Trim(aFolio(0)))
                                                       If t.Rows.Count = 0 Then Throw New ApplicationException("No existe el movimiento " & Trim(aFolio(0)))
                                                       Dim m = t.Rows(0)
                                                       Dim est = UCase(Trim(CStr(m("estatus"))))
                                                       ' A request in PENDIENTE can still be edited (the
                                                       ' sending branch accepting it), besides any movement
                                                       ' in CAPTURA.
                                                       If est <> "CAPTURA" AndAlso est <> "PENDIENTE" Then Throw New ApplicationException("El movimiento no cuenta con un estatus CAPTURA")
                                                       AlmEjecuta("UPDATE movtosinvent SET fecha = @Fe, coment1 = @C1, coment2 = @C2, fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                  "@Fe", AlmFecha(aFolio(1)), "@C1", Trim(aFolio(3)), "@C2", Trim(aFolio(4)), "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                       ' The lines are replaced wholesale: deleted, then
                                                       ' inserted again from dt and renumbered from 1.
                                                       AlmEjecuta("DELETE FROM movtosinventdet WHERE movimiento = @M", tr, "@M", m("Movimiento"))
                                                       ' The stored type and branches drive the line
                                                       ' mapping, so the quantity columns read follow the
                                                       ' movement's own type.
                                                       AlmInsertaDetalle(Trim(CStr(m("Movimiento"))), Trim(CStr(m("Id_Empresa"))), Trim(CStr(m("id_sucursal"))), Trim(CStr(If(m("id_sucursal1"), ""))),
                                                                         Trim(CStr(m("Tipo"))), Trim(CStr(If(m("Pedido1"), ""))), dt, tr)
                                                       AlmTotales(Trim(CStr(m("Movimiento"))), tr)
                                                   End Sub) Then
            res(0) = "0"
        End If
        Return res
    End Function

    ''' <summary>
    ''' Posts a movement. A request ACEPTADO is sent: a TRAENV is posted from it (stock leaves the
    ''' sending branch) and the request becomes ENVIADO. Any other movement in CAPTURA moves the
    ''' stock of its branch and becomes ACTUALIZAD.
    ''' </summary>
    Public Function ALM_SP_Actualizar_MovtosInvent(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String) As Boolean
        ' Posting has two paths: an accepted request produces a posted sent transfer, and anything
        ' else is posted in place.
        Return AlmTransaccion("Actualizar Movimiento", Sub(tr)
                                                            Dim m = AlmMovimiento(Empresa, Sucursal, Movimiento, tr)
                                                            Dim tipo = UCase(Trim(CStr(m("Tipo")))), est = UCase(Trim(CStr(m("estatus"))))
                                                            If tipo = "SOLTRA" Then
                                                                If est <> "ACEPTADO" Then Throw New ApplicationException("La solicitud no cuenta con un estatus ACEPTADO")
                                                                ' Only lines with a quantity to send are carried
                                                                ' over. The aliases fit AlmInsertaDetalle's default
                                                                ' case: cantidad is the quantity moved and Pedida
                                                                ' the quantity asked.
                                                                Dim lineas = AlmTabla("SELECT articulo AS Articulo, Pedida, cantidad, costoneto AS costo, iva FROM movtosinventdet WHERE movimiento = @M AND cantidad <> 0 ORDER BY renglon", tr, "@M", m("Movimiento"))
                                                                If lineas.Rows.Count = 0 Then Throw New ApplicationException("La solicitud no tiene cantidades por enviar")
                                                                ' The TRAENV is created already ACTUALIZAD at the
                                                                ' request's branches, with the request's key in
                                                                ' Pedido1 and an empty movimiento1 until a receipt
                                                                ' links to it.
                                                                Dim env = AlmCreaMovimiento(Trim(CStr(m("Id_Empresa"))), Trim(CStr(m("id_sucursal"))), Trim(CStr(m("id_sucursal1"))), "TRAENV", "ACTUALIZAD", Now,
                                                                                            CStr(If(m("coment1"), "")), CStr(If(m("coment2"), "")), "", Trim(CStr(m("Movimiento"))), lineas, tr, Nothing)
                                                                ' AlmAplicaMovimiento needs a full header row, so
                                                                ' the new TRAENV is read back inside the same
                                                                ' transaction before its stock moves.
                                                                AlmAplicaMovimiento(AlmMovimiento(Empresa, Sucursal, env, tr), 1, tr)
                                                                ' The request is closed as ENVIADO and points to its
                                                                ' TRAENV, the link ALM_SP_Rpt_SolTra follows.
                                                                AlmEjecuta("UPDATE movtosinvent SET estatus = 'ENVIADO', movimiento1 = @E, fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                           "@E", env, "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                            Else
                                                                ' Any other movement must still be in CAPTURA, which
                                                                ' keeps a movement from being posted twice.
                                                                If est <> "CAPTURA" Then Throw New ApplicationException("El movimiento no cuenta con un estatus CAPTURA")
                                                                ' Stock moves first and the status changes second;
                                                                ' an error in between rolls both back.
                                                                AlmAplicaMovimiento(m, 1, tr)
                                                                AlmEjecuta("UPDATE movtosinvent SET estatus = 'ACTUALIZAD', fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                           "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                            End If
                                                        End Sub)
    End Function

    ''' <summary>Unposts a movement ACTUALIZAD: its stock moves back and it returns to CAPTURA. A sent transfer already received stays.</summary>
    Public Function SP_DesactualizarMovtoInvent(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String) As Boolean
        ' Unposting reverses exactly what posting did, using the lines as they are stored now.
        Return AlmTransaccion("Desactualizar Movimiento", Sub(tr)
                                                               Dim m = AlmMovimiento(Empresa, Sucursal, Movimiento, tr)
                                                               If UCase(Trim(CStr(m("estatus")))) <> "ACTUALIZAD" Then Throw New ApplicationException("El movimiento no cuenta con un estatus ACTUALIZADO")
                                                               ' A sent transfer that has a receipt cannot be
                                                               ' unposted while the link remains.
                                                               If UCase(Trim(CStr(m("Tipo")))) = "TRAENV" AndAlso Trim(CStr(If(m("movimiento1"), ""))) <> "" Then Throw New ApplicationException("El traspaso ya fue recibido con el movimiento " & Trim(CStr(m("movimiento1"))))
                                                               ' Factor -1 returns the stock and undoes the order
                                                               ' and pending changes that posting made.
                                                               AlmAplicaMovimiento(m, -1, tr)
                                                               AlmEjecuta("UPDATE movtosinvent SET estatus = 'CAPTURA', fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                          "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                           End Sub)
    End Function

    ''' <summary>
    ''' Deletes a movement: one still in capture (CAPTURA, PENDIENTE, ACEPTADO, RECHAZADO) is
    ''' cancelled (CANCELADO), a cancelled one is removed with its lines. A posted one is refused.
    ''' A receipt given up frees its sent transfer to be received again.
    ''' </summary>
    Public Function SP_EliminarMovtoInvent(ByVal Empresa As String, ByVal Sucursal As String, ByVal Movimiento As String) As Boolean
        ' Deleting takes two calls: the first cancels the movement and a second call on the
        ' cancelled movement removes it and its lines.
        Return AlmTransaccion("Eliminar Movimiento", Sub(tr)
                                                          Dim m = AlmMovimiento(Empresa, Sucursal, Movimiento, tr)
                                                          Dim est = UCase(Trim(CStr(m("estatus"))))
                                                          Select Case est
                                                              ' Posted or sent movements are refused and must be
                                                              ' unposted first.
                                                              Case "ACTUALIZAD", "ENVIADO"
                                                                  Throw New ApplicationException("El movimiento " & Trim(Movimiento) & " esta " & est & ", no es posible eliminarlo")
                                                              Case "CANCELADO"
                                                                  AlmEjecuta("DELETE FROM movtosinventdet WHERE movimiento = @M", tr, "@M", m("Movimiento"))
                                                                  AlmEjecuta("DELETE FROM movtosinvent WHERE Movimiento = @M", tr, "@M", m("Movimiento"))
                                                              Case Else
                                                                  AlmEjecuta("UPDATE movtosinvent SET estatus = 'CANCELADO', fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                             "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                          End Select
                                                          ' Runs after either path. The sent transfer's link
                                                          ' is cleared only while it still points at this
                                                          ' receipt, so it can be received again. Example:
                                                          ' receipt R of transfer T clears T.movimiento1 only
                                                          ' if it equals R.
                                                          If UCase(Trim(CStr(m("Tipo")))) = "TRAREC" Then
                                                              AlmEjecuta("UPDATE movtosinvent SET movimiento1 = '' WHERE Movimiento = @E AND movimiento1 = @M", tr, "@E", CStr(If(m("movimiento1"), "")), "@M", m("Movimiento"))
                                                          End If
                                                      End Sub)
    End Function

    ' ---------------------------------------------------------------- report SQL

    ''' <summary>
    ''' Header of the movement report: type, folio, date, status, reference document, branches (origin
    ''' and destination: a received transfer's origin is its second branch, the sender),
    ''' order, supplier, user; under the names both kinds of readers use (the transfer forms' and the
    ''' receipt, adjustment, return and exit forms').
    ''' </summary>
    Public Function EstableceSqlReporteMovtosAlmacen(ByVal Movimiento As String, ByVal Tipo As String) As String
        ' Single quotes are doubled because the key is placed into the SQL text rather than passed
        ' as a parameter.
        Dim mov = Replace(Trim(Movimiento), "'", "''")
        ' Several columns appear under two names so both sets of report readers find theirs. For a
        ' TRAREC the branches swap: a receipt at branch B of a transfer from A has id_sucursal B
        ' and id_sucursal1 A, so SucOrigen is A and SucDestino is B.
        Return "SELECT M.Tipo AS TipoMovimiento, M.Tipo AS Tipo, M.Folio AS FolioAlmacen, M.Folio AS Folio, M.fecha AS Fecha, M.estatus AS Estatus, " &
               "COALESCE(M.TipoFactura, '') AS DoctoRef, COALESCE(M.TipoFactura, '') AS DoctoOrigen, COALESCE(M.NumeroFactura, '') AS FolioDoctoRef, " &
               "COALESCE(M.NumeroFactura, '') AS FolioDoctoOrigen, COALESCE(M.FechaFactura, M.fecha) AS FechaDoctoOrigen, COALESCE(M.coment1, '') AS Concepto, " &
               "COALESCE(M.coment1, '') AS Coment1, COALESCE(M.coment2, '') AS Comentarios, COALESCE(M.coment2, '') AS Referencia, " &
               "CASE WHEN M.Tipo = 'TRAREC' THEN COALESCE(M.id_sucursal1, '') ELSE M.id_sucursal END AS SucOrigen, M.id_sucursal AS id_sucursal, " &
               "CASE WHEN M.Tipo = 'TRAREC' THEN M.id_sucursal ELSE COALESCE(M.id_sucursal1, '') END AS SucDestino, COALESCE(M.Pedido1, '') AS OC, COALESCE(O.Fecha, M.fecha) AS FechaOC, " &
               "'' AS SolicitaPedido, '' AS Comprador, COALESCE(M.movimiento1, '') AS MovimientoRecPed, COALESCE(M.proveedor, '') AS Proveedor, " &
               "COALESCE(P.nombre, '') AS NombreProveedor, COALESCE(P.Domicilio, '') AS DireccionProveedor, '' AS ColoniaProveedor, " &
               "COALESCE(P.Ciudad, '') AS CiudadProveedor, '' AS EstadoProveedor, '' AS PaisProveedor, M.id_usuario AS id_Usuario " &
               "FROM movtosinvent M LEFT JOIN proveedores P ON P.proveedor = M.proveedor AND P.Id_Empresa = M.Id_Empresa " &
               "LEFT JOIN Pedidos O ON O.Pedido = M.Pedido1 AND O.Id_Empresa = M.Id_Empresa " &
               "WHERE M.Movimiento = '" & mov & "'"
    End Function

    ''' <summary>Lines of the movement report, with the article's division, department, family and unit.</summary>
    Public Function EstableceSqlReporteMovtosAlmacenDetalle(ByVal Movimiento As String) As String
        ' Single quotes are doubled because the key is placed into the SQL text.
        Dim mov = Replace(Trim(Movimiento), "'", "''")
        ' Amounts per line: cost 10, quantity 3 and iva 16 give SubTotal 30, Impuesto 4.8 and
        ' Importe 34.8. The discount columns are always 0.
        Return "SELECT D.renglon AS renglon, M.Tipo AS Tipo, M.Movimiento AS Movimiento, D.articulo AS Articulo, COALESCE(A.Division, '') AS Division, COALESCE(A.Depto, '') AS Depto, " &
               "COALESCE(A.Familia, '') AS Familia, COALESCE(A.unidadvta, '') AS UnidadVta, COALESCE(A.nombre, '') AS nombre, D.cantidad AS Cantidad, D.Pedida AS Pedida, " &
               "D.costoneto AS Costo, D.iva AS Iva, D.costoneto * D.cantidad AS SubTotal, D.costoneto * D.cantidad * D.iva / 100 AS Impuesto, " &
               "D.costoneto * D.cantidad * (1 + D.iva / 100) AS Importe, 0 AS Descuento, 0 AS PorcDscto " &
               "FROM movtosinventdet D INNER JOIN movtosinvent M ON M.Movimiento = D.movimiento " &
               "LEFT JOIN alm.Articulos A ON A.articulo = D.articulo AND A.id_empresa = D.id_empresa " &
               "WHERE D.movimiento = '" & mov & "' ORDER BY D.renglon"
    End Function

    ' ---------------------------------------------------------------- receipts, adjustments, returns

    ''' <summary>
    ''' Captures a receipt (RECPED) or adjustment entry (EAJ) in CAPTURA. arrParam: 0 company,
    ''' 1 branch, 3 date, 4 supplier, 5 type, 6 concept, 7 comments, 8 source document, 9 its date,
    ''' 10 its folio, 11 purchase order. Gives (movement, folio, error): error "0" when done.
    ''' </summary>
    Public Function ALM_SP_Insertar_MovtosInvent_RecPed(ByVal arrParam() As String, ByVal dt As DataTable) As String()
        ' The result starts as an error and becomes (movement, folio, "0") only after the commit.
        Dim res() As String = {"", "", "1"}
        Dim folio As Integer
        If AlmTransaccion("Insertar Movimiento", Sub(tr)
                                                      ' The supplier and source-document fields are
                                                      ' written through AlmCreaMovimiento's extra columns.
                                                      ' & "" turns a Nothing entry into "".
                                                      Dim extra As New Dictionary(Of String, Object) From {
                                                          {"Proveedor", Trim(arrParam(4) & "")}, {"TipoFactura", Trim(arrParam(8) & "")},
                                                          {"FechaFactura", AlmFecha(arrParam(9) & "")}, {"NumeroFactura", Trim(arrParam(10) & "")}}
                                                      ' The branch is also the second branch. Entry 11
                                                      ' becomes Pedido1, the order whose pending
                                                      ' quantities AlmAplicaMovimiento lowers when a
                                                      ' RECPED or EAJ is posted.
                                                      res(0) = AlmCreaMovimiento(Trim(arrParam(0)), Trim(arrParam(1)), Trim(arrParam(1)), UCase(Trim(arrParam(5))), "CAPTURA", AlmFecha(arrParam(3)),
                                                                                 Trim(arrParam(6) & ""), Trim(arrParam(7) & ""), "", Trim(arrParam(11) & ""), dt, tr, extra, folio)
                                                  End Sub) Then
            res(1) = folio.ToString("000000")
            res(2) = "0"
        End If
        Return res
    End Function

    ''' <summary>
    ''' Modifies a receipt or adjustment in CAPTURA: arrParam 0 movement, 1 date, 2 supplier,
    ''' 3 concept, 4 comments, 5 source document, 6 its date, 7 its folio, 8 order. Gives (error, ...).
    ''' </summary>
    Public Function ALM_SP_Modificar_MovtosInvent_RecPed(ByVal arrParam() As String, ByVal dt As DataTable) As String()
        ' The result starts as an error and becomes "0" only after the commit.
        Dim res() As String = {"1", "", ""}
        If AlmTransaccion("Modificar Movimiento", Sub(tr)
                                                       Dim t = AlmTabla("SELECT * FROM movtosinvent WHERE Movimiento = @M", tr, "@M", Trim(arrParam(0)))
                                                       If t.Rows.Count = 0 Then Throw New ApplicationException("No existe el movimiento " & Trim(arrParam(0)))
                                                       Dim m = t.Rows(0)
                                                       ' Only a movement still in CAPTURA can change, since
                                                       ' a posted one has already moved stock and order
                                                       ' quantities.
                                                       If UCase(Trim(CStr(m("estatus")))) <> "CAPTURA" Then Throw New ApplicationException("El movimiento no cuenta con un estatus CAPTURA")
                                                       ' The order can be changed here too; the lines
                                                       ' written below carry the same order in their pedido
                                                       ' column.
                                                       AlmEjecuta("UPDATE movtosinvent SET fecha = @Fe, proveedor = @P, coment1 = @C1, coment2 = @C2, TipoFactura = @TF, FechaFactura = @FF, " &
                                                                  "NumeroFactura = @NF, Pedido1 = @OC, fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                  "@Fe", AlmFecha(arrParam(1)), "@P", Trim(arrParam(2) & ""), "@C1", Trim(arrParam(3) & ""), "@C2", Trim(arrParam(4) & ""),
                                                                  "@TF", Trim(arrParam(5) & ""), "@FF", AlmFecha(arrParam(6) & ""), "@NF", Trim(arrParam(7) & ""), "@OC", Trim(arrParam(8) & ""),
                                                                  "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                       ' The lines are replaced wholesale and renumbered,
                                                       ' and the totals are recomputed from the new lines.
                                                       AlmEjecuta("DELETE FROM movtosinventdet WHERE movimiento = @M", tr, "@M", m("Movimiento"))
                                                       AlmInsertaDetalle(Trim(CStr(m("Movimiento"))), Trim(CStr(m("Id_Empresa"))), Trim(CStr(m("id_sucursal"))), Trim(CStr(m("id_sucursal"))),
                                                                         Trim(CStr(m("Tipo"))), Trim(arrParam(8) & ""), dt, tr)
                                                       AlmTotales(Trim(CStr(m("Movimiento"))), tr)
                                                   End Sub) Then
            res(0) = "0"
        End If
        Return res
    End Function

    ''' <summary>The return's lines: the articles with a returned quantity (CantDevPro, negative in the grid), stored positive.</summary>
    Private Function AlmLineasDevPro(ByVal dt As DataTable) As DataTable
        ' Builds a table whose column names fit AlmInsertaDetalle's default case, so cantidad is
        ' the quantity returned and Pedida the quantity received.
        Dim lineas As New DataTable
        lineas.Columns.Add("Articulo") : lineas.Columns.Add("cantidad", GetType(Decimal)) : lineas.Columns.Add("Pedida", GetType(Decimal))
        lineas.Columns.Add("costo", GetType(Decimal)) : lineas.Columns.Add("iva", GetType(Decimal))
        For Each r As DataRow In dt.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            ' The sign in the grid is dropped and the quantity is stored positive; the direction
            ' comes from the DEVPRO type when it is posted.
            Dim q = Math.Abs(CDec(AlmCampo(r, 0, "CantDevPro")))
            If q = 0 Then Continue For
            ' Example: CantDevPro -3 and CantRecPed 10 give cantidad 3 and Pedida 10. With no
            ' CantRecPed, Pedida is also 3.
            lineas.Rows.Add(Trim(CStr(AlmCampo(r, "", "articulo"))), q, Math.Abs(CDec(AlmCampo(r, q, "CantRecPed"))), CDec(AlmCampo(r, 0, "Costo")), CDec(AlmCampo(r, 0, "iva")))
        Next
        ' Raised inside the caller's transaction, so nothing has been written when there is
        ' nothing to return.
        If lineas.Rows.Count = 0 Then Throw New ApplicationException("No hay cantidades por devolver")
        Return lineas
    End Function

    ''' <summary>
    ''' Captures a return to the supplier (DEVPRO, CAPTURA) of a posted receipt: same branch,
    ''' supplier and order. Gives (error, folio, movement): error "0" when done.
    ''' </summary>
    Public Function ALM_SP_Genera_DevPro(ByVal dt As DataTable, ByVal MovimientoRecPed As String, ByVal Concepto As String, ByVal Fecha As String) As String()
        ' The result order here is (error, folio, movement), unlike the capture functions.
        Dim res() As String = {"1", "", ""}
        Dim folio As Integer
        If AlmTransaccion("Genera Devolucion", Sub(tr)
                                                    ' A return is made only from a receipt (RECPED) that
                                                    ' has been posted.
                                                    Dim t = AlmTabla("SELECT * FROM movtosinvent WHERE Movimiento = @M AND Tipo = 'RECPED'", tr, "@M", Trim(MovimientoRecPed))
                                                    If t.Rows.Count = 0 Then Throw New ApplicationException("No existe la recepcion " & Trim(MovimientoRecPed))
                                                    Dim rec = t.Rows(0)
                                                    If UCase(Trim(CStr(rec("estatus")))) <> "ACTUALIZAD" Then Throw New ApplicationException("Solo se devuelven recepciones ACTUALIZADAS")
                                                    ' The return carries the receipt's supplier. Its
                                                    ' type is neither RECPED nor EAJ, so posting it
                                                    ' moves stock but leaves the order's pending
                                                    ' quantities untouched.
                                                    Dim extra As New Dictionary(Of String, Object) From {{"Proveedor", CStr(rec("proveedor"))}}
                                                    ' The return points to its receipt through
                                                    ' movimiento1 and keeps the receipt's order in
                                                    ' Pedido1.
                                                    res(2) = AlmCreaMovimiento(Trim(CStr(rec("Id_Empresa"))), Trim(CStr(rec("id_sucursal"))), Trim(CStr(rec("id_sucursal"))), "DEVPRO", "CAPTURA", AlmFecha(Fecha),
                                                                               Trim(Concepto), "", Trim(CStr(rec("Movimiento"))), Trim(CStr(rec("Pedido1"))), AlmLineasDevPro(dt), tr, extra, folio)
                                                End Sub) Then
            res(0) = "0"
            res(1) = folio.ToString("000000")
        End If
        Return res
    End Function

    ''' <summary>Modifies a return in CAPTURA: its concept, date and returned quantities. Gives (error, ...).</summary>
    Public Function ALM_SP_Modificar_DevPro(ByVal dt As DataTable, ByVal Movimiento As String, ByVal Concepto As String, ByVal Fecha As String) As String()
        ' The movement key is echoed back in res(2) whether or not the change succeeds.
        Dim res() As String = {"1", "", Trim(Movimiento)}
        If AlmTransaccion("Modificar Devolucion", Sub(tr)
                                                       Dim t = AlmTabla("SELECT * FROM movtosinvent WHERE Movimiento = @M AND Tipo = 'DEVPRO'", tr, "@M", Trim(Movimiento))
                                                       If t.Rows.Count = 0 Then Throw New ApplicationException("No existe la devolucion " & Trim(Movimiento))
                                                       Dim m = t.Rows(0)
                                                       If UCase(Trim(CStr(m("estatus")))) <> "CAPTURA" Then Throw New ApplicationException("La devolucion no cuenta con un estatus CAPTURA")
                                                       ' The lines are built before anything is written, so
                                                       ' a grid with nothing to return fails before the
                                                       ' header changes.
                                                       Dim lineas = AlmLineasDevPro(dt)
                                                       AlmEjecuta("UPDATE movtosinvent SET fecha = @Fe, coment1 = @C1, fum = @F, id_usuario = @U WHERE Movimiento = @M", tr,
                                                                  "@Fe", AlmFecha(Fecha), "@C1", Trim(Concepto), "@F", Now, "@U", Glb_Usuario, "@M", m("Movimiento"))
                                                       AlmEjecuta("DELETE FROM movtosinventdet WHERE movimiento = @M", tr, "@M", m("Movimiento"))
                                                       ' The type is fixed as DEVPRO so the rows built
                                                       ' above map through AlmInsertaDetalle's default
                                                       ' case.
                                                       AlmInsertaDetalle(Trim(CStr(m("Movimiento"))), Trim(CStr(m("Id_Empresa"))), Trim(CStr(m("id_sucursal"))), Trim(CStr(m("id_sucursal"))),
                                                                         "DEVPRO", Trim(CStr(m("Pedido1"))), lineas, tr)
                                                       AlmTotales(Trim(CStr(m("Movimiento"))), tr)
                                                   End Sub) Then
            res(0) = "0"
        End If
        Return res
    End Function

    ''' <summary>
    ''' Fills a combo with the movement types of the company and branch whose Entrada_Salida is one
    ''' of ES (given as "E" or as "E','S','TS','TE"); the value and the text are the type. Todos adds
    ''' "TODOS" (value "0") first; SoloVisibles "SI" keeps the types marked visible.
    ''' </summary>
    Public Sub CargaTipoMovimientosAlmacen(ByVal Cbo As Object, ByVal Empresa As String, ByVal Sucursal As String, ByVal ES As String,
                                           ByVal Todos As Boolean, ByVal SoloVisibles As String)
        ' A fresh two-column table becomes the combo's source each time it is filled.
        Dim dt As New DataTable
        dt.Columns.Add("Tipo", GetType(String))
        dt.Columns.Add("Descripcion", GetType(String))
        If Todos Then dt.Rows.Add("0", "TODOS")
        Using cmd As New SqlCommand("", Glb_cnnServer)
            Dim lista As New List(Of String)
            Dim i = 0
            ' Quotes are removed and the list is split on commas, each value becoming its own
            ' parameter. Example: "E','S" becomes "E,S", then @ES0 = E and @ES1 = S.
            For Each v In Split(Replace(ES, "'", ""), ",")
                lista.Add("@ES" & i) : cmd.Parameters.AddWithValue("@ES" & i, Trim(v)) : i += 1
            Next
            ' DISTINCT lists a type once even when several of its rows match.
            Dim sql = "SELECT DISTINCT Tipo FROM operacionesinv WHERE id_Empresa = @E AND Entrada_Salida IN (" & String.Join(", ", lista) & ")"
            cmd.Parameters.AddWithValue("@E", Trim(Empresa))
            Dim suc = UCase(Trim(Sucursal))
            If suc <> "" AndAlso suc <> "TODOS" AndAlso suc <> "TODAS" AndAlso suc <> "0" Then sql &= " AND id_sucursal = @S" : cmd.Parameters.AddWithValue("@S", Trim(Sucursal))
            If UCase(Trim(SoloVisibles)) = "SI" Then sql &= " AND Visible = 'SI'"
            cmd.CommandText = sql & " ORDER BY Tipo"
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    ' The type is both value and text.
                    dt.Rows.Add(Trim(dr("Tipo").ToString), Trim(dr("Tipo").ToString))
                End While
            End Using
        End Using
        ' Cbo is late-bound, so the object passed in must expose DataSource, ValueMember and
        ' DisplayMember at run time.
        Cbo.DataSource = dt
        Cbo.ValueMember = "Tipo"
        Cbo.DisplayMember = "Descripcion"
    End Sub

    ' ---------------------------------------------------------------- physical counts

    ''' <summary>The counts of the company for the branch, year and month ("0" = any), with their totals.</summary>
    Public Function ALM_SP_InvFisicos(ByVal Sucursal As String, ByVal Ejercicio As String, ByVal Mes As String) As SqlDataReader
        ' The reader returned is open on the shared connection until the caller closes it.
        Dim cmd As New SqlCommand("", Glb_cnnServer)
        Dim w = ""
        cmd.Parameters.AddWithValue("@E", Trim(Glb_Id_Empresa))
        ' A blank branch or "0" lists every branch.
        If Trim(Sucursal) <> "" AndAlso Trim(Sucursal) <> "0" Then w &= " AND I.Id_Sucursal = @S" : cmd.Parameters.AddWithValue("@S", Trim(Sucursal))
        ' Val turns non-numeric text into 0, which drops the year filter; the month filter below
        ' works the same way.
        If Val(Ejercicio) <> 0 Then w &= " AND I.Ejercicio = @Ej" : cmd.Parameters.AddWithValue("@Ej", CInt(Val(Ejercicio)))
        If Val(Mes) <> 0 Then w &= " AND I.Periodo = @Pe" : cmd.Parameters.AddWithValue("@Pe", CInt(Val(Mes)))
        ' Each count is summed from its lines. A count not yet closed shows 1999-01-01 as its
        ' closing date.
        cmd.CommandText = "SELECT I.Movimiento, I.Id_Sucursal, I.Ejercicio, I.Periodo, I.Estatus, I.FechaApertura, COALESCE(I.FechaCierre, '1999-01-01') AS FechaCierre, I.Responsable, " &
            "COALESCE((SELECT SUM(D.CostoTotalSistema) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS CostoTotalSistema, " &
            "COALESCE((SELECT SUM(D.CostoTotalExistenciaFisica) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS CostoTotalFisico, " &
            "COALESCE((SELECT SUM(D.CostoTotalExistenciaFisica - D.CostoTotalSistema) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS DifCosto, " &
            "COALESCE((SELECT COUNT(*) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS NumArticulos, " &
            "COALESCE((SELECT SUM(D.ExistenciaSistema) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS LtosTotalSistema, " &
            "COALESCE((SELECT SUM(D.ExistenciaFisica) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS LtosTotalFisico, " &
            "COALESCE((SELECT SUM(D.ExistenciaFisica - D.ExistenciaSistema) FROM invfisicosdet D WHERE D.Movimiento = I.Movimiento), 0) AS DifLtos, " &
            "I.Fum, I.Id_Usuario AS id_Usuario FROM invfisicos I WHERE I.Id_Empresa = @E" & w & " ORDER BY I.Ejercicio, I.Periodo, I.Id_Sucursal"
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>
    ''' Opens a count: Resultado 0 company, 1 branch, 2 year, 3 month, 4 responsible. Its lines are
    ''' the branch's stock (Existencias) at that moment. Gives (movement, error): error "0" when done.
    ''' </summary>
    Public Function SP_InsertaInvFisico(ByVal Resultado() As String) As String()
        ' The result order here is (movement, error, "").
        Dim res() As String = {"", "1", ""}
        If AlmTransaccion("Registro Inventario Fisico", Sub(tr)
                                                             Dim empresa = Trim(Resultado(0)), suc = Trim(Resultado(1))
                                                             Dim ej = CInt(Val(Resultado(2))), pe = CInt(Val(Resultado(3)))
                                                             ' Only one count per branch, year and month; a
                                                             ' second one is refused.
                                                             If CInt(AlmValor("SELECT COUNT(*) FROM invfisicos WHERE Id_Empresa = @E AND Id_Sucursal = @S AND Ejercicio = @Ej AND Periodo = @Pe", tr,
                                                                              "@E", empresa, "@S", suc, "@Ej", ej, "@Pe", pe)) > 0 Then
                                                                 Throw New ApplicationException("Ya existe un inventario fisico de " & suc & " para " & ej & "-" & pe)
                                                             End If
                                                             ' The sequence is the number of counts the branch
                                                             ' already has, plus one.
                                                             Dim n = CInt(AlmValor("SELECT COUNT(*) FROM invfisicos WHERE Id_Empresa = @E AND Id_Sucursal = @S", tr, "@E", empresa, "@S", suc)) + 1
                                                             ' Example: branch "S1", year 1, month 3, with two
                                                             ' earlier counts, gives "S1-INV-000103-003".
                                                             Dim mov = suc & "-INV-" & ej.ToString("0000") & pe.ToString("00") & "-" & n.ToString("000")
                                                             ' Estatus 0 marks the count open, the state every
                                                             ' edit below requires.
                                                             AlmEjecuta("INSERT INTO invfisicos (Movimiento, Id_Empresa, Id_Sucursal, Ejercicio, Periodo, Estatus, FechaApertura, Responsable, Fum, Id_Usuario) " &
                                                                        "VALUES (@M, @E, @S, @Ej, @Pe, 0, @F, @R, @F, @U)", tr,
                                                                        "@M", mov, "@E", empresa, "@S", suc, "@Ej", ej, "@Pe", pe, "@F", Now, "@R", Trim(Resultado(4) & ""), "@U", Glb_Usuario)
                                                             ' The lines are a snapshot of the branch's
                                                             ' Existencias when the count is opened. Physical
                                                             ' quantity and physical cost start at 0, and system
                                                             ' cost is stock times average cost.
                                                             AlmEjecuta("INSERT INTO invfisicosdet (Movimiento, Id_Empresa, Id_Sucursal, Articulo, Descripcion, ExistenciaSistema, ExistenciaFisica, " &
                                                                        "CostoPromedio, CostoTotalSistema, CostoTotalExistenciaFisica, Arancel) " &
                                                                        "SELECT @M, X.Id_Empresa, X.Tienda, X.Articulo, COALESCE(A.Nombre, ''), X.Existencia, 0, X.CostoProm, X.Existencia * X.CostoProm, 0, X.Arancel " &
                                                                        "FROM Existencias X LEFT JOIN alm.Articulos A ON A.Articulo = X.Articulo " &
                                                                        "WHERE X.Id_Empresa = @E AND X.Tienda = @S", tr, "@M", mov, "@E", empresa, "@S", suc)
                                                             res(0) = mov
                                                         End Sub) Then
            res(1) = "0"
        End If
        Return res
    End Function

    ''' <summary>Writes the physical quantities (and faltante, dañado, obsoleto, sobrante) of the count's lines.</summary>
    Public Function SP_UpdateInventFisicosDet(ByVal dt As DataTable) As Boolean
        ' All rows are written in one transaction, so one closed count rolls back every row.
        Return AlmTransaccion("Actualiza Inventario Fisico", Sub(tr)
                                                                  For Each r As DataRow In dt.Rows
                                                                      If r.RowState = DataRowState.Deleted Then Continue For
                                                                      Dim mov = Trim(CStr(AlmCampo(r, "", "Movimiento")))
                                                                      ' A row whose count is missing reads as Estatus 0
                                                                      ' and is written. A row with no Movimiento skips the
                                                                      ' check.
                                                                      If mov <> "" AndAlso CInt(If(AlmValor("SELECT Estatus FROM invfisicos WHERE Movimiento = @M", tr, "@M", mov), 0)) <> 0 Then
                                                                          Throw New ApplicationException("El inventario " & mov & " esta cerrado")
                                                                      End If
                                                                      ' Missing quantities default to 0.
                                                                      AlmUpdateLineaInvFisico(mov, Trim(CStr(AlmCampo(r, "", "Articulo"))), CDec(AlmCampo(r, 0, "ExistenciaFisica")),
                                                                                              CDec(AlmCampo(r, 0, "Faltante")), CDec(AlmCampo(r, 0, "Dañado")), CDec(AlmCampo(r, 0, "Obsoleto")), CDec(AlmCampo(r, 0, "Sobrante")), tr)
                                                                  Next
                                                              End Sub)
    End Function

    Private Sub AlmUpdateLineaInvFisico(ByVal Mov As String, ByVal Articulo As String, ByVal Fisica As Decimal,
                                        ByVal Faltante As Decimal, ByVal Danado As Decimal, ByVal Obsoleto As Decimal, ByVal Sobrante As Decimal, ByVal Tr As SqlTransaction)
        ' Each line gets its physical cost and its adjustment either way. Example: system 10 and
        ' physical 7 give AjusteEntradas 0 and AjusteSalidas 3; physical 12 gives 2 and 0.
        ' Physical cost is the quantity times CostoPromedio.
        AlmEjecuta("UPDATE invfisicosdet SET ExistenciaFisica = @Q, CostoTotalExistenciaFisica = @Q * CostoPromedio, " &
                   "AjusteEntradas = CASE WHEN @Q > ExistenciaSistema THEN @Q - ExistenciaSistema ELSE 0 END, " &
                   "AjusteSalidas = CASE WHEN @Q < ExistenciaSistema THEN ExistenciaSistema - @Q ELSE 0 END, " &
                   "Faltante = @Fa, Dañado = @Da, Obsoleto = @Ob, Sobrante = @So WHERE Movimiento = @M AND Articulo = @A", Tr,
                   "@Q", Fisica, "@Fa", Faltante, "@Da", Danado, "@Ob", Obsoleto, "@So", Sobrante, "@M", Mov, "@A", Articulo)
    End Sub

    ''' <summary>
    ''' Adds an article to an open count (or sets its physical quantity when it is there):
    ''' params 0 movement, 1 article, 2 physical quantity, 3 tariff. Gives (error, ..., message).
    ''' </summary>
    Public Function SP_UpdateInventFisicosDetXArticulo(ByVal params() As String) As String()
        ' Handles its own transaction instead of AlmTransaccion, so no message box is shown; the
        ' error text is returned in res(2).
        Dim res() As String = {"1", "", ""}
        Dim tr = Glb_cnnServer.BeginTransaction()
        Try
            Dim mov = Trim(params(0)), art = Trim(params(1))
            Dim t = AlmTabla("SELECT * FROM invfisicos WHERE Movimiento = @M", tr, "@M", mov)
            If t.Rows.Count = 0 Then Throw New ApplicationException("No existe el inventario " & mov)
            ' Only an open count (Estatus 0) takes changes.
            If CInt(t.Rows(0)("Estatus")) <> 0 Then Throw New ApplicationException("El inventario " & mov & " esta cerrado")
            Dim empresa = Trim(CStr(t.Rows(0)("Id_Empresa"))), suc = Trim(CStr(t.Rows(0)("Id_Sucursal")))
            ' The article must exist in alm.Articulos before it can be added.
            If AlmValor("SELECT Nombre FROM alm.Articulos WHERE Articulo = @A", tr, "@A", art) Is Nothing Then Throw New ApplicationException("No existe el articulo " & art)
            ' An article not yet in the count is added with the branch's current stock and average
            ' cost, or 0 when it has no Existencias row. The tariff comes from params(3), and Val
            ' gives 0 for non-numeric text.
            If CInt(AlmValor("SELECT COUNT(*) FROM invfisicosdet WHERE Movimiento = @M AND Articulo = @A", tr, "@M", mov, "@A", art)) = 0 Then
                AlmEjecuta("INSERT INTO invfisicosdet (Movimiento, Id_Empresa, Id_Sucursal, Articulo, Descripcion, ExistenciaSistema, CostoPromedio, CostoTotalSistema, Arancel) " &
                           "SELECT @M, @E, @S, A.Articulo, A.Nombre, COALESCE(X.Existencia, 0), COALESCE(X.CostoProm, 0), COALESCE(X.Existencia * X.CostoProm, 0), @Ar " &
                           "FROM alm.Articulos A LEFT JOIN Existencias X ON X.Articulo = A.Articulo AND X.Id_Empresa = @E AND X.Tienda = @S WHERE A.Articulo = @A", tr,
                           "@M", mov, "@E", empresa, "@S", suc, "@Ar", CDec(Val(params(3) & "")), "@A", art)
            End If
            ' Sets the physical quantity and zeroes faltante, dañado, obsoleto and sobrante, so
            ' earlier values of those columns are overwritten.
            AlmUpdateLineaInvFisico(mov, art, CDec(Val(params(2))), 0, 0, 0, 0, tr)
            tr.Commit()
            res(0) = "0"
        Catch ex As Exception
            Try
                tr.Rollback()
            Catch
            End Try
            res(2) = ex.Message
        End Try
        Return res
    End Function

    ''' <summary>Deletes an open count and its lines. Gives (error, message).</summary>
    Public Function SP_Elimina_InventFisicos(ByVal Movimiento As String) As String()
        ' The result starts as an error and becomes "0" only after the commit.
        Dim res() As String = {"1", ""}
        If AlmTransaccion("Elimina Inventario Fisico", Sub(tr)
                                                            Dim est = AlmValor("SELECT Estatus FROM invfisicos WHERE Movimiento = @M", tr, "@M", Trim(Movimiento))
                                                            If est Is Nothing Then Throw New ApplicationException("No existe el inventario " & Trim(Movimiento))
                                                            ' Only an open count can be deleted.
                                                            If CInt(est) <> 0 Then Throw New ApplicationException("El inventario " & Trim(Movimiento) & " esta cerrado")
                                                            ' The lines are deleted first, then the header.
                                                            AlmEjecuta("DELETE FROM invfisicosdet WHERE Movimiento = @M", tr, "@M", Trim(Movimiento))
                                                            AlmEjecuta("DELETE FROM invfisicos WHERE Movimiento = @M", tr, "@M", Trim(Movimiento))
                                                        End Sub) Then
            res(0) = "0"
        End If
        Return res
    End Function

    ''' <summary>The status of a count: 0 open, 1 closed (-1 when there is none).</summary>
    Public Function DameEstatusInvFisico(ByVal Movimiento As String) As Integer
        ' Runs outside any transaction, straight on the shared connection.
        Using cmd As New SqlCommand("SELECT Estatus FROM invfisicos WHERE Movimiento = @M", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@M", Trim(Movimiento))
            Dim v = cmd.ExecuteScalar()
            ' No row or a NULL status both give -1.
            Return If(v Is Nothing OrElse v Is DBNull.Value, -1, CInt(v))
        End Using
    End Function

End Module
