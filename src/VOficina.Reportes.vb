''' <summary>
''' Kardex SQL of the kardex forms. The callers run the text as it is, without
''' parameters, so each value goes in as a quoted literal.
''' </summary>
Partial Module VOficina

    Private Function Lit(ByVal Texto As String) As String
        Return "'" & Trim(If(Texto, "")).Replace("'", "''") & "'"
    End Function

    ''' <summary>The date filter of a kardex: the month of the year (Mensual) or the two dates.</summary>
    Private Function FiltroFechasKardex(ByVal Mensual As Boolean, ByVal Ejercicio As Integer, ByVal Periodo As String,
                                        ByVal FechaIni As String, ByVal FechaFin As String) As String
        Dim desde As Date, hasta As Date
        If Mensual Then
            desde = New Date(Ejercicio, Math.Max(1, NumMes(Periodo)), 1)
            hasta = desde.AddMonths(1)
        Else
            desde = CDate(FechaIni).Date
            hasta = CDate(FechaFin).Date.AddDays(1)
        End If
        Return " AND MI.Fecha >= " & Lit(Format(desde, "yyyy/MM/dd")) & " AND MI.Fecha < " & Lit(Format(hasta, "yyyy/MM/dd"))
    End Function

    Private Function ColumnasKardex(ByVal Det As String) As String
        Return "SELECT MI.Movimiento, MI.Fecha, MI.Tipo, COALESCE(MI.Folio, '') AS Folio, COALESCE(MI.Referencia, '') AS Referencia, " &
               "MID.Entrada, MID.Salida, COALESCE(MID.CostoNeto, 0) AS CostoNeto, " &
               "MID.Entrada * COALESCE(MID.CostoNeto, 0) AS Debe, MID.Salida * COALESCE(MID.CostoNeto, 0) AS Haber, " &
               "COALESCE(MID.CostoProm, 0) AS CostoProm, COALESCE(MI.Movimiento1, '') AS Movimiento1, COALESCE(MI.Id_Sucursal1, '') AS id_sucursal1, " &
               "COALESCE(MI.Autonumsuc, '') AS Autonumsuc, COALESCE(MI.Coment1, '') AS Coment1, COALESCE(MI.Coment2, '') AS Coment2, " &
               "COALESCE(MI.Folio_Recosteo, '') AS Folio_Recosteo, COALESCE(MI.NumeroFactura, '') AS NumeroFactura, MI.Estatus, MI.Fum, " &
               "COALESCE(MI.Id_Usuario, '') AS Id_Usuario, A.Nombre, COALESCE(A.Division, '') AS Division, COALESCE(A.Depto, '') AS Depto, " &
               "COALESCE(A.Familia, '') AS Familia, COALESCE(A.UnidadVta, '') AS UnidadVta " &
               "FROM MovtosInvent MI INNER JOIN " & Det & " MID ON MI.Movimiento = MID.Movimiento AND MI.Id_Empresa = MID.Id_Empresa " &
               "INNER JOIN alm.Articulos A ON A.Articulo = MID.Articulo "
    End Function

    ''' <summary>
    ''' SQL of the kardex of an article in a company and branch ("TODAS" = all branches): its
    ''' movements of the month (Mensual) or between the two dates, oldest first.
    ''' </summary>
    Public Function EstableceSqlKardex(ByVal Empresa As String, ByVal Sucursal As String, ByVal Articulo As String, ByVal Mensual As Boolean,
                                       ByVal Ejercicio As Integer, ByVal Periodo As String, ByVal FechaIni As String, ByVal FechaFin As String) As String
        Dim Sql = ColumnasKardex("MovtosInventDet") &
                  "WHERE MI.Id_Empresa = " & Lit(Empresa) & " AND MID.Articulo = " & Lit(Articulo)
        If Not {"", "0", "TODAS", "TODOS"}.Contains(UCase(Trim(Sucursal))) Then Sql &= " AND MID.Id_Sucursal = " & Lit(Sucursal)
        Sql &= FiltroFechasKardex(Mensual, Ejercicio, Periodo, FechaIni, FechaFin)
        Return Sql & " ORDER BY MI.Fecha, MI.Movimiento"
    End Function

    ''' <summary>SQL of the kardex of an article in one customs entry (MovtosInventDetPedimento).</summary>
    Public Function EstableceSqlKardexPedimento(ByVal Empresa As String, ByVal Sucursal As String, ByVal Pedimento As String, ByVal Articulo As String,
                                                ByVal Mensual As Boolean, ByVal Ejercicio As Integer, ByVal Periodo As String,
                                                ByVal FechaIni As String, ByVal FechaFin As String) As String
        Dim Sql = ColumnasKardex("MovtosInventDetPedimento") &
                  "WHERE MI.Id_Empresa = " & Lit(Empresa) & " AND MID.Articulo = " & Lit(Articulo) & " AND MID.Pedimento = " & Lit(Pedimento)
        If Not {"", "0", "TODAS", "TODOS"}.Contains(UCase(Trim(Sucursal))) Then Sql &= " AND MID.Id_Sucursal = " & Lit(Sucursal)
        Sql &= FiltroFechasKardex(Mensual, Ejercicio, Periodo, FechaIni, FechaFin)
        Return Sql & " ORDER BY MI.Fecha, MI.Movimiento"
    End Function

End Module
