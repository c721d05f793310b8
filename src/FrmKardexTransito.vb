''' <summary>
''' Lets the user choose a company, branch, date range and optional article, tracking and order
''' filters, runs the stored procedure Prov.KardexTransito through _ClaseGenerica, and binds the
''' result to GridKardex. When the article box loses focus, ExisteArticulo checks that the article
''' exists and TraeDatosArticulo fills the status, department, division, family and name boxes.
''' While the pointer is over CmdSalir, BtnCancelar is set so that leaving the article box to close
''' the form skips that check. Double-clicking a grid row opens FrmArticulosEnFactruas for that row,
''' and the grid can be exported to Excel after the user confirms.
''' </summary>
Public Class FrmKardexTransito
    Private Anio As Int32, Mes As Int32
    Private dFecha As DateTime, NomMes As String, NomMesAnt As String, MesAnt As Int32
    Private Fecha1 As String, Fecha2 As String
    Private DtKardex As New dsAlmacen.rptKardexArticulosDataTable
    Private RowTemp As DataRow
    Private _ClaseGenerica As consultasGenericas_transito = New consultasGenericas_transito()

    Private Sub FormateaGrid()
        On Error GoTo L0
        GridKardex.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Exit Sub
L0:     MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error ( FormateaGrid )")
        Exit Sub
    End Sub

    Private Sub FrmKardexTransito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' BtnCancelar starts false, so the article box's first loss of focus is checked.
        BtnCancelar = False
        FormateaGrid()
        pubRellenarCboEmpresas(Me.Cbo_Id_Empresa, True)

        ' Glb_Id_Empresa is tried first; if assigning it leaves the text blank, the first company
        ' in the list is selected.
        If Cbo_Id_Empresa.Items.Count >= 1 Then
            Cbo_Id_Empresa.Text = Glb_Id_Empresa
            If Trim(Cbo_Id_Empresa.Text) = "" Then
                Cbo_Id_Empresa.SelectedIndex = 0
            End If
        End If
        pubRellenarCboSucursales(Cbo_Id_Sucursal, True)
    End Sub
    Private Sub FrmKardexTransito_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' SSTab takes the height left under FrameConsultas minus 40; any failure while resizing is
        ' ignored.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        RellenaGridKardex()
    End Sub
    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + vbYesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(GridKardex)
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    Private Sub txtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Articulo.KeyDown
        If (e.KeyCode = Keys.Enter And IsNumeric(Me.txt_Articulo.Text)) Then
            ' CInt rounds before padding, so "123" becomes "000123" and "12.7" becomes "000013".
            Me.txt_Articulo.Text = String.Format("{0:000000}", CInt(Me.txt_Articulo.Text))
            ' Moving focus away raises txt_Articulo's LostFocus, which runs the existence check.
            Me.BtnBuscArticuloConsulta.Focus()
        End If
    End Sub
    Private Sub txtArticulo_LostFocus(sender As Object, e As EventArgs) Handles txt_Articulo.LostFocus
        ' Skips the check while the pointer is over CmdSalir, so closing the form does not raise
        ' article messages.
        If BtnCancelar Then Exit Sub
        'Si la longitud del tecto es mayor a cero significa que se escribio un numero de artículo.
        '-----------------------------------------------------------------------------------------
        If Len(Trim(txt_Articulo.Text)) > 0 Then
            'Verifica que exista el articulo.
            '-------------------------------
            If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
                ' A result of zero or less means the article was not found; the text is selected
                ' and focus goes to the search button.
                MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", vbCritical, "Articulo Inexistente")
                txt_Articulo.SelectionStart = 0 : txt_Articulo.SelectionLength = Len(txt_Articulo.Text)
                BtnBuscArticuloConsulta.Focus()
            Else
                'Trae el resto de informacion del articulo.
                '---------------------------------------
                If TraeDatosArticulo(Trim(txt_Articulo.Text)) Then
                    ' On success, focus moves to the refresh button so the query can be run next.
                    CmdRefrescar.Focus()
                Else
                    MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", vbCritical, "Articulo Inexistente")
                    ' Reached when TraeDatosArticulo finds no row or fails; the text is
                    ' highlighted and focus goes back to the box.
                    Call pubResalta(txt_Articulo) : txt_Articulo.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when alm.Articulos has a row for the trimmed code and copies its fields into
    ''' the boxes; if several rows match, the last one's values remain. With no row it clears the
    ''' boxes and returns False, and on an error it shows the message and returns False.
    ''' </summary>
    Function TraeDatosArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo L0
        Dim Sql As String, Datos As SqlClient.SqlCommand, DatosReader As SqlClient.SqlDataReader
        '-------------------------------------------------------------------------------------------
        Sql = ""
        Sql = Sql & " Select Articulo,  " & vbCrLf
        Sql = Sql & " Nombre,           " & vbCrLf
        Sql = Sql & " Division,         " & vbCrLf
        Sql = Sql & " Depto,            " & vbCrLf
        Sql = Sql & " Familia,            " & vbCrLf
        Sql = Sql & " Estatus          " & vbCrLf
        Sql = Sql & " From alm.Articulos " & vbCrLf
        Sql = Sql & " Where Articulo = @Articulo "
        '-------------------------------------------------------------------------------------------
        Datos = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' The code is passed as a parameter, not concatenated into the SQL text.
        Datos.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        DatosReader = Datos.ExecuteReader
        TraeDatosArticulo = False
        If DatosReader.HasRows Then
            While DatosReader.Read
                TxtEstatus.Text = Trim(DatosReader.Item("Estatus"))
                TxtDepto.Text = Trim(DatosReader.Item("Depto"))
                TxtDivision.Text = Trim(DatosReader.Item("Division"))
                txtFamilia.Text = Trim(DatosReader.Item("Familia"))
                txtNombreArticulo.Text = Trim(DatosReader.Item("Nombre"))
            End While
            DatosReader.Close() : DatosReader = Nothing : Datos = Nothing
            TraeDatosArticulo = True
        Else
            TxtEstatus.Text = ""
            TxtDepto.Text = ""
            TxtDivision.Text = ""
            txtFamilia.Text = ""
            txtNombreArticulo.Text = ""
            DatosReader.Close() : Datos = Nothing : DatosReader = Nothing
            Exit Function
        End If
        Exit Function
