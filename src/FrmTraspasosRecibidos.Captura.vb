' Shows a branch-to-branch warehouse transfer as a pair of movements, the shipment (TRAENV) and
' its linked receipt, and lets the user record or change the receipt. TraerDatosMovimientoInv
' reads one movement header, works out which side of the pair it is, fills both sides of the
' capture tab and then calls RellenaGridDetalle. RellenaGridDetalle refills dtDetalleMovtosInv,
' which TotalesCotizacion sums and CmdAceptar_Click passes to the ALM_SP_ routines when saving.
' Mode is shared through AccionMovtosInv (2 changes a receipt, 5 creates one, 0 is browsing), and
' tab changes only go through when ResetTABS sets iSelectTab first.
Imports System.Data
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math
Imports System.IO.IsolatedStorage
Imports System.Net.Mail
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class FrmTraspasosRecibidos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the movement whose id and company match, returning True only when the query gives at
    ''' least one row. The inner join to operacionesinv needs an operation with the same type,
    ''' company and branch, so a movement with no such operation yields no rows and False. On any
    ''' runtime error the handler closes the reader, shows the message and returns False.
    ''' </summary>
    Public Function TraerDatosMovimientoInv(ByVal MovimientoInv As String) As Boolean
        On Error GoTo ErrorTraerDatos

        ' iOpcEx1 stays 0 unless the load completes, and is set to 1 after the detail grid has
        ' been filled.
        iOpcEx1 = 0

        Dim sSQL As String

        sSQL = ""

        sSQL = ""

        sSQL = sSQL & " Select M.Movimiento,M.id_sucursal,M.id_sucursal1,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,"
        sSQL = sSQL & " coalesce(M1.Movimiento,'') as Movimiento1,coalesce(M1.Fecha,getdate()) as Fecha1,coalesce(M1.Tipo,'') as MovimientoAlmacen1,coalesce(M1.Folio,'') as FolioAlmacen1,   "
        sSQL = sSQL & " M.Fecha, M.Tipo as MovimientoAlmacen,M.Folio as FolioAlmacen  ,M.estatus, "
        sSQL = sSQL & " coalesce(M.Pedido1,'') as OC,"
        sSQL = sSQL & " coalesce(M.coment1,'') as Concepto,"
        sSQL = sSQL & " coalesce(M.coment2,'') as Comentarios,"
        sSQL = sSQL & " coalesce(M.renglones,0) as Renglones,"
        sSQL = sSQL & " coalesce(M.cantart,0) as CantArt ,"
        sSQL = sSQL & " coalesce(M.costo,0)  as Subtotal,"
        sSQL = sSQL & " coalesce(M.ivacosto,0) as ImpIva,"
        sSQL = sSQL & " 0 as Descuento,"
        sSQL = sSQL & " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        sSQL = sSQL & " M.fum,"
        sSQL = sSQL & " M.id_usuario, "
        sSQL = sSQL & " O.Entrada_Salida "
        sSQL = sSQL & " From  movtosinvent M"
        sSQL = sSQL & " inner join  operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal "
        ' The left join brings in the linked counterpart movement through M.movimiento1. When
        ' there is none, the coalesces turn its fields into empty strings and its date into the
        ' server's current date, so the controls below never receive DBNull.
        sSQL = sSQL & " left join movtosinvent M1 on M1.movimiento=M.movimiento1 "
        sSQL = sSQL & " Where "
        sSQL = sSQL & " M.movimiento = @Movimiento   "
        sSQL = sSQL & " And M.Id_Empresa = @Id_Empresa "


        Dim comando As SqlCommand
        comando = New SqlCommand(sSQL, Glb_cnnServer)
        comando.Parameters.AddWithValue("@Movimiento", Trim(MovimientoInv))
        comando.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa.Trim)

        ' The reader stays open on Glb_cnnServer until it is closed below, and RellenaGridDetalle
        ' opens another reader on the same connection. This is why the detail load comes after the
        ' loop and after HasRows has been checked, though the close comes later still.
        Dim lector As SqlDataReader = comando.ExecuteReader()

        TraerDatosMovimientoInv = False

        If lector.HasRows Then

            ' If more than one row came back, each row overwrites the controls, so the last row
            ' read wins.
            Do While lector.Read

                ' A TRAENV row is the shipment itself. Its data fills the sending-side controls,
                ' the linked movement fills the receiving side, id_sucursal is the origin and
                ' id_sucursal1 the destination.
                If Trim(lector.Item("MovimientoAlmacen").ToString().ToUpper()) = "TRAENV" Then

                    iTipoOpc = 1

                    txtTipo.Text = lector.Item("MovimientoAlmacen")
                    dpFecha.Value = Pub_Muestra_Fecha(lector.Item("Fecha"), 0)
                    txtMovTraEnv.Text = Trim(lector.Item("Movimiento"))
                    txtFolio.Text = Trim(lector.Item("FolioAlmacen"))


                    txtTipo1.Text = lector.Item("MovimientoAlmacen1")
                    dpFecha1.Value = Pub_Muestra_Fecha(lector.Item("Fecha1"), 0)
                    txtMovTraRec.Text = Trim(lector.Item("Movimiento1"))
                    txtFolio1.Text = Trim(lector.Item("FolioAlmacen1"))


                    cboOrigen.Text = Trim(lector.Item("id_sucursal"))
                    cboDestino.Text = Trim(lector.Item("id_sucursal1"))

                    TxtConcepto.Text = lector.Item("Concepto").ToString().Trim()
                    txtComentarios.Text = lector.Item("Comentarios").ToString().Trim()

                    ' These header totals are only provisional. TotalesCotizacion, run at the end
                    ' of RellenaGridDetalle, replaces them with sums taken from the grid lines.
                    TxtTotRenglones.Text = lector.Item("Renglones")
                    TxtTotArticulos.Text = lector.Item("CantArt")
                    TxtTotSubTotal.Text = FormatNumber(lector.Item("SubTotal"), 2)
                    TxtTotImpIva.Text = FormatNumber(lector.Item("ImpIva"), 2)
                    txtTotImporte.Text = FormatNumber(lector.Item("Importe"), 2)

                Else

                    ' Any other type is handled as the receipt. The mapping is mirrored: the row
                    ' goes to the receiving-side controls, the linked movement goes to the sending
                    ' side, and the two branch columns swap so that origin is still the sender.
                    iTipoOpc = 2

                    txtTipo1.Text = lector.Item("MovimientoAlmacen")
                    dpFecha1.Value = Pub_Muestra_Fecha(lector.Item("Fecha"), 0)
                    txtMovTraRec.Text = Trim(lector.Item("Movimiento"))
                    txtFolio1.Text = Trim(lector.Item("FolioAlmacen"))


                    txtTipo.Text = lector.Item("MovimientoAlmacen1")
                    dpFecha.Value = Pub_Muestra_Fecha(lector.Item("Fecha1"), 0)
                    txtMovTraEnv.Text = Trim(lector.Item("Movimiento1"))
                    txtFolio.Text = Trim(lector.Item("FolioAlmacen1"))


                    cboOrigen.Text = Trim(lector.Item("id_sucursal1"))
                    cboDestino.Text = Trim(lector.Item("id_sucursal"))

                    TxtConcepto.Text = lector.Item("Concepto").ToString().Trim()
                    txtComentarios.Text = lector.Item("Comentarios").ToString().Trim()

                    TxtTotRenglones.Text = lector.Item("Renglones")
                    TxtTotArticulos.Text = lector.Item("CantArt")
                    TxtTotSubTotal.Text = FormatNumber(lector.Item("SubTotal"), 2)
                    TxtTotImpIva.Text = FormatNumber(lector.Item("ImpIva"), 2)
                    txtTotImporte.Text = FormatNumber(lector.Item("Importe"), 2)

                End If

            Loop

            ' Success is set before the detail load, so an error inside RellenaGridDetalle is
            ' reported by its own handler but does not change this result.
            TraerDatosMovimientoInv = True

            iOpcEx1 = 1


            ' In both cases the first argument is the movement just read and the second its
            ' counterpart. For example, loading a receipt passes txtMovTraRec as the main movement
            ' and the shipment as Movimiento1.
            If iTipoOpc = 1 Then
                RellenaGridDetalle(txtMovTraEnv.Text.Trim(), txtMovTraRec.Text.Trim())
            Else
                RellenaGridDetalle(txtMovTraRec.Text.Trim(), txtMovTraEnv.Text.Trim())
            End If


        End If

        lector.Close()

        comando = Nothing
        lector = Nothing
        Exit Function

