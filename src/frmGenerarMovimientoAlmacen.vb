''' <summary>
''' Loads one warehouse movement and its supplier into the form, and lets the user confirm
''' registering it as a document. On load, the movement's status is checked first, and the record is
''' read only when that status is CAPTURA. The update button checks the status again and also
''' requires an ACTIVE supplier before handing off to FinalizarEntrada. That method asks for
''' confirmation, then opens a transaction on the shared server connection held in Transa. The due
''' date is always the destination date plus the term in days, and it is recomputed whenever either
''' value changes.
''' </summary>
Public Class frmGenerarMovimientoAlmacen
    Dim EstatusMovtoAlmacen As String
    Dim Cve_Movimiento As String
    Dim Cve_Documento As String
    Dim NumCompra As Integer
    Dim DtVentas As New DataTable
    Dim Transa As SqlClient.SqlTransaction

    ''' <summary>
    ''' Clears the displayed movement. Setting CmbPlazo to 0 fires CmbPlazo_ValueChanged, which
    ''' recomputes DpFechaVence from DpFechaDestino; the next line then overwrites that result with
    ''' today. TxtEstatusProveedor, CmbTipoDoctoDestino and DpFechaDestino are left as they are.
    ''' </summary>
    Private Sub Reset()
        Cve_Documento = ""
        Cve_Movimiento = ""
        DpFecha.Value = Date.Today
        TxtCve_Movimiento.Text = ""
        TxtFolio.Text = ""
        txtNombreProveedor.Text = ""
        TxtFolioFactura.Text = ""
        DpFechaFactura.Value = Date.Today
        TxtRemision.Text = ""
        CmbTipoDocumento.Text = ""
        TxtReferencia.Text = ""
        TxtConcepto.Text = ""
        txtProveedor.Text = ""
        CmbPlazo.Value = 0
        DpFechaVence.Value = Date.Today
        CmbEstatus.Text = ""
        TxtRenglones.Text = ""
        TxtArticulos.Text = ""
        TxtSubTotal.Text = ""
        TxtImpIva.Text = ""
        TxtDescuentos.Text = ""
        TxtImporte.Text = ""
        TxtUsuario.Text = ""
        TxtFum.Text = ""
    End Sub
    Private Sub frmGenerarDocumento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cve_Movimiento = Trim(TxtCve_Movimiento.Text)

        ' The status comes back as text and is compared after trimming and upper-casing, so
        ' "captura " also passes. On failure the fields are cleared, but the form is not closed in
        ' this branch.
        EstatusMovtoAlmacen = DameValorMovtoAlmacen(Trim(CmbEmpresa.Text), Trim(CmbSucursal.Text), Cve_Movimiento, "ESTATUS")
        If UCase(Trim(EstatusMovtoAlmacen)) <> "CAPTURA" Then
            MsgBox("El DOCUMENTO Seleccionado : " & Trim(Cve_Movimiento) & " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Estatus Incorrecto")
            Reset()
            Exit Sub
        End If

        ' A False result covers both "no row" and any read error, so the user sees the same
        ' message and the form closes either way.
        If TraerDatosXmlMovtoAlmacen(Cve_Movimiento) = True Then
            Text = My.Application.Info.ProductName & " ( Procesar DOCUMENTO (" & Trim(TxtCve_Movimiento.Text) & ")"
            CmdActualizar.Enabled = True
        Else
            CmdActualizar.Enabled = False
            MsgBox("El DOCUMENTO No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DOCUMENTO no Localizado")
            Reset()
            Me.Close()
            Exit Sub
        End If
    End Sub
    Function TraerDatosXmlMovtoAlmacen(Cve_Movimiento As String) As Boolean

        ' Any runtime error jumps to L0, which closes the reader if it was opened and returns
        ' False.
        On Error GoTo L0

        Dim Sql As String = ""
        Sql = Sql & " Select Cve_Movimiento,            "
        Sql = Sql & " Folio,            "
        Sql = Sql & " Fecha,            "
        Sql = Sql & " Alm.Proveedor,    "
        Sql = Sql & " P.Nombre,         "
        Sql = Sql & " P.Estatus as EstatusProveedor,    "
        Sql = Sql & " P.Plazo,          "
        Sql = Sql & " Alm.Referencia,   "
        Sql = Sql & " Alm.Concepto,     "
        Sql = Sql & " Alm.TipoMovto,    "
        Sql = Sql & " Alm.Factura,      "
        Sql = Sql & " Alm.FechaFactura, "
        Sql = Sql & " Alm.Remision,     "
        Sql = Sql & " Renglones,    "
        Sql = Sql & " Pedida,       "
        Sql = Sql & " Subtotal,     "
        Sql = Sql & " ImpIva,       "
        Sql = Sql & " Descuento,    "
        Sql = Sql & " Importe,      "
        Sql = Sql & " Alm.Estatus,  "
        Sql = Sql & " Alm.Fum,      "
        Sql = Sql & " Alm.id_Usuario"
        ' Inner join through the WHERE clause, so a movement whose supplier is missing from
        ' XmlProveedores returns no row and counts as not found.
        Sql = Sql & " From XmlMovtosAlmacen Alm, XmlProveedores P               "
        Sql = Sql & " Where Alm.Proveedor   = P.Proveedor                       "
        Sql = Sql & " And Cve_Movimiento    = @Cve_Movimiento    "

        Dim Cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Cmd = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Cve_Movimiento", Trim(Cve_Movimiento))

        dr = Cmd.ExecuteReader
        TraerDatosXmlMovtoAlmacen = False

        If dr.HasRows Then
            ' If several rows match, each one overwrites the controls, so the last row read is
            ' what is shown.
            Do While dr.Read()
                DpFecha.Value = CDate(dr("Fecha")).Date
                TxtCve_Movimiento.Text = Trim(dr("Cve_Movimiento"))
                TxtFolio.Text = Trim(dr("Folio"))
                CmbEstatus.Text = Trim(dr("Estatus"))
                TxtReferencia.Text = Trim(dr("Referencia"))
                TxtConcepto.Text = Trim(dr("Concepto"))
                ' Trim on a NULL column raises a conversion error, which is sent to L0; a movement
                ' with, for example, a NULL Remision therefore reads as not found.
                txtProveedor.Text = Trim(dr("Proveedor"))
                CmbPlazo.Value = Trim(dr("Plazo"))
                ' Uses DpFechaDestino, not the movement date: with a term of 30 and a destination
                ' date of 1 March, the due date is 31 March.
                DpFechaVence.Value = DateAdd(DateInterval.Day,
                                                CmbPlazo.Value,
                                                DpFechaDestino.Value).Date
                TxtFolioFactura.Text = Trim(dr("Factura"))
                TxtRemision.Text = Trim(dr("Remision"))
                DpFechaFactura.Value = CDate(dr("FechaFactura")).Date
                txtNombreProveedor.Text = Trim(dr("Nombre"))
                TxtEstatusProveedor.Text = Trim(dr("EstatusProveedor"))
                CmbTipoDocumento.Text = Trim(dr("TipoMovto"))
                ' The same movement type also fills the destination type, which CmdActualizar
                ' later passes to FinalizarEntrada as the document label.
                CmbTipoDoctoDestino.Text = Trim(dr("TipoMovto"))
                TxtRenglones.Text = Trim(dr("Renglones"))
                TxtArticulos.Text = FormatNumber(dr!Pedida, 2)
                TxtSubTotal.Text = FormatNumber(dr!SubTotal, 2)
                TxtImpIva.Text = FormatNumber(dr!ImpIva, 2)
                TxtDescuentos.Text = FormatNumber(dr!Descuento, 2)
                TxtImporte.Text = FormatNumber(dr!Importe, 2)
                TxtFum.Text = Format(dr!Fum, "dd/MM/yyyy HH:mm:ss")
                TxtUsuario.Text = Trim(dr!id_Usuario)
            Loop
            TraerDatosXmlMovtoAlmacen = True
        End If

        dr.Close()
        Cmd = Nothing
        dr = Nothing
        Exit Function