L0:     TraeDatosArticulo = False
        ' Closes the reader if it is still open, so Glb_cnnServer is not left holding an open
        ' reader after an error.
        If Not DatosReader Is Nothing AndAlso Not DatosReader.IsClosed Then DatosReader.Close()
        MsgBox(Err.Description, vbOKOnly + vbCritical, "Error ( TraeDatosArticulo )")
    End Function
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        ' BtnCancelar stays true from mouse enter until mouse leave on CmdSalir.
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub
    Private Sub CmdBuscArticuloConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscArticuloConsulta.Click
        On Error Resume Next
        ' After the dialog closes, the chosen code is read back from Glb_Articulo; any failure in
        ' this handler is ignored.
        frmSelArticulo.ShowDialog()
        Me.txt_Articulo.Text = Glb_Articulo
        Me.txtNombreArticulo.Text = TraeArticulo(txt_Articulo.Text)
        ' Calls the LostFocus handler directly, so the chosen article gets the same check and
        ' detail loading.
        txtArticulo_LostFocus(sender, e)
    End Sub


    Private Sub RellenaGridKardex()

        ' Each picker is widened to a whole day, from 00:00:00 on the start day to 23:59:59 on the
        ' end day. For example, picks of the 5th and 7th cover all three days.
        Dim FechaIni = New Date(DpFechaIni.Value.Year, DpFechaIni.Value.Month, DpFechaIni.Value.Day, 0, 0, 0)
        Dim FechaFin = New Date(DpFechaFin.Value.Year, DpFechaFin.Value.Month, DpFechaFin.Value.Day, 23, 59, 59)
        Dim parametros As New Dictionary(Of String, Object)
        ' The procedure name travels in the same dictionary as the @ parameters passed to
        ' GetConsultaSP.
        parametros.Add("nameProcedure", "Prov.KardexTransito")
        ' Blank article, tracking and order filters are sent as "0".
        parametros.Add("@Articulo", If(String.IsNullOrWhiteSpace(txt_Articulo.Text), "0", txt_Articulo.Text))
        parametros.Add("@Sucursal", Cbo_Id_Sucursal.Text)
        parametros.Add("@empresa", Cbo_Id_Empresa.Text)
        parametros.Add("@FechaInicio", FechaIni)
        parametros.Add("@FechaFin", FechaFin)
        parametros.Add("@Rastreo", If(String.IsNullOrWhiteSpace(txtRastro.Text), "0", txtRastro.Text))
        parametros.Add("@Pedido", If(String.IsNullOrWhiteSpace(TxtPedido.Text), "0", TxtPedido.Text))
        parametros.Add("@opc", 1)
        parametros.Add("@iError", 0)
        parametros.Add("@msg", "")

        Dim dts = _ClaseGenerica.GetConsultaSP(parametros)
        ' DataSource is cleared before Rows.Clear, because clearing rows on a bound DataGridView
        ' throws.
        GridKardex.DataSource = Nothing
        GridKardex.Rows.Clear()
        GridKardex.DataSource = dts
    End Sub
    Private Sub GridKardex_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridKardex.CellDoubleClick

        ' A RowIndex of -1 is the header row and is ignored.
        If e.RowIndex >= 0 Then
            Dim row = GridKardex.Rows(e.RowIndex)
            ' The columns are looked up by name, so the procedure's result must contain Articulo,
            ' Pedido, Id Rastreo and Nombre articulo. Using disposes the dialog after it closes.
            Using articulos As New FrmArticulosEnFactruas With {
                .CodigoArticulo = row.Cells(GridKardex.Columns("Articulo").Index).Value.ToString(),
                .Pedido = row.Cells(GridKardex.Columns("Pedido").Index).Value.ToString(),
                .Rastreo = row.Cells(GridKardex.Columns("Id Rastreo").Index).Value.ToString(),
                .NombreArticulo = row.Cells(GridKardex.Columns("Nombre articulo").Index).Value.ToString()
            }
                articulos.ShowDialog()
            End Using
        End If

    End Sub

End Class