ErrorTraerDatos:

        If lector IsNot Nothing AndAlso Not lector.IsClosed Then lector.Close()
        comando = Nothing
        lector = Nothing
        TraerDatosMovimientoInv = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosMovimientoInv )")
    End Function

    ''' <summary>
    ''' Replaces dtDetalleMovtosInv with the lines of Movimiento and takes the sent and received
    ''' quantities from the header type and the counterpart Movimiento1. The company filter comes
    ''' from MdiPrincipal.CboEmpresas, while the header load uses Glb_Id_Empresa. Both must name the
    ''' same company, or the grid comes back empty.
    ''' </summary>
    Public Sub RellenaGridDetalle(ByVal Movimiento As String, ByVal Movimiento1 As String)
        On Error GoTo ErrorLlenarGrid
        Dim iUltimoRenglon As Integer
        Dim sSQL As String

        sSQL = "SELECT d.movimiento, "
        sSQL = sSQL & " d.renglon, "
        sSQL = sSQL & " a.articulo, "
        sSQL = sSQL & " a.nombre,  "
        sSQL = sSQL & " a.unidadvta, "
        sSQL = sSQL & " d.costoneto  as costo,  "

        '----------Si Esa orden es de Traspaso de Envio--------

        sSQL = sSQL & " case when m.tipo='TRAENV'"
        sSQL = sSQL & " then "
        ' On a shipment, the sent quantity is the line's pending amount.
        sSQL = sSQL & " d.pendiente "
        sSQL = sSQL & " else"
        ' On any other type, the sent quantity is the amount of the same article in the
        ' counterpart movement, or 0 when the counterpart does not carry that article.
        sSQL = sSQL & " Coalesce((select cantidad from movtosinventdet where articulo=d.articulo and movimiento = @Movimiento1),0)"
        sSQL = sSQL & " end as Enviada,"

        ' ----------fin---------------

        '----------Si Esa orden es de Traspaso de Recepcion--------
        sSQL = sSQL & " case when m.tipo='TRAREC'"
        sSQL = sSQL & " then "
        ' On a receipt, the received quantity is the line's own quantity. Otherwise it is looked
        ' up in the counterpart in the same way as the sent quantity.
        sSQL = sSQL & " d.cantidad "
        sSQL = sSQL & " else"
        sSQL = sSQL & " Coalesce((select cantidad from movtosinventdet where articulo=d.articulo and movimiento = @Movimiento1),0)"
        sSQL = sSQL & " end as Recibida,  "
        ' ----------fin---------------

        sSQL = sSQL & " d.costoneto  * d.cantidad as Importe, "
        sSQL = sSQL & " d.iva,  "
        ' Worked example: costoneto 10, cantidad 3 and iva 16 give Importe 30, Impuesto 30 × 0.16
        ' = 4.8 and Subtotal 34.8. So the SQL Subtotal already includes tax, and TotalesCotizacion
        ' shows it as the grand total.
        sSQL = sSQL & " ((d.costoneto * d.cantidad) * (d.iva/100)) as Impuesto, "
        sSQL = sSQL & " 0 as PorcDscto, 0 as Descuento, "
        sSQL = sSQL & " (d.costoneto  * d.cantidad)  + ((d.costoneto * d.cantidad) * (d.iva/100))   as Subtotal "
        sSQL = sSQL & " FROM "
        sSQL = sSQL & " movtosinvent m"
        sSQL = sSQL & " inner join movtosinventdet d on m.movimiento=d.movimiento "
        sSQL = sSQL & " inner join articulos  a on d.articulo=a.articulo and d.id_empresa=a.id_empresa "

        sSQL = sSQL & " WHERE M.id_empresa = d.id_empresa "
        sSQL = sSQL & " AND M.id_empresa = @Empresa"
        sSQL = sSQL & " AND d.movimiento = @Movimiento "

        Dim comando As SqlCommand = New SqlCommand(sSQL, Glb_cnnServer)
        comando.Parameters.AddWithValue("@Movimiento1", Movimiento1.Trim())
        comando.Parameters.AddWithValue("@Empresa", MdiPrincipal.CboEmpresas.Text.Trim())
        ' If() passes DBNull.Value when Movimiento is Nothing, so the parameter is still defined.
        ' The query then matches no lines.
        comando.Parameters.AddWithValue("@Movimiento", If(CObj(Movimiento), DBNull.Value))

        Dim lector As SqlDataReader = comando.ExecuteReader()

        Dim RenglonGrid As Integer

        RenglonGrid = 0

        Me.Cursor = Cursors.WaitCursor

        ' The table is cleared before reading, so an empty result leaves an empty grid with zero
        ' totals instead of the previous movement's lines.
        dtDetalleMovtosInv.Rows.Clear()

        If lector.HasRows Then

            Do While lector.Read

                RowTemDetalle = dtDetalleMovtosInv.NewRow()
                RowTemDetalle("Renglon") = Trim(lector.Item("Renglon"))
                RowTemDetalle("Articulo") = Trim(lector.Item("articulo"))
                RowTemDetalle("Descripcion") = lector.Item("Nombre").ToString().Trim()
                RowTemDetalle("unidadvta") = Trim(lector.Item("unidadvta"))
                RowTemDetalle("enviada") = lector.Item("enviada")

                ' When a new receipt is being captured (mode 5), each line is prefilled as fully
                ' received: recibida copies enviada and nothing is left pending. The user starts
                ' from a complete receipt.
                If AccionMovtosInv = 5 Then
                    RowTemDetalle("recibida") = lector.Item("enviada")
                    RowTemDetalle("pendiente") = 0

                Else
                    RowTemDetalle("recibida") = lector.Item("recibida")
                    ' Otherwise pendiente is enviada minus recibida. For example, 10 sent and 7
                    ' received leave 3 pending.
                    RowTemDetalle("pendiente") = Val(lector.Item("enviada") - lector.Item("recibida"))

                End If

                RowTemDetalle("costo") = Trim(lector.Item("costo"))
                RowTemDetalle("importe") = lector.Item("importe")

                RowTemDetalle("iva") = lector.Item("iva")
                RowTemDetalle("impiva") = lector.Item("impuesto")
                RowTemDetalle("porcdscto") = 0
                RowTemDetalle("dscto") = 0
                RowTemDetalle("subtotal") = lector.Item("subtotal")

                RowTemDetalle("movimiento") = Trim(lector.Item("movimiento"))

                dtDetalleMovtosInv.Rows.Add(RowTemDetalle)

            Loop

        End If

        Me.Cursor = Cursors.Default
        GridArti.DataSource = dtDetalleMovtosInv

        iUltimoRenglon = dtDetalleMovtosInv.Rows.Count

        Barra.Value = Barra.Maximum

        ' The caption shows the line count, for example "(4) Renglones" after four detail rows.
        Me.Text = My.Application.Info.ProductName & " (" & iUltimoRenglon & ") Renglones "

        lector.Close()
        comando = Nothing
        lector = Nothing
        ' Totals are computed from the table only after it has been fully rebuilt and bound.
        TotalesCotizacion()
        Exit Sub