L0:
        If dr IsNot Nothing Then dr.Close()
        Cmd = Nothing
        dr = Nothing
        TraerDatosXmlMovtoAlmacen = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosXmlMovtoAlmacen )")
    End Function

    ''' <summary>
    ''' Status is read again from the database at click time, so a movement that left CAPTURA after
    ''' the form loaded is rejected here.
    ''' </summary>
    Private Sub CmdActualizar_Click(sender As Object, e As EventArgs) Handles CmdActualizar.Click
        Cve_Movimiento = Trim(TxtCve_Movimiento.Text)

        EstatusMovtoAlmacen = DameValorMovtoAlmacen(Trim(CmbEmpresa.Text), Trim(CmbSucursal.Text), Cve_Movimiento, "ESTATUS")
        If UCase(Trim(EstatusMovtoAlmacen)) <> "CAPTURA" Then
            MsgBox("El MOVIMIENTO Seleccionado : " & Trim(Cve_Movimiento) & " No Presenta un Estatus de Captura, no es Posible PROCESARLO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Estatus de MOVIMIENTO Incorrecto")
            Reset()
            Me.Close()
            Exit Sub
        End If

        'Validando que el Proveedor este ACTIVO
        If Trim(TxtEstatusProveedor.Text) <> "ACTIVO" Then
            MsgBox("El Proveedor : " & Trim(txtProveedor.Text) & " no presenta un estatus ACTIVO, no es Posible PROCESAR DOCUMENTO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Estatus de Proveedor Incorrecto")
            Reset()
            Me.Close()
            Exit Sub
        End If

        FinalizarEntrada(CmbTipoDoctoDestino.Text)

    End Sub
    ''' <summary>
    ''' TipoDocto is used only as wording in the confirmation text; answering No leaves everything
    ''' untouched and opens no transaction.
    ''' </summary>
    Private Sub FinalizarEntrada(TipoDocto As String)

        If MsgBox("Deseas Registrar La " & Trim(TipoDocto) & " al Sistema : " & vbCr &
                  "Codigo del Proveedor    : " & Trim(txtProveedor.Text) & vbCr _
                  & "Nombre del Proveedor  : " & vbCr &
                    Trim(txtNombreProveedor.Text) & vbCr &
                    "________________________________________________________" & vbCr &
                    "Referencia de " & Trim(TipoDocto) & " : " & vbCr &
                    Trim(TxtReferencia.Text) & vbCr &
                    "Concepto de " & Trim(TipoDocto) & " : " & vbCr &
                    Trim(TxtConcepto.Text) & vbCr &
                    "________________________________________________________" & vbCr &
                    "Totales de " & Trim(TipoDocto) & " : " & vbCr &
                    "________________________________________________________" & vbCr &
                    "Total Articulos             : " & Trim(TxtArticulos.Text) & vbCr &
                    "SubTotal de " & Trim(TipoDocto) & "    : " & Trim(TxtSubTotal.Text) & vbCr &
                    "Total Impuestos IVA   : " & Trim(TxtImpIva.Text) & vbCr &
                    "Total Descuentos        : " & Trim(TxtDescuentos.Text) & vbCr &
                    "________________________________________________________" & vbCr &
                    "Importe Total " & Trim(TipoDocto) & " : " & Trim(TxtImporte.Text) & vbCr, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Verifica que la Informacion Mostrada sea Correcta") = vbYes Then

            ' The transaction is opened on the global connection and stored in the form-level
            ' Transa field.
            Transa = Glb_cnnServer.BeginTransaction

            Cve_Documento = Trim(TxtCve_Movimiento.Text)
            Try
                ' NumCompra is taken from the last six characters of the key, so "ENT000123"
                ' (length 9) gives Mid(..., 4, 6) = "000123", which becomes 123. A key shorter
                ' than six characters makes the start position below 1; that raises an error,
                ' which rolls back and is rethrown.
                NumCompra = CInt(Mid(Cve_Documento, Len(Cve_Documento) - 5, 6))
                Transa.Commit()
            Catch
                ' Rollback runs before rethrowing, so the connection is not left with an open
                ' transaction when the error reaches the caller.
                Transa.Rollback()
                Throw
            End Try

        End If

    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        ' Answering No keeps the form open with its data; answering Yes only clears and closes it,
        ' and nothing is written to the database.
        If MsgBox("Seguro que deseas cancelar la Accion, aun no se ha PROCESADO el DOCUMENTO del Proveedor : " & Trim(txtProveedor.Text) & vbCr &
                  "Si continuas no se afectaran saldos del Proveedor en PAGOS y el MOVIMIENTO : " & Trim(TxtCve_Movimiento.Text) & vbCr &
                  "seguira en estatus de CAPTURA. Seguro que deseas continuar ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cancelar Generacion de DOCUMENTO") = vbNo Then
            Exit Sub
        End If

        Reset()
        Me.Close()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps the due date in step when the destination date is edited, using the same formula as
    ''' CmbPlazo_ValueChanged.
    ''' </summary>
    Private Sub DpFechaDestino_LostFocus(sender As Object, e As EventArgs) Handles DpFechaDestino.LostFocus
        DpFechaVence.Value = DateAdd(DateInterval.Day, CmbPlazo.Value, DpFechaDestino.Value).Date
    End Sub

    Private Sub CmbPlazo_ValueChanged(sender As Object, e As EventArgs) Handles CmbPlazo.ValueChanged
        DpFechaVence.Value = DateAdd(DateInterval.Day, CmbPlazo.Value, DpFechaDestino.Value).Date
    End Sub
End Class
