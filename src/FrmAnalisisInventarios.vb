' Shows which inventoriable articles have been issued on invoices, per company and branch, next to
' their stock, reserved quantities, costs and latest movements. The user sets filters for branch,
' division, department, brand, family, tariff code, article and an optional date range. The
' refresh button then has EstableceSql build a parameterised query on a command, and RellenaGrid1
' runs it and fills the grid row by row. The article box checks its code when it loses focus, but
' not while the shared BtnCancelar flag is set. Double-clicking a cell can open a modal detail
' form for that row's article and branch.
Imports System.Data.SqlClient
Public Class FrmAnalisisInventarios
    ''' <summary>
    ''' Count of rows loaded by the last refresh; it drives the progress bar and the window title.
    ''' </summary>
    Dim Contador As Integer
    Dim UltimoCosto, TotalUltimo, CostoPromedio, TotalProm, TotalUltimoGen, TotalManualGen, TotalPromedioGen, TotalVentaGen, TotalUtilidadGen As Decimal
    Dim RowTemp As DataRow
    Private Sub FormateaGrid1()

    End Sub

    ''' <summary>
    ''' The combos are filled in this order because the family list is built last, from the division
    ''' and department values already selected.
    ''' </summary>
    Private Sub FrmAnalisisInventarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clears the shared cancel flag so that leaving the article box validates it from the
        ' start.
        BtnCancelar = False
        FormateaGrid1()
        'Cargando Sucursales
        pubRellenarCboSucursales(CmbSucursal, True, New String() {})
        'Cargando Divisiones
        CargaDivisiones(CboDivisionConsulta, True)

        'Cargando Departamentos
        CargaDepartamentos(CboDeptoConsulta, "", True)

        'Cargando Marcas
        CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)

        'Familias
        CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)

    End Sub

    ''' <summary>
    ''' Keeps the tab control and grid filling the form. With a form 600 high and a frame 100 high,
    ''' the tab gets 450 and the grid 300. Any error from a too-small size is ignored.
    ''' </summary>
    Private Sub FrmAnalisisInventarios_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        SSTab.Height = Me.Height - FrameConsultas.Height - 50
        Grid1.Height = SSTab.Height - FrameConsultas.Height - 50

    End Sub

    ''' <summary>
    ''' Returns the SQL text and adds every parameter it uses to Cmd, so the caller must run the
    ''' text on that same command. The inner derived table X sums the detail quantities of updated
    ''' SALIDA movements of invoice type, one row per company, branch, article and invoice type.
    ''' Correlated subqueries add amounts reserved by workshop orders and by quotation invoices.
    ''' They also add the date (dd-mm-yyyy, style 105) and the movimiento-type-folio key of the
    ''' latest updated entry, exit and normal invoice, with dashes when there is none.
    ''' </summary>
    Private Function EstableceSql(ByVal Cmd As SqlCommand) As String
        'DE VENTAS
        EstableceSql = " SELECT X.id_sucursal,X.tipofactura,E.Arancel, A.Codigo, X.articulo," & _
                       " A.Nombre , A.Division ,A.Depto,A.Familia,X.CANTIDAD,E.existencia,   " & _
                       " (select COALESCE(SUM(PEDIDA),0) from PedidosTallerdet d inner join PedidosTaller p on d.pedido=p.pedido  " & _
                       " where tipo in('COTIZACION','ACOND','TALLER') AND P.estatus ='Captura' AND d.Articulo=a.articulo " & _
                       " and p.id_empresa=E.ID_EMPRESA and p.id_sucursal =S.id_sucursal) AS PEDIDATALLER, " & _
                       " (select  COALESCE(SUM(d.cantidad),0) from facturasdet d inner join facturas p on d.movimiento=p.movimiento  " & _
                       " where tipodocto  = 'COTIZACION' AND P.estatus ='NORMAL' AND d.Articulo=a.articulo and p.id_empresa = E.ID_EMPRESA " & _
                       " and p.id_sucursal =S.ID_SUCURSAL ) AS PEDIDACOTIZACION, " & _
                       " COALESCE(E.costoultimo,0) as CostoUltimo ,COALESCE(E.costoprom,0) as CostoProm ," & _
                       " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D " & _
                       " inner join movtosinvent M on M.movimiento =D.movimiento " & _
                       " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'),'------') as FecUltEntrada, " & _
                       " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)    " & _
                       " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento  " & _
                       " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad' group by M.movimiento, " & _
                       " M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha   order by M.fecha desc ) ,'---------') as UltEntrada," & _
                       " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento " & _
                       " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and d.articulo=E.articulo and salida>0 AND M.ESTATUS='Actualizad'),'------') as FecUltSalida , " & _
                       " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)    " & _
                       " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento  " & _
                       " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Salida>0 AND M.ESTATUS='Actualizad' group by M.movimiento, " & _
                       " M.Tipo , " & _
                       " convert(nvarchar(10),M.folio) ,M.fecha   order by M.fecha desc ) ,'---------') as UltSalida, " & _
                       " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from Facturasdet D " & _
                       " inner join Facturas M on M.movimiento =D.movimiento  where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal " & _
                       " and d.articulo=E.articulo and D.Cantidad>0 AND M.ESTATUS='Normal'),'------') as FecUltFactura,  " & _
                       " coalesce((Select Top 1 M.movimiento+'-'+ M.tipodocto +'-' + convert(nvarchar(10),M.folio)     from Facturasdet D " & _
                       " inner join facturas M on M.movimiento =D.movimiento   where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal " & _
                       " and D.articulo=E.articulo and d.Cantidad>0 AND M.ESTATUS='Normal' group by M.movimiento,  M.tipodocto ,  " & _
                       " convert(nvarchar(10),M.folio) ,M.fecha   order by M.fecha desc ) ,'---------') as UltFactura " & _
                       " FROM " & _
                       " (SELECT M.id_empresa,M.id_sucursal,D.articulo,M.tipofactura  ,SUM(D.cantidad) AS CANTIDAD" & _
                       " FROM movtosinvent M " & _
                       " INNER JOIN movtosinventdet D ON M.movimiento =D.movimiento " & _
                       " WHERE M.TIPO='SALIDA' AND M.tipofactura='FACTURA' AND M.estatus='ACTUALIZAD'"
        ' With the box cleared, sales are summed over all dates. With it checked, the bounds run
        ' from midnight on the start day up to, but not including, midnight after the end day, sent as yyyy/MM/dd text.
        If chkPorRangodeFechas.Checked Then
            EstableceSql = EstableceSql & " And M.Fecha  >= '" & Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'"
            EstableceSql = EstableceSql & " And M.Fecha  < '" & Format(DpFechaFin.Value.AddDays(1), "yyyy/MM/dd") & " 00:00:00'"
        End If
        ' Closes the grouped sales subquery; the date bounds above apply only inside it.
        EstableceSql = EstableceSql & " GROUP BY M.id_empresa,M.id_sucursal,D.articulo ,M.tipofactura "
        EstableceSql = EstableceSql & " ) X"
        ' Only articles flagged as inventoriable are kept.
        EstableceSql = EstableceSql & " INNER JOIN alm.Articulos A ON A.articulo=X.articulo AND A.Inventariable=1"
        EstableceSql = EstableceSql & " INNER JOIN Gob_Rel_DirEmpSuc S ON S.id_empresa=X.id_empresa and S.id_sucursal=X.id_sucursal "
        ' Stock is matched by article and by the branch's store key S.clave against
        ' existencias.tienda.
        EstableceSql = EstableceSql & " LEFT JOIN existencias E on E.articulo =X.articulo and S.clave =E.tienda "
        EstableceSql = EstableceSql & " Where E.id_empresa = @Empresa"
        ' The company filter is the text shown in the main window's company combo.
        Cmd.Parameters.AddWithValue("@Empresa", MdiPrincipal.CboEmpresas.Text)
        ' A selected value of "0" in the family, department, division and brand combos adds no
        ' filter. Any other value is trimmed and compared for equality.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And A.Familia = @Familia"
            Cmd.Parameters.AddWithValue("@Familia", Trim(CboFamiliaConsulta.SelectedValue))
        End If
        If CboDeptoConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And a.Depto = @Depto"
            Cmd.Parameters.AddWithValue("@Depto", Trim(CboDeptoConsulta.SelectedValue))
        End If
        If CboDivisionConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And A.Division = @Division"
            Cmd.Parameters.AddWithValue("@Division", Trim(CboDivisionConsulta.SelectedValue))
        End If
        ' Blank tariff or article boxes add no condition.
        If txtArancel.Text.Trim.Length > 0 Then
            EstableceSql = EstableceSql & " And E.Arancel = @Arancel"
            Cmd.Parameters.AddWithValue("@Arancel", Trim(txtArancel.Text))
        End If
        If CboMarcasConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And A.Marca = @Marca"
            Cmd.Parameters.AddWithValue("@Marca", Trim(CboMarcasConsulta.SelectedValue))
        End If
        If txt_Articulo.Text.Trim.Length > 0 Then
            EstableceSql = EstableceSql & " And A.Articulo = @Articulo"
            Cmd.Parameters.AddWithValue("@Articulo", Trim(txt_Articulo.Text))
        End If
        If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" Then
            EstableceSql = EstableceSql & " And s.id_sucursal = @Sucursal"
            Cmd.Parameters.AddWithValue("@Sucursal", Trim(CmbSucursal.Text))
        End If
        EstableceSql = EstableceSql & " And A.INVENTARIABLE =1"
        ' Articles with the largest summed sales come first.
        EstableceSql = EstableceSql & " ORDER BY  X.cantidad DESC"
    End Function

    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid1()
    End Sub

    ''' <summary>
    ''' Runs the query from EstableceSql on the shared connection and adds one grid row per record.
    ''' It colours the stock and quantity cells and shows the count in the title.
    ''' </summary>
    Private Sub RellenaGrid1()
        ' Any runtime error jumps to L0. Rows added before the failure stay in the grid.
        On Error GoTo L0
        Dim Sql As String
        Barra.Value = 0
        Dim cmd As SqlCommand = New SqlCommand()
        Sql = EstableceSql(cmd)
        cmd.CommandText = Sql
        cmd.Connection = Glb_cnnServer
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        Dim ExistenciaNeta, PedidaTotal As Decimal
        Contador = 0
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first means a second refresh replaces the rows instead of appending to them.
        Grid1.Rows.Clear()
        Barra.Value = 0
        ExistenciaNeta = 0
        PedidaTotal = 0
        UltimoCosto = 0
        TotalUltimo = 0

        TotalUltimoGen = 0
        TotalPromedioGen = 0

        If dr.HasRows Then
            While dr.Read

                ' Net stock subtracts both reservations. With stock 10, workshop orders 3 and
                ' quotations 2, the total reserved is 5 and the net is 5.
                PedidaTotal = dr("PedidaTaller") + dr("PedidaCotizacion")
                ExistenciaNeta = dr("Existencia") - PedidaTotal

                Grid1.Rows.Add(Trim(dr("Id_Sucursal")), _
                               dr("TipoFactura"), _
                               dr("Arancel"), _
                               dr("Codigo"), _
                               Trim(dr("Articulo")), _
                               Trim(dr("Nombre")), _
                               Trim(dr("Division")), _
                               Trim(dr("Depto")), _
                               Trim(dr("Familia")), _
                               FormatNumber(dr("Cantidad"), 2), _
                              FormatNumber(dr("Existencia"), 2), _
                              FormatNumber(dr("PedidaTaller"), 2), _
                              FormatNumber(dr("PedidaCotizacion"), 2), _
                              FormatNumber(ExistenciaNeta, 2), _
                              FormatNumber(dr("CostoUltimo"), 2), _
                              FormatNumber(dr("CostoProm"), 2), _
                               Trim(dr("FecUltEntrada")), _
                               Trim(dr("UltEntrada")), _
                               Trim(dr("FecUltSalida")), _
                               Trim(dr("UltSalida")), _
                               Trim(dr("FecUltFactura")), _
                               Trim(dr("UltFactura")))
                ' Zero and negative stock are shown in coral, positive stock in light yellow.
                If Not CDec(dr("Existencia")) > 0 Then
                    Grid1.Rows(Grid1.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightCoral
                Else
                    Grid1.Rows(Grid1.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightYellow
                End If

                Grid1.Rows(Grid1.Rows.Count - 1).Cells("ColCantidad").Style.BackColor = Color.SteelBlue

                TotalPromedioGen = TotalPromedioGen + TotalProm
                TotalUltimoGen = TotalUltimoGen + TotalUltimo

                Contador = Contador + 1
                Barra.Value = Contador
                Barra.Maximum = Contador + 1

            End While
        End If

        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        ' The title shows the product name with the number of articles loaded, for example "(12)
        ' Articulos Encontrados".
        Me.Text = My.Application.Info.ProductName & " (" & Contador & ") Articulos Encontrados "
        dr.Close()
        dr = Nothing
        cmd = Nothing
        Exit Sub
' Error path: restores the cursor, closes the reader if it was opened and reports the error text.
L0:
        Me.Cursor = Cursors.Default
        cmd = Nothing

        If Not dr Is Nothing Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid1 )")
    End Sub
    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid1 a Microsoft Excel", vbYesNo + vbQuestion, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid1)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the grid's current contents only after the user confirms, with a wait cursor during
    ''' the export.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid1 a Microsoft Excel", vbYesNo + vbQuestion, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid1)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Ignores header clicks (row index below 0). It acts only when the clicked column's name,
    ''' upper-cased and trimmed, is COLPEDIDA. It passes that row's article, branch and name to
    ''' frmArticulosFincados and shows it modally.
    ''' </summary>
    Private Sub Grid1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellDoubleClick
        Dim intRow As Integer = e.RowIndex

        If intRow < 0 Then Exit Sub
        If Grid1.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And _
              Grid1.CurrentCell.RowIndex <= Grid1.Rows.Count - 1 And Grid1.Rows.Count >= 1 Then
            frmArticulosFincados.TxtArticulo.Text = Grid1.Rows(e.RowIndex).Cells("ColArticulo").Value
            frmArticulosFincados.txt_Id_Sucursal.Text = Grid1.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value
            frmArticulosFincados.txtNombreArticulo.Text = Grid1.Rows(e.RowIndex).Cells("Col_Nombre").Value
            frmArticulosFincados.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Copies Glb_Proveedor into the article box and looks up its name. It then runs the same check
    ''' as leaving the box. Errors along the way are skipped silently.
    ''' </summary>
    Private Sub BtnBuscArticuloConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscArticuloConsulta.Click
        On Error Resume Next
        txt_Articulo.Text = Glb_Proveedor
        txtNombreArticulo.Text = TraeArticulo(txt_Articulo.Text, "")
        txt_Articulo_LostFocus(sender, e)
    End Sub


    ''' <summary>
    ''' Enter on a numeric code pads it to six digits, so "42" becomes "000042". Moving focus to the
    ''' search button then fires the box's LostFocus check.
    ''' </summary>
    Private Sub txt_Articulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Articulo.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txt_Articulo.Text) Then
            txt_Articulo.Text = String.Format("{0:000000}", (CInt(txt_Articulo.Text)))
            'Buscando insumo
            BtnBuscArticuloConsulta.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns True and shows the article's name when the code is found; if several rows match, the
    ''' last name read is kept. Otherwise it clears the name and returns False.
    ''' </summary>
    Public Function TraeDatosArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo L0
        Dim Sql As String
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        Sql = ""
        Sql = Sql & " Select Articulo,  "
        Sql = Sql & " Nombre,           "
        Sql = Sql & " Division,         "
        Sql = Sql & " Depto,            "
        Sql = Sql & " Familia,            "
        Sql = Sql & " Estatus          "
        Sql = Sql & " From alm.Articulos "
        Sql = Sql & " Where Articulo = @Articulo "
        cmd = New SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        dr = cmd.ExecuteReader
        ' The default result is False, so the early Exit Function in the not-found branch returns
        ' False.
        TraeDatosArticulo = False
        If dr.HasRows Then
            While dr.Read
                txtNombreArticulo.Text = Trim(dr("Nombre"))
            End While

            dr.Close()
            dr = Nothing
            cmd = Nothing
            Return True
        Else
            txtNombreArticulo.Text = ""
            dr.Close()
            cmd = Nothing
            dr = Nothing
            Exit Function
        End If
' Error path: closes the reader if one was opened, returns False and reports the error.
L0:
        If Not dr Is Nothing Then dr.Close()
        TraeDatosArticulo = False
        MsgBox(Err.Description, vbOKOnly, "Error ( TraeDatosArticulo )")
    End Function

    ''' <summary>
    ''' Validates a non-empty article code on leaving the box, unless the cancel flag is set.
    ''' </summary>
    Private Sub txt_Articulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Articulo.LostFocus

        If BtnCancelar Then Exit Sub

        If Len(Trim(txt_Articulo.Text)) > 0 Then
            ' A result of zero or less from ExisteArticulo is treated as not found. The text is
            ' selected and focus goes to the search button so the user can pick another code.
            If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
                MsgBox("El Artículo : " + Trim(txt_Articulo.Text) + " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")

                txt_Articulo.SelectionStart = 0
                txt_Articulo.SelectionLength = Len(txt_Articulo.Text)
                BtnBuscArticuloConsulta.Focus()
            Else


                ' Buscando insumo
                If TraeDatosArticulo(Trim(txt_Articulo.Text)) Then
                    ' A valid article sends focus to the refresh button, ready to run the query.
                    CmdRefrescar.Focus()

                Else
                    ' The code passed the existence check but its details could not be read. The
                    ' text is highlighted and focus is kept on the box.
                    MsgBox("El Artículo : " + Trim(txt_Articulo.Text) + " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
                    pubResalta(txt_Articulo)
                    txt_Articulo.Focus()
                End If
            End If
        End If
    End Sub


End Class