ErrorLlenarGrid:
        ' The cursor is reset first, so an error does not leave the form showing the wait cursor.
        Me.Cursor = Cursors.Default
        If lector IsNot Nothing AndAlso Not lector.IsClosed Then lector.Close()
        comando = Nothing
        lector = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridDetalle )")
    End Sub

    ''' <summary>
    ''' Saves the capture according to AccionMovtosInv: 2 updates the existing receipt and 5 inserts
    ''' a new TRAREC. A failed save or a declined confirmation exits early and keeps the form in its
    ''' current mode, so the user can correct the data and retry. Only after a save that succeeds,
    ''' or a mode with no save, is everything reset to browsing.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        Dim aFolioMovtoInv() As String
        Dim Resultado() As String
        Dim Id_SucursalTraspaso As String
        Dim dpFechaStr As String
        Dim MovimientoTipo As String
        Dim MovimientoId_Movto As String
        Dim MovimientoTraspaso As String


        ' Company, both branches and a concept are required only when creating or changing. Other
        ' modes skip these checks.
        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Or AccionMovtosInv = 5 Then

            If NetVariables.Glb_Id_Empresa.Trim().Length <= 0 Then
                MsgBox("No es posible recepcionar un Traspaso  sin haber especificado la Empresa, " & "Favor de Verificar", MsgBoxStyle.Critical, "Empresa Incorrecta")
                Exit Sub
            End If

            If cboOrigen.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar un traspaso sin haber especificado la sucursal Origen, " & "Favor de Verificar", MsgBoxStyle.Critical, "Sucursal Origen Incorrecta")
                cboOrigen.Focus()
                Exit Sub
            End If

            If cboDestino.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar un traspaso sin haber especificado la sucursal Destino, " & "Favor de Verificar", MsgBoxStyle.Critical, "Sucursal Destino Incorrecta")
                cboDestino.Focus()
                Exit Sub
            End If
            If TxtConcepto.Text.Trim.Length <= 0 Then
                MsgBox("El Campo Concepto es obligatorio", MsgBoxStyle.Critical, "Concepto Incorrecto")
                TxtConcepto.Focus()
                Exit Sub
            End If

        End If


        ' The receipt date is always forced to today, replacing any date loaded from the database.
        ' The same string fills both date slots sent to the save routines.
        dpFecha1.Value = Pub_Muestra_Fecha(Now.Date, 0)
        dpFechaStr = Pub_FechayHora_Str(dpFecha1.Value, 0)

        Select Case AccionMovtosInv


            Case 2  'modificacion


                ' In a change, the receipt is the movement that is saved. The shipment id is kept
                ' so that the grid can be reloaded as receipt-plus-counterpart afterwards.
                MovimientoId_Movto = txtMovTraRec.Text.Trim
                MovimientoTraspaso = txtMovTraEnv.Text.Trim
                MovimientoTipo = "TRAREC" & " -" & txtFolio1.Text
                Id_SucursalTraspaso = cboDestino.Text.Trim

                If MsgBox("Deseas Modificar el Documento : " & MovimientoTipo & "      [" & Trim(MovimientoId_Movto) & "] ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = vbNo Then
                    Exit Sub
                End If

                ' ReDim (10) creates indexes 0 to 10. The positions are fixed by
                ' ALM_SP_Modifica_MovtosInvent, so their order must not change.
                ReDim aFolioMovtoInv(10)
                aFolioMovtoInv(0) = MovimientoId_Movto
                aFolioMovtoInv(1) = dpFechaStr
                aFolioMovtoInv(2) = ""
                aFolioMovtoInv(3) = TxtConcepto.Text.Trim()
                aFolioMovtoInv(4) = txtComentarios.Text.Trim()
                aFolioMovtoInv(5) = ""
                aFolioMovtoInv(6) = dpFechaStr
                aFolioMovtoInv(7) = ""
                aFolioMovtoInv(8) = ""
                aFolioMovtoInv(9) = Glb_Usuario

                ReDim Resultado(2)

                Resultado = ALM_SP_Modifica_MovtosInvent(aFolioMovtoInv, dtDetalleMovtosInv)

                ' A first element that evaluates to 0 means the change succeeded. Any other value
                ' reports failure and leaves the form in edit mode.
                If Val(Resultado(0)) = 0 Then


                    MsgBox("El Movimiento  " & MovimientoTipo & "      [" & Trim(MovimientoId_Movto) & "]  se ha modificado" &
                            " satisfactoriamente", MsgBoxStyle.Information, "Actualizacion de Cotizacion")

                    ' Reloading with the receipt first shows the lines as they were stored. The
                    ' status is then read again from the destination branch, which owns the
                    ' receipt.
                    RellenaGridDetalle(MovimientoId_Movto, MovimientoTraspaso)

                    EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), Id_SucursalTraspaso.Trim, Trim(MovimientoId_Movto), "Estatus")

                Else

                    MsgBox("El documento no se actualizo verifique informacion  ", MsgBoxStyle.Information, "Error al Actualizar Documento")
                    Exit Sub
                End If
            Case 5


                ' ------Actualizancion en Inventario ----------
                ReDim aFolioMovtoInv(12)

                ' Indexes 0 to 11 are filled positionally for ALM_SP_Insertar_MovtosInvent. Index
                ' 11 links the new receipt to its shipment.
                aFolioMovtoInv(0) = NetVariables.Glb_Id_Empresa.Trim()
                aFolioMovtoInv(1) = cboDestino.Text.Trim() 'the receipt belongs to the receiving branch
                aFolioMovtoInv(2) = cboOrigen.Text.Trim() 'the sending branch, its second one
                aFolioMovtoInv(3) = dpFechaStr
                aFolioMovtoInv(4) = 0 'Folio
                aFolioMovtoInv(5) = "TRAREC"
                aFolioMovtoInv(6) = TxtConcepto.Text.Trim
                aFolioMovtoInv(7) = txtComentarios.Text.Trim
                aFolioMovtoInv(8) = aFolioMovtoInv(4) 'Estatus
                aFolioMovtoInv(9) = dpFechaStr
                aFolioMovtoInv(10) = ""
                aFolioMovtoInv(11) = txtMovTraEnv.Text.Trim  'Aqui enviar el movimiento de envio




                ReDim Resultado(4)

                Resultado = ALM_SP_Insertar_MovtosInvent(aFolioMovtoInv, dtDetalleMovtosInv)


                ' Here the success flag is the third element. The first two carry the new movement
                ' id and folio, which are shown before the form is reset.
                If Val(Resultado(2)) = 0 Then

                    txtMovTraRec.Text = Resultado(0)
                    txtFolio1.Text = Resultado(1)

                    MsgBox("El Movimiento " & Trim(txtTipo1.Text) & "- " & txtFolio1.Text & "  Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "Movimiento de Almacen ")
                    Me.Cursor = Cursors.Default

                Else
                    MsgBox("El Movimiento no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Movimiento de Almacen")
                    Exit Sub

                End If

            ' Mode 6 saves nothing and goes straight to the reset below.
            Case 6


        End Select

        ' The mode is cleared before ResetTABS runs, so ResetTABS falls through to its browsing
        ' branch instead of the capture tab.
        AccionMovtosInv = 0
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Discards the capture without saving. It reloads the list, returns to mode 0 and restores the
    ''' browsing layout and caption.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        RellenaGrid()
        AccionMovtosInv = 0
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()
        ResetTABS()
        CmdSalir.Enabled = True
        Me.Text = My.Application.Info.ProductName & " Consulta de Documentos de Clientes "
    End Sub

    Private Sub CmdReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes the footer from dtDetalleMovtosInv, so it must run after every change to that
    ''' table.
    ''' </summary>
    Public Sub TotalesCotizacion()

        If dtDetalleMovtosInv.Rows.Count > 0 Then

            ' count(Articulo) counts lines with a non-null article, not the quantities, so it
            ' normally matches the line count. Tax is summed from impiva. TxtTotSubTotal is the
            ' pre-tax importe sum, and txtTotImporte is the tax-inclusive subtotal sum.
            TxtTotArticulos.Text = FormatNumber(dtDetalleMovtosInv.Compute("count(Articulo)", ""), 0)
            TxtTotImpIva.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(impiva)", ""), 2)
            TxtTotRenglones.Text = FormatNumber(dtDetalleMovtosInv.Rows.Count, 0)
            TxtTotSubTotal.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(importe)", ""), 2)
            txtTotImporte.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(subtotal)", ""), 2)

        Else

            ' With no lines, every total is shown as a plain 0 without number formatting.
            TxtTotArticulos.Text = 0
            TxtTotImpIva.Text = 0
            TxtTotRenglones.Text = 0
            TxtTotSubTotal.Text = 0
            txtTotImporte.Text = 0
        End If

    End Sub

    Public Sub EnviarCotizacion(ByVal iopc As Integer)

    End Sub


    ''' <summary>
    ''' Switches tabs by code. iSelectTab is raised just before SelectTab because SSTab_Selecting
    ''' cancels any selection made while the flag is 0.
    ''' </summary>
    Public Sub ResetTABS()

        ' Any mode from 1 to 5 opens the capture tab. When no mode is active, the list tab is
        ' opened only if AccionClientes is also 0, and otherwise the current tab stays.
        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Or AccionMovtosInv = 3 Or AccionMovtosInv = 4 Or AccionMovtosInv = 5 Then
            iSelectTab = 1
            Me.SSTab.SelectTab(TabCaptura)
        ElseIf AccionClientes = 0 Then
            iSelectTab = 1
            Me.SSTab.SelectTab(TabConsulta)
        End If

    End Sub

    ''' <summary>
    ''' Lets exactly one tab change through after ResetTABS raises iSelectTab, then clears the flag.
    ''' Tab clicks by the user are therefore always cancelled.
    ''' </summary>
    Private Sub SSTab_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles SSTab.Selecting

        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Takes the movement from the selected row of the received list and posts it through
    ''' Actualizar. Which columns are used depends on the row's ColRES value.
    ''' </summary>
    Private Sub BtnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnActualizar.Click
        Dim RowActualizarEstatus As Integer


        Dim MovimientoInv As String
        Dim MovimientoInvTipo As String
        Dim Id_Sucursal As String

        ' A selected row is required because every lookup below reads cells from the current row.
        If GridRecibidos.Rows.Count < 1 OrElse GridRecibidos.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        RowActualizarEstatus = GridRecibidos.CurrentRow.Index

        ' For "TS", the main movement is posted together with the origin branch and the main type.
        If GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString().Trim().ToUpper() = "TS" Then

            MovimientoInv = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento").Value.ToString()
            Id_Sucursal = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursalOri").Value.ToString()
            MovimientoInvTipo = GridRecibidos.Rows(RowActualizarEstatus).Cells("ColRTipoMovimiento").Value

        ElseIf GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString().Trim().ToUpper() = "TE" Then

            ' For "TE", the linked movement is posted together with the destination branch and the
            ' linked type.
            MovimientoInv = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString()
            Id_Sucursal = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursalDes").Value.ToString()
            MovimientoInvTipo = GridRecibidos.Rows(RowActualizarEstatus).Cells("ColRTipoMovimiento1").Value

        End If


        ' The status must be read before Actualizar is called, because Actualizar decides from
        ' EstatusMovimientoInv and not from the row.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), Id_Sucursal, MovimientoInv, "Estatus")

        Actualizar(MovimientoInvTipo, MovimientoInv, Id_Sucursal)

    End Sub

    ''' <summary>
    ''' Asks for confirmation and posts the movement only while EstatusMovimientoInv is CAPTURA,
    ''' compared trimmed and without regard to case. Callers must set that status first, as
    ''' BtnActualizar_Click does.
    ''' </summary>
    Public Sub Actualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

        If MsgBox("Deseas Actualizar  el Movimiento : " & Trim(sTipo.ToUpper()) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = vbNo Then
            Exit Sub
        End If

        If EstatusMovimientoInv.Trim().ToUpper() = "CAPTURA" Then
            If ALM_SP_Actualizar_MovtosInvent(MdiPrincipal.CboEmpresas.Text.Trim(), sId_Sucursal.Trim(), sMovto.Trim()) = True Then

                MsgBox("El Movimiento se Actualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")

                ' The list is reloaded only after a successful post. When the routine returns
                ' False, no message is shown here.
                RellenaGrid()

            End If
        Else


            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If

    End Sub

    ''' <summary>
    ''' Hands the summary report button straight to GenerarReporte.
    ''' </summary>
    Private Sub CmdReporteResumido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporteResumido.Click
        GenerarReporte()
    End Sub


End Class
