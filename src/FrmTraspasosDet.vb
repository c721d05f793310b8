Imports System.Data.SqlClient

''' <summary>
''' Detail of a transfer (SOLTRA request, TRAENV sent, TRAREC received): the branches, concept and
''' the articles with their quantities. The caller sets txtTipo, txtMovimiento, txtSucOrigen,
''' txtSucDestino, chkTodas and the buttons' visibility, and glb_iAccionTraspasos: 1 new request,
''' 2 modify (request in CAPTURA, or the received quantities of a TRAREC in CAPTURA), 3 view,
''' 6 accept a PENDIENTE request (capture the quantities to send; it becomes ACEPTADO).
''' </summary>
Public Class FrmTraspasosDet
    Inherits Form

    Friend WithEvents txtTipo As New TextBox With {.ReadOnly = True, .Width = 80}
    Friend WithEvents txtMovimiento As New TextBox With {.ReadOnly = True, .Width = 170}
    ''' <summary>
    ''' Both branch boxes are editable drop-downs, so a branch can be typed even if it is not in the
    ''' loaded list; LlenaSucursales keeps whatever text is already there.
    ''' </summary>
    Friend WithEvents txtSucOrigen As New ComboBox With {.Width = 130, .DropDownStyle = ComboBoxStyle.DropDown}
    Friend WithEvents txtSucDestino As New ComboBox With {.Width = 130, .DropDownStyle = ComboBoxStyle.DropDown}
    Friend WithEvents chkTodas As New CheckBox With {.Text = "Todos los tipos de sucursal", .AutoSize = True}
    Friend WithEvents txtConcepto As New TextBox With {.Width = 330}
    Friend WithEvents txtComentarios As New TextBox With {.Width = 330}
    Friend WithEvents FrameArticulos As New GroupBox With {.Text = "Articulos", .Height = 52, .Dock = DockStyle.Top}
    Friend WithEvents TxtArticulo As New TextBox With {.Width = 140, .CharacterCasing = CharacterCasing.Upper}
    ''' <summary>
    ''' The quantity starts at 1 and BtnAgregar resets it to 1 after each added article.
    ''' </summary>
    Friend WithEvents TxtCantidad As New TextBox With {.Width = 70, .Text = "1"}
    Friend WithEvents BtnAgregar As New Button With {.Text = "Agregar", .Width = 80}
    Friend WithEvents BtnQuitar As New Button With {.Text = "Quitar", .Width = 80}
    Friend WithEvents GridArti As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                                         .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .RowHeadersVisible = False}
    Friend WithEvents CmdAceptar As New Button With {.Text = "Aceptar", .Width = 90}
    Friend WithEvents CmdCancela As New Button With {.Text = "Cancelar", .Width = 90}
    Friend WithEvents cmdRegresar As New Button With {.Text = "Regresar", .Width = 90}
    Friend lblSucOrigen As New Label With {.Text = "Envia", .AutoSize = True}
    Friend lblSucDestino As New Label With {.Text = "Solicita", .AutoSize = True}

    ''' <summary>The lines: the columns that ALM_SP_Insertar/Modifica_MovtosInvent read.</summary>
    Public dtDetalle As New DataTable

    ''' <summary>
    ''' The grid is added to Controls before the docked panels, so the two Top panels and the Bottom
    ''' panel take their space first and the Fill grid gets only what is left.
    ''' </summary>
    Public Sub New()
        Text = "Detalle de Traspaso"
        Width = 820 : Height = 520
        StartPosition = FormStartPosition.CenterScreen
        Dim cab As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 88, .Padding = New Padding(4)}
        For Each c As Control In {New Label With {.Text = "Tipo", .AutoSize = True}, txtTipo, New Label With {.Text = "Movimiento", .AutoSize = True}, txtMovimiento,
                                  lblSucOrigen, txtSucOrigen, lblSucDestino, txtSucDestino, chkTodas,
                                  New Label With {.Text = "Concepto", .AutoSize = True}, txtConcepto, New Label With {.Text = "Comentarios", .AutoSize = True}, txtComentarios}
            cab.Controls.Add(c)
        Next
        Dim art As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        For Each c As Control In {New Label With {.Text = "Articulo", .AutoSize = True}, TxtArticulo, New Label With {.Text = "Cantidad", .AutoSize = True}, TxtCantidad, BtnAgregar, BtnQuitar}
            art.Controls.Add(c)
        Next
        FrameArticulos.Controls.Add(art)
        Dim pie As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        pie.Controls.AddRange({cmdRegresar, CmdCancela, CmdAceptar})
        Controls.Add(GridArti)
        Controls.Add(FrameArticulos)
        Controls.Add(cab)
        Controls.Add(pie)
        ' Rows are added to this table by position in TraerMovimiento and BtnAgregar, so these
        ' nine columns must keep this order. The grid generates its columns from these names, and
        ' Load and GridArti_CellEndEdit look them up by name.
        dtDetalle.Columns.Add("Renglon", GetType(Integer))
        dtDetalle.Columns.Add("Articulo", GetType(String))
        dtDetalle.Columns.Add("Descripcion", GetType(String))
        dtDetalle.Columns.Add("unidadvta", GetType(String))
        dtDetalle.Columns.Add("solicitada", GetType(Decimal))
        dtDetalle.Columns.Add("enviada", GetType(Decimal))
        dtDetalle.Columns.Add("recibida", GetType(Decimal))
        dtDetalle.Columns.Add("costo", GetType(Double))
        dtDetalle.Columns.Add("iva", GetType(Double))
    End Sub

    ''' <summary>
    ''' The type is trimmed and uppercased here, so every comparison against SOLTRA, TRAENV or
    ''' TRAREC ignores case and surrounding spaces.
    ''' </summary>
    Private ReadOnly Property Tipo As String
        Get
            Return UCase(Trim(txtTipo.Text))
        End Get
    End Property

    Private Sub FrmTraspasosDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This runs first, so the checks below see SOLTRA when the caller left the type empty.
        If Tipo = "" Then txtTipo.Text = "SOLTRA"
        ' Both label changes belong to the single-line If. A TRAREC labels the origin box "Recibe"
        ' and the destination box "Envia", a TRAENV does the reverse, and a SOLTRA keeps "Envia"
        ' and "Solicita".
        If Tipo = "TRAENV" OrElse Tipo = "TRAREC" Then lblSucOrigen.Text = If(Tipo = "TRAREC", "Recibe", "Envia") : lblSucDestino.Text = If(Tipo = "TRAREC", "Envia", "Recibe")
        LlenaSucursales()
        ' A new request has no movement number, so it starts with an empty table.
        If Trim(txtMovimiento.Text) <> "" Then TraerMovimiento()
        ' The grid columns exist only after this binding, so every Columns("...") lookup below
        ' must come after it.
        GridArti.DataSource = dtDetalle
        ' Every column is locked first, and then only the quantity that the current action and
        ' type allow is unlocked.
        For Each c As DataGridViewColumn In GridArti.Columns
            c.ReadOnly = True
        Next
        GridArti.Columns("costo").Visible = False
        GridArti.Columns("iva").Visible = False
        ' The enviada column is always shown. A TRAREC shows recibida in place of solicitada, and
        ' the other types show solicitada.
        GridArti.Columns("solicitada").Visible = Tipo <> "TRAREC"
        GridArti.Columns("recibida").Visible = Tipo = "TRAREC"
        Dim nuevo = glb_iAccionTraspasos = 1
        ' Action 1 is both new and editable. Action 2 is editable only. Actions 3 and 6 are
        ' neither.
        Dim edita = glb_iAccionTraspasos = 2 OrElse nuevo
        txtSucOrigen.Enabled = nuevo
        txtSucDestino.Enabled = nuevo
        chkTodas.Enabled = nuevo
        ' Concept and comments can be edited for actions 1, 2 and 6, and are read-only for 3 or
        ' any other value.
        txtConcepto.ReadOnly = Not (edita OrElse glb_iAccionTraspasos = 6)
        txtComentarios.ReadOnly = txtConcepto.ReadOnly
        ' Articles can be added or removed only while creating or modifying a SOLTRA. A TRAREC
        ' edits only its received quantities.
        FrameArticulos.Enabled = edita AndAlso Tipo = "SOLTRA"
        If edita AndAlso Tipo = "SOLTRA" Then GridArti.Columns("solicitada").ReadOnly = False
        If edita AndAlso Tipo = "TRAREC" Then GridArti.Columns("recibida").ReadOnly = False
        ' When a request is accepted, only the sent quantity is editable. GridArti_CellEndEdit
        ' keeps it from exceeding the requested quantity.
        If glb_iAccionTraspasos = 6 Then
            GridArti.Columns("enviada").ReadOnly = False
            CmdAceptar.Text = "Aceptar Solicitud"
        End If
        ' Viewing leaves only Regresar, so nothing can be saved.
        If glb_iAccionTraspasos = 3 Then
            CmdAceptar.Visible = False
            CmdCancela.Visible = False
            cmdRegresar.Visible = True
        End If
    End Sub

    Private Sub LlenaSucursales()
        ' The current texts are saved before Items.Clear and put back afterwards, so a branch set
        ' by the caller or typed by the user survives a reload.
        Dim origen = txtSucOrigen.Text, destino = txtSucDestino.Text
        For Each cbo In {txtSucOrigen, txtSucDestino}
            cbo.Items.Clear()
            ' When chkTodas is checked, every branch is listed. Otherwise only branches whose
            ' Cve_Tipo equals Glb_TipoSucursales_Almacen are listed. The @Tipo parameter is added
            ' in both cases, and the unfiltered query ignores it.
            Dim sql = If(chkTodas.Checked, "SELECT Id_Sucursal FROM Gob_Sucursales ORDER BY Id_Sucursal",
                         "SELECT Id_Sucursal FROM Gob_Sucursales WHERE Cve_Tipo = @Tipo ORDER BY Id_Sucursal")
            ' The same query runs once for each box, so both boxes always offer the same list.
            Using cmd As New SqlCommand(sql, Glb_cnnServer)
                cmd.Parameters.AddWithValue("@Tipo", Glb_TipoSucursales_Almacen)
                ' The Using closes each reader before the next command runs on the shared
                ' Glb_cnnServer connection, which by default allows one open reader at a time.
                Using dr = cmd.ExecuteReader()
                    While dr.Read()
                        cbo.Items.Add(Trim(dr(0).ToString))
                    End While
                End Using
            End Using
        Next
        txtSucOrigen.Text = origen
        txtSucDestino.Text = destino
    End Sub

    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        ' The caller may set chkTodas before the form is shown. The handle check skips loading
        ' then, because Load fills the boxes anyway.
        If IsHandleCreated Then LlenaSucursales()
    End Sub

    ''' <summary>Loads the header's concept and comments and the lines of the movement.</summary>
    Public Sub TraerMovimiento()
        ' If no header row matches, concept and comments keep the text they already had.
        Using cmd As New SqlCommand("SELECT COALESCE(coment1, '') AS Concepto, COALESCE(coment2, '') AS Comentarios FROM movtosinvent WHERE Movimiento = @M", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@M", Trim(txtMovimiento.Text))
            Using dr = cmd.ExecuteReader()
                If dr.Read() Then
                    txtConcepto.Text = Trim(dr("Concepto").ToString)
                    txtComentarios.Text = Trim(dr("Comentarios").ToString)
                End If
            End Using
        End Using
        ' The table is cleared first, so a second call reloads the lines and does not duplicate
        ' them.
        dtDetalle.Rows.Clear()
        ' The LEFT JOIN keeps lines whose article is missing from alm.Articulos, with an empty
        ' name and unit. The lines come back in renglon order.
        Using cmd As New SqlCommand("SELECT D.renglon, D.articulo, COALESCE(A.nombre, '') AS nombre, COALESCE(A.unidadvta, '') AS unidadvta, " &
                                    "COALESCE(D.Pedida, 0) AS Pedida, COALESCE(D.cantidad, 0) AS cantidad, COALESCE(D.costoneto, 0) AS costoneto, COALESCE(D.iva, 0) AS iva " &
                                    "FROM movtosinventdet D LEFT JOIN alm.Articulos A ON A.articulo = D.articulo AND A.id_empresa = D.id_empresa " &
                                    "WHERE D.movimiento = @M ORDER BY D.renglon", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@M", Trim(txtMovimiento.Text))
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    Dim pedida = CDec(dr("Pedida")), cantidad = CDec(dr("cantidad"))
                    ' For a TRAREC, Pedida fills both solicitada and enviada and cantidad becomes
                    ' recibida. For other types, cantidad is the sent quantity and recibida is 0.
                    ' For example, Pedida 10 and cantidad 8 give 10, 10, 8 in a TRAREC and 10, 8,
                    ' 0 otherwise.
                    If Tipo = "TRAREC" Then
                        dtDetalle.Rows.Add(dr("renglon"), Trim(dr("articulo").ToString), Trim(dr("nombre").ToString), Trim(dr("unidadvta").ToString), pedida, pedida, cantidad, dr("costoneto"), dr("iva"))
                    Else
                        dtDetalle.Rows.Add(dr("renglon"), Trim(dr("articulo").ToString), Trim(dr("nombre").ToString), Trim(dr("unidadvta").ToString), pedida, cantidad, 0, dr("costoneto"), dr("iva"))
                    End If
                End While
            End Using
        End Using
    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Dim articulo = Trim(TxtArticulo.Text)
        If articulo = "" Then Exit Sub
        ' Val reads only a leading number, so "abc" gives 0 and is refused, while "3x" is accepted
        ' as 3.
        If Val(TxtCantidad.Text) <= 0 Then
            MsgBox("La cantidad debe ser mayor a cero", MsgBoxStyle.Critical, "Cantidad Incorrecta")
            Exit Sub
        End If
        ' An article already in the table is refused, comparing trimmed codes without regard to
        ' case.
        For Each r As DataRow In dtDetalle.Rows
            If UCase(Trim(r("Articulo").ToString)) = UCase(articulo) Then
                MsgBox("El articulo " & articulo & " ya esta en el traspaso", MsgBoxStyle.Exclamation, "Articulo Repetido")
                Exit Sub
            End If
        Next
        Using cmd As New SqlCommand("SELECT articulo, nombre, unidadvta, COALESCE(costo, 0) AS costo, COALESCE(iva, 0) AS iva FROM alm.Articulos WHERE articulo = @A AND id_empresa = @E", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@A", articulo)
            cmd.Parameters.AddWithValue("@E", Trim(Glb_Id_Empresa))
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then
                    ' The reader is closed before the message box, so it is not left open while
                    ' the dialog waits.
                    dr.Close()
                    MsgBox("El articulo " & articulo & " no existe", MsgBoxStyle.Critical, "Articulo Incorrecto")
                    Exit Sub
                End If
                ' A new line asks for and sends the same quantity, and has received 0.
                Dim q = CDec(Val(TxtCantidad.Text))
                ' Renglon is the next number after the current count. This stays contiguous
                ' because BtnQuitar renumbers after each removal.
                dtDetalle.Rows.Add(dtDetalle.Rows.Count + 1, Trim(dr("articulo").ToString), Trim(dr("nombre").ToString), Trim(dr("unidadvta").ToString), q, q, 0, dr("costo"), dr("iva"))
            End Using
        End Using
        TxtArticulo.Text = ""
        TxtCantidad.Text = "1"
        TxtArticulo.Focus()
    End Sub

    Private Sub BtnQuitar_Click(sender As Object, e As EventArgs) Handles BtnQuitar.Click
        If GridArti.CurrentRow Is Nothing Then Exit Sub
        dtDetalle.Rows.RemoveAt(GridArti.CurrentRow.Index)
        Dim i = 0
        For Each r As DataRow In dtDetalle.Rows
            i += 1 : r("Renglon") = i
        Next
    End Sub

    ''' <summary>A quantity can't be negative, nor exceed what was requested (accept) or sent (receive).</summary>
    Private Sub GridArti_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GridArti.CellEndEdit
        Dim r = dtDetalle.Rows(e.RowIndex)
        Dim col = GridArti.Columns(e.ColumnIndex).Name
        ' An empty or negative value becomes 0 before the limits below are checked.
        If r(col) Is DBNull.Value OrElse CDec(r(col)) < 0 Then r(col) = 0
        ' The sent quantity is capped at the requested one. For example, requested 10 and typed 12
        ' gives back 10.
        If col = "enviada" AndAlso CDec(r("enviada")) > CDec(r("solicitada")) Then
            MsgBox("No es posible enviar mas de lo solicitado", MsgBoxStyle.Exclamation, "Cantidad Incorrecta")
            r("enviada") = r("solicitada")
        End If
        If col = "recibida" AndAlso CDec(r("recibida")) > CDec(r("enviada")) Then
            MsgBox("No es posible recibir mas de lo enviado", MsgBoxStyle.Exclamation, "Cantidad Incorrecta")
            r("recibida") = r("enviada")
        End If
        ' Changing a request's quantity copies it to enviada, so the sent quantity follows the
        ' request until it is accepted.
        If col = "solicitada" Then r("enviada") = r("solicitada")
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' EndEdit commits a cell still being edited, so its value and the GridArti_CellEndEdit
        ' limits reach dtDetalle before the save.
        GridArti.EndEdit()
        ' The same timestamp fills both date positions of the array passed to the save function.
        Dim fecha = Pub_FechayHora_Str(Now, 0)
        Select Case glb_iAccionTraspasos
            Case 1
                ' Both branches are required and must differ, compared trimmed and without regard
                ' to case.
                If Trim(txtSucOrigen.Text) = "" OrElse Trim(txtSucDestino.Text) = "" OrElse UCase(Trim(txtSucOrigen.Text)) = UCase(Trim(txtSucDestino.Text)) Then
                    MsgBox("Indica la sucursal que envia y la que solicita, distintas", MsgBoxStyle.Critical, "Sucursales Incorrectas")
                    Exit Sub
                End If
                If dtDetalle.Rows.Count = 0 Then
                    MsgBox("Agrega al menos un articulo", MsgBoxStyle.Critical, "Sin Articulos")
                    Exit Sub
                End If
                ' The values are positional. A new request is saved with type SOLTRA and status
                ' CAPTURA.
                Dim aFolio() As String = {Glb_Id_Empresa, Trim(txtSucOrigen.Text), Trim(txtSucDestino.Text), fecha, "0", "SOLTRA", Trim(txtConcepto.Text),
                                          Trim(txtComentarios.Text), "CAPTURA", fecha, "", ""}
                Dim res = ALM_SP_Insertar_MovtosInvent(aFolio, dtDetalle)
                ' A nonzero res(2) keeps the form open without a DialogResult. On success, res(0)
                ' holds the new movement number.
                If Val(res(2)) <> 0 Then Exit Sub
                txtMovimiento.Text = res(0)
                MsgBox("La Solicitud de Traspaso " & res(0) & " Ha Sido Dada De Alta Correctamente", MsgBoxStyle.Information, "Traspasos")
            Case 2, 6
                Dim aFolio() As String = {Trim(txtMovimiento.Text), fecha, "", Trim(txtConcepto.Text), Trim(txtComentarios.Text), "", fecha, "", "", Glb_Usuario}
                Dim res = ALM_SP_Modifica_MovtosInvent(aFolio, dtDetalle)
                ' For a modification, the result code is res(0), not res(2) as in an insert.
                If Val(res(0)) <> 0 Then Exit Sub
                If glb_iAccionTraspasos = 6 Then
                    ' The status changes only after the lines are saved. The WHERE clause matches
                    ' only a SOLTRA that is still PENDIENTE.
                    Using cmd As New SqlCommand("UPDATE movtosinvent SET estatus = 'ACEPTADO', fum = @F, id_usuario = @U WHERE Movimiento = @M AND Tipo = 'SOLTRA' AND estatus = 'PENDIENTE'", Glb_cnnServer)
                        cmd.Parameters.AddWithValue("@F", Now)
                        cmd.Parameters.AddWithValue("@U", Glb_Usuario)
                        cmd.Parameters.AddWithValue("@M", Trim(txtMovimiento.Text))
                        cmd.ExecuteNonQuery()
                    End Using
                    MsgBox("La Solicitud " & Trim(txtMovimiento.Text) & " ha sido ACEPTADA", MsgBoxStyle.Information, "Traspasos")
                Else
                    MsgBox("El Movimiento " & Trim(txtMovimiento.Text) & " se ha modificado satisfactoriamente", MsgBoxStyle.Information, "Traspasos")
                End If
        End Select
        ' Any action other than 1, 2 or 6 reaches this point without saving anything and still
        ' closes with OK.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Unlike CmdCancela, this sets no DialogResult. A form shown with ShowDialog and closed this
    ''' way reports Cancel.
    ''' </summary>
    Private Sub cmdRegresar_Click(sender As Object, e As EventArgs) Handles cmdRegresar.Click
        Close()
    End Sub

End Class
