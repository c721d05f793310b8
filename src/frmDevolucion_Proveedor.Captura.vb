' Loads, edits and saves supplier returns, which are inventory movements of type DEVPRO tied to an
' earlier receipt movement. TraerDatosDevolucion fills the form from a saved return and its linked
' receipt. When creating or editing, btnSelRecPed picks a receipt and CargaRecPed copies that
' receipt's totals into the return fields with the sign flipped. CmdAceptar_Click then validates
' the form and, depending on AccionDevoluciones (1 generates, 2 modifies), passes
' dtDetalleDevolucion to the stored-procedure wrappers before resetting the form. All queries
' share Glb_cnnServer and Glb_Id_Empresa, and the module-level values AccionDevoluciones, iOpcEx1
' and iSelectTab carry state between handlers.
Imports System.Data.SqlClient
Partial Public Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the query finds the return movement; otherwise the form's controls
    ''' are left as they were. Any runtime error jumps to L0, which closes an open reader, shows the
    ''' message and returns False.
    ''' </summary>
    Public Function TraerDatosDevolucion(ByVal sMovDevolucion As String) As Boolean

        On Error GoTo L0

        ' Cleared here and set to 1 only after rows are found, just before the detail grid is
        ' filled.
        iOpcEx1 = 0

        Dim consulta As String = ""

        ' The self left join links the return (M) to its origin movement (RecPed) through
        ' Movimiento1 within the same branch. Coalesce keeps a return with no origin readable: its
        ' origin text becomes empty, its numbers 0 and its date '01/01/1999'. Descuento is always
        ' the constant 0, and Importe is costo plus ivacosto. For example, costo 100 and ivacosto
        ' 16 give 116.00.
        consulta = consulta & " Select M.Movimiento,M.id_sucursal,M.Tipo as TipoMovimiento,M.Folio as FolioDevPro,"
        consulta = consulta & " RecPed.Tipo as TipoMovimientoOrigen,RecPed.Folio as FolioOrigen, "
        consulta = consulta & " Coalesce(M.Movimiento1,'') as MovimientoOrigen,M.estatus,M.fecha,M.proveedor , "
        consulta = consulta & " (Select nombre from proveedores where Id_Empresa =M.Id_Empresa and proveedor = M.proveedor) as NomProveedor, "
        consulta = consulta & " coalesce(M.coment1,'') as Concepto,Coalesce(RecPed.Coment1,'' ) as ConceptoRecPed, Coalesce(RecPed.Fecha,'01/01/1999') as FechaRecPed ,"
        consulta = consulta & " coalesce(M.renglones,0) as Renglones, coalesce(M.cantart,0) as CantArt , coalesce(M.costo,0)  as Subtotal, "
        consulta = consulta & " coalesce(M.ivacosto,0) as ImpIva, 0 as Descuento, coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe, "
        consulta = consulta & " coalesce(RecPed.renglones,0) as RenglonesRecPed, coalesce(RecPed.cantart,0) as CantArtRecPed , coalesce(RecPed.costo,0)  as SubtotalRecPed, "
        consulta = consulta & " coalesce(RecPed.ivacosto,0) as ImpIvaRecPed, 0 as DescuentoRecPed, coalesce(RecPed.costo,0) + coalesce(RecPed.ivacosto,0) as ImporteRecPed, "
        consulta = consulta & " M.fum, M.id_usuario "
        consulta = consulta & " From  movtosinvent M "
        consulta = consulta & " left Join movtosinvent RecPed on m.movimiento1 =RecPed.movimiento "
        consulta = consulta & " and M.id_sucursal=RecPed.id_sucursal  "
        consulta = consulta & " Where M.Id_Empresa = @Id_Empresa "
        ' The type is fixed text in the SQL, while company and movement are passed as parameters.
        consulta = consulta & " And M.Tipo = '" & "DEVPRO" & "'"
        consulta = consulta & " And M.movimiento = @Movimiento"

        Dim comando As SqlClient.SqlCommand
        Dim lector As SqlClient.SqlDataReader

        Dim found As Boolean
        comando = New SqlClient.SqlCommand(consulta, Glb_cnnServer)
        comando.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa.Trim())
        comando.Parameters.AddWithValue("@Movimiento", Trim(sMovDevolucion))
        lector = comando.ExecuteReader()
        found = False
        If lector.HasRows Then
            ' If several rows match, each one overwrites the same controls, so the last row read
            ' is what the form shows.
            While lector.Read
                DpFecha.Value = CDate(lector.Item("Fecha")).Date
                txtMovimiento.Text = Trim(lector.Item("Movimiento"))
                txtFolio.Text = Trim(lector.Item("FolioDevPro"))
                TxtConcepto.Text = lector.Item("Concepto").ToString.Trim
                TxtProovedor.Text = Trim(lector.Item("Proveedor"))
                TxtNombreProveedor.Text = lector.Item("NomProveedor").ToString.Trim

                TxtTotRenglones.Text = Trim(lector.Item("Renglones"))
                TxtTotArticulos.Text = Trim(lector.Item("CantArt"))
                TxtTotSubTotal.Text = FormatNumber(lector.Item("SubTotal"), 2)
                TxtTotImpIva.Text = FormatNumber(lector.Item("ImpIva"), 2)
                txtTotDescuentos.Text = FormatNumber(lector.Item("Descuento"), 2)
                txtTotImporte.Text = FormatNumber(lector.Item("Importe"), 2)

                dpFechaFactura.Value = CDate(lector.Item("FechaRecPed")).Date
                txtMovimientoRecPed.Text = Trim(lector.Item("MovimientoOrigen"))
                txtFolioRecPed.Text = Trim(lector.Item("FolioOrigen"))
                TxtConceptoRecPed.Text = lector.Item("ConceptoRecPed").ToString.Trim

                TxtTotRenglonesFact.Text = Trim(lector.Item("RenglonesRecPed"))
                TxtTotArticulosFact.Text = Trim(lector.Item("CantArtRecPed"))
                TxtTotSubTotalFact.Text = FormatNumber(lector.Item("SubtotalRecPed"), 2)
                TxtTotImpIvaFact.Text = FormatNumber(lector.Item("ImpIvaRecPed"), 2)
                txtTotDescuentosFact.Text = FormatNumber(lector.Item("DescuentoRecPed"), 2)
                txtTotImporteFact.Text = FormatNumber(lector.Item("ImporteRecPed"), 2)
            End While
            found = True
            iOpcEx1 = 1
            ' Mode 1 loads the detail for this return together with its origin movement. The
            ' origin is read back from the text box that the loop just filled.
            RellenaGridDetalle(sMovDevolucion, txtMovimientoRecPed.Text.Trim, 1)
        End If
        lector.Close()
        comando = Nothing
        lector = Nothing
        Return found
L0:
        If lector IsNot Nothing AndAlso Not lector.IsClosed Then lector.Close()
        comando = Nothing
        lector = Nothing

        found = False

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosDevolucion )")

        Return found
    End Function



    Private Sub CmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click

        ' Validation runs only while creating (1) or modifying (2), in a fixed order: supplier,
        ' company, concept, then article count. The first failure shows a message, moves focus
        ' where the user can fix it and stops the save. OrElse keeps CDbl from seeing an empty
        ' string. For example, "" and "0" are both rejected.
        If AccionDevoluciones = 1 Or AccionDevoluciones = 2 Then
            If TxtProovedor.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una Devolucion sin haber especificado el Proveeor, Verifica Codigo de Provedor Para Continuar", MsgBoxStyle.Critical, "Proveedor Incorrecto ")
                TxtProovedor.Focus()
                Exit Sub
            End If

            If Glb_Id_Empresa.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una Devolucion sin haber especificado la Empresa, Favor de Verificar", MsgBoxStyle.Critical, "Empresa Incorrecta")
                Exit Sub
            End If

            If TxtConcepto.Text.Trim.Length <= 0 Then
                MsgBox("El Campo Concepto es obligatorio", MsgBoxStyle.Critical, "Concepto Incorrecto")
                TxtConcepto.Focus()
                Exit Sub
            End If

            If Me.TxtTotArticulos.Text.Trim.Length <= 0 OrElse CDbl(Me.TxtTotArticulos.Text) = 0 Then
                MsgBox("No es posible generar la Devolucion si no ahi articulo que devolver", MsgBoxStyle.Critical, "Articulos no encontrados")
                btnSelRecPed.Focus()
                Exit Sub
            End If


        End If

        Dim Resultado(4) As String
        ' The return date is always replaced with today's date before saving, whatever the picker
        ' showed.
        Me.DpFecha.Value = Pub_Muestra_Fecha(Now().Date, 0)

        Select Case AccionDevoluciones
            Case 1

                ' A first element of 0 means success. When generating, the third element holds the
                ' new movement number, which is written back to the form.
                Resultado = ALM_SP_Genera_DevPro(dtDetalleDevolucion, txtMovimientoRecPed.Text, TxtConcepto.Text, Pub_FechayHora_Str(DpFecha.Value, 0))
                If Val(Resultado(0)) = 0 Then
                    txtMovimiento.Text = Resultado(2)
                    MsgBox("La Devolucion " & Trim(txtMovimiento.Text) & "   Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "Generacion de Devoluciones")
                    Me.Cursor = Cursors.Default
                Else
                    MsgBox("La Devolucion a Proveedor no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Devoluciones")
                    ' On failure the form stays in edit mode with its data intact, so the user can
                    ' correct it and try again.
                    Exit Sub
                End If

            Case 2

                Resultado = ALM_SP_Modificar_DevPro(dtDetalleDevolucion, txtMovimiento.Text, TxtConcepto.Text, Pub_FechayHora_Str(DpFecha.Value, 0))

                If Val(Resultado(0)) = 0 Then
                    MsgBox("La Devolucion " & Trim(txtMovimiento.Text) & "   Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "Generacion de Devoluciones")
                    Me.Cursor = Cursors.Default
                Else
                    MsgBox("La Devolucion a Proveedor no pudo Modificrse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Generacion de Devoluciones")
                    Exit Sub
                End If

        End Select

        ' Reached after a successful save, or at once for any other AccionDevoluciones value. It
        ' refreshes the list and returns every control to browse mode.
        Call RellenaGrid()
        AccionDevoluciones = 0
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()

    End Sub

    Private Sub TxtProovedor_LostFocus(sender As Object, e As System.EventArgs) Handles TxtProovedor.LostFocus
        ' Any error just moves on to the next statement, so a failed lookup does not raise.
        On Error Resume Next
        ' A non-numeric code clears both supplier fields. A numeric one is looked up, and the
        ' status left in Glb_EstatusProveedor is checked right after that lookup.
        If IsNumeric(TxtProovedor.Text) = False Then
            TxtProovedor.Text = ""
            TxtNombreProveedor.Text = ""
        Else
            TxtNombreProveedor.Text = TraeProveedor(Trim(TxtProovedor.Text), "", "PROVEEDOR")
            ' Only the first four characters are compared after trimming and upper-casing. For
            ' example, " normal" becomes "NORM" and is accepted, while "BAJA" is rejected and the
            ' fields are cleared.
            If Not Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) = "NORM" Then
                Beep()
                MsgBox("El Proveedor : " & Trim(TxtProovedor.Text) & " - " & Trim(TxtNombreProveedor.Text) & " No Presenta un Estatus NORMAL", MsgBoxStyle.Critical, "Proveedor no Valido")
                TxtProovedor.Text = ""
                TxtNombreProveedor.Text = ""
                TxtProovedor.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops the edit in progress without saving. It runs the same reset steps as a successful
    ''' save, then re-enables CmdSalir and restores the window caption.
    ''' </summary>
    Private Sub CmdCancela_Click(sender As Object, e As System.EventArgs) Handles CmdCancela.Click

        Call RellenaGrid()
        AccionDevoluciones = 0
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()
        ResetTABS()
        CmdSalir.Enabled = True
        Text = My.Application.Info.ProductName & " Consulta de Documentos de Clientes "

    End Sub


    ''' <summary>
    ''' The supplier dialog is modal, and its selection is read afterward from Glb_Proveedor. No
    ''' status check happens here, but focus goes back to TxtProovedor, so its LostFocus check runs
    ''' when the user leaves the field.
    ''' </summary>
    Private Sub BtnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles BtnBuscarProveedor.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        TxtProovedor.Text = Glb_Proveedor
        TxtNombreProveedor.Text = TraeProveedor(Trim(TxtProovedor.Text), "", "PROVEEDOR")
        TxtProovedor.Focus()
    End Sub

    ''' <summary>
    ''' The grid's current row index is used directly as the row index in dtDetalleDevolucion. This
    ''' relies on the grid listing the table's rows in the same order.
    ''' </summary>
    Private Sub cmdQuitarArt_Click(sender As Object, e As EventArgs)
        If GridArti.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevamente", vbInformation, "No ahi Articulo seleccinado")
        Else
            dtDetalleDevolucion.Rows(GridArti.CurrentRow.Index).Delete()
            GridArti.DataSource = dtDetalleDevolucion
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without a supplier, or outside create and modify modes. The supplier is copied
    ''' into the receipt picker so it can show that supplier's receipts.
    ''' </summary>
    Private Sub btnSelRecPed_Click(sender As Object, e As EventArgs) Handles btnSelRecPed.Click

        On Error Resume Next

        If TxtProovedor.Text.Trim.Length <= 0 Then : Exit Sub : End If

        If AccionDevoluciones = 1 Or AccionDevoluciones = 2 Then

            frmSelRecPed.txtProveedor.Text = TxtProovedor.Text.Trim
            frmSelRecPed.txtNombreProveedor.Text = TxtNombreProveedor.Text

            frmSelRecPed.ShowDialog()

            ' The picker's choice comes back through selMovtoRecPed and selConceptoRecPed after
            ' the modal dialog closes. An empty choice clears the receipt field, and nothing is
            ' loaded.
            txtMovimientoRecPed.Text = selMovtoRecPed.ToString.Trim()
            TxtConceptoRecPed.Text = selConceptoRecPed.ToString.Trim()

            If txtMovimientoRecPed.Text.Trim.Length > 0 Then
                CargaRecPed()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the receipt named in txtMovimientoRecPed into the receipt fields and proposes matching
    ''' totals for the return. The error handling follows the same L0 pattern as
    ''' TraerDatosDevolucion.
    ''' </summary>
    Public Sub CargaRecPed()

        On Error GoTo L0

        iOpcEx1 = 0

        Dim Consulta As String = ""

        Consulta = Consulta & "   Select M.movimiento,  M.Tipo, M.Folio, M.Fecha, M.id_sucursal, M.Proveedor ,  "
        Consulta = Consulta & " P.Nombre, Coalesce(M.Coment1,'') as Concepto , "
        Consulta = Consulta & " coalesce(M.renglones,0) as Renglones,"
        Consulta = Consulta & " coalesce(M.cantart,0) as Articulos ,"
        Consulta = Consulta & " coalesce(M.costo,0)  as Subtotal,"
        Consulta = Consulta & " coalesce(M.ivacosto,0) as Impuesto,"
        Consulta = Consulta & " 0 as Descuento,"
        Consulta = Consulta & " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe "
        Consulta = Consulta & " From  Movtosinvent M "
        ' Supplier names come from a left join, so a receipt whose supplier is missing still
        ' loads, with an empty name.
        Consulta = Consulta & " left join Proveedores P on M.Proveedor = P.Proveedor "
        ' The receipt is looked up by the current company and movement number, with no filter on
        ' type or branch.
        Consulta = Consulta & " Where M.movimiento = @Movimiento"
        Consulta = Consulta & " And M.Id_Empresa = @Id_Empresa"

        Dim ComandoGeneral As SqlClient.SqlCommand
        Dim lectorGeneral As SqlClient.SqlDataReader

        ComandoGeneral = New SqlClient.SqlCommand(Consulta, Glb_cnnServer)
        ComandoGeneral.Parameters.AddWithValue("@Movimiento", Trim(txtMovimientoRecPed.Text.Trim))
        ComandoGeneral.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa.Trim())
        lectorGeneral = ComandoGeneral.ExecuteReader()

        If lectorGeneral.HasRows Then

            While lectorGeneral.Read
                dpFechaFactura.Value = CDate(lectorGeneral.Item("Fecha")).Date
                txtMovimientoRecPed.Text = Trim(lectorGeneral.Item("Movimiento"))
                txtFolioRecPed.Text = Trim(lectorGeneral.Item("Folio"))
                TxtConceptoRecPed.Text = lectorGeneral.Item("Concepto").ToString.Trim

                TxtTotRenglonesFact.Text = Trim(lectorGeneral.Item("Renglones"))
                TxtTotArticulosFact.Text = Trim(lectorGeneral.Item("Articulos"))
                TxtTotSubTotalFact.Text = FormatNumber(lectorGeneral.Item("Subtotal"), 2)
                TxtTotImpIvaFact.Text = FormatNumber(lectorGeneral.Item("Impuesto"), 2)
                txtTotDescuentosFact.Text = FormatNumber(lectorGeneral.Item("Descuento"), 2)
                txtTotImporteFact.Text = FormatNumber(lectorGeneral.Item("Importe"), 2)

                ' Row and article counts are copied unchanged, but each money total goes into the
                ' return fields negated. For example, a receipt subtotal of 150.25 shows as 150.25
                ' on the receipt side and -150.25 on the return side.
                TxtTotRenglones.Text = Trim(lectorGeneral.Item("Renglones"))
                TxtTotArticulos.Text = Trim(lectorGeneral.Item("Articulos"))
                TxtTotSubTotal.Text = (FormatNumber(lectorGeneral.Item("Subtotal"), 2)) * -1
                TxtTotImpIva.Text = (FormatNumber(lectorGeneral.Item("impuesto"), 2)) * -1
                txtTotDescuentos.Text = (FormatNumber(lectorGeneral.Item("Descuento"), 2)) * -1
                txtTotImporte.Text = (FormatNumber(lectorGeneral.Item("Importe"), 2)) * -1


            End While

            iOpcEx1 = 1
            ' Mode 2 loads the detail from the receipt alone, because no return movement exists
            ' yet.
            RellenaGridDetalle("", txtMovimientoRecPed.Text.Trim, 2)
        End If
        lectorGeneral.Close()
        ComandoGeneral = Nothing
        lectorGeneral = Nothing

        Exit Sub
L0:
        If lectorGeneral IsNot Nothing AndAlso Not lectorGeneral.IsClosed Then lectorGeneral.Close()
        ComandoGeneral = Nothing
        lectorGeneral = Nothing

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosDevolucion )")
        Exit Sub

    End Sub

    ''' <summary>
    ''' User clicks on tabs are blocked. A tab change goes through only when iSelectTab is 1, and
    ''' the flag is cleared right away, so each code-driven tab switch has to set it again just
    ''' before it runs.
    ''' </summary>
    Private Sub SSTab_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTab.Selecting
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub GridArti_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles GridArti.CellBeginEdit

    End Sub
End Class
