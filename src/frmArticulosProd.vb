' Maintains final articles and the component articles listed under each, stored as Articulos_Prod
' headers and Articulos_prod_det detail rows, both joined to alm.Articulos for name and unit. The
' query tab fills Grid through RellenaGrid with SQL from EstableceSql. Selecting a row stores its
' ids, which Consultar and Modificar pass on to TraerDatosServicio and TraerDetalle to fill the
' capture tab. AccionServicio holds the current mode, and the enable and disable helpers read it
' to choose which controls are live, so it must be set before they run. Components are inserted
' against the header id held in iArticuloProd.
Imports System.Data.SqlClient

Public Class frmArticulosProd

    ''' <summary>
    ''' Header id of the selected or just inserted Articulos_Prod row. EstableceSql, TraerDetalle
    ''' and BtnAgregar read it, and EstableceSql treats zero as no id filter.
    ''' </summary>
    Dim iArticuloProd As Integer
    Dim sArticuloProd As String
    ''' <summary>
    ''' Mode code: 1 adding, 2 modifying, 3 consulting and 4 deleting, per the Select comments
    ''' below. Codes 5 to 7 appear only in CmdCancela.
    ''' </summary>
    Dim AccionServicio As Integer
    Dim sArticulo As String
    ''' <summary>
    ''' Shared, so one value serves every open instance of this form; Load sets it back to 0.
    ''' </summary>
    Shared iChange As Integer

    Private Sub frmArticulosProd_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Only for the INCLUYENTE profile, compared after trimming and upper-casing, does
        ' EvaluarAcciones receive the form name and the four action buttons. Other profiles keep
        ' the buttons as designed.
        If UCase(Trim(NetVariables.Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Me.Name,
                            cmdNuevo,
                            cmdModificar,
                            cmdConsultar,
                            cmdEliminar)
        End If
        FormateaGrid()
        RellenaGrid()
        iChange = 0
        sArticulo = ""
    End Sub
    Private Sub frmArticulosProd_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        ' Any error in the size arithmetic is ignored, so resizing never raises; a failed
        ' assignment leaves that control at its old height.
        On Error Resume Next

        ' The heights chain: the tab takes what FrameAcciones leaves minus 40, and both grids are
        ' sized from the tab, so the tab has to be set first.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameFiltros.Height - 60
        GridArticulos.Height = SSTab.Height - (GpT.Height + 20)

    End Sub
    Private Sub FormateaGrid()
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Starts from a baseline where only btnNvoSeMttoTaller is enabled, then in mode 2 switches to
    ''' detail entry: article, quantity, search, add and remove are enabled and the new button is
    ''' disabled. txtNomArticulo stays disabled in both cases because the lookups fill it.
    ''' </summary>
    Private Sub ActivaControles()

        btnNvoSeMttoTaller.Enabled = True
        TxtArticulo.Enabled = False
        TxtCantidad.Enabled = False
        cmdBuscaArtiConsulta.Enabled = False
        txtNomArticulo.Enabled = False
        BtnAgregar.Enabled = False
        BtnQuitar.Enabled = False

        If AccionServicio = 2 Then
            btnNvoSeMttoTaller.Enabled = False
            TxtArticulo.Enabled = True
            TxtCantidad.Enabled = True
            cmdBuscaArtiConsulta.Enabled = True
            txtNomArticulo.Enabled = False
            BtnAgregar.Enabled = True
            BtnQuitar.Enabled = True
        End If

    End Sub
    Private Sub DesActivaControles()

        btnNvoSeMttoTaller.Enabled = False
        TxtArticulo.Enabled = False
        TxtCantidad.Enabled = False
        cmdBuscaArtiConsulta.Enabled = False
        txtNomArticulo.Enabled = False
        BtnAgregar.Enabled = False
        BtnQuitar.Enabled = False
    End Sub
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True

        TxtFiltro.Enabled = True

    End Sub
    ''' <summary>
    ''' Swaps Salir for Regresar. Aceptar and Cancela are enabled only outside modes 2 and 3, so in
    ''' modify and consult the user leaves through BtnRegresar.
    ''' </summary>
    Private Sub ActivaOpciones()

        CmdSalir.Visible = False
        BtnRegresar.Visible = True
        If AccionServicio = 3 Or AccionServicio = 2 Then
            CmdAceptar.Enabled = False
            CmdCancela.Enabled = False

        Else
            CmdAceptar.Enabled = True
            CmdCancela.Enabled = True

        End If


    End Sub
    Private Sub DesActivaAcciones()

        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False

        BtnExportarAExcel.Enabled = False

        TxtFiltro.Enabled = False

    End Sub
    Private Sub DesActivaOpciones()

        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
        CmdSalir.Visible = True
        BtnRegresar.Visible = False

    End Sub
    ''' <summary>
    ''' Clears only the detail entry fields and sArticulo. iArticuloProd is untouched, so the header
    ''' being edited stays selected.
    ''' </summary>
    Private Sub Reset()

        TxtArticulo.Text = ""
        TxtCantidad.Text = ""
        txtNomArticulo.Text = ""
        sArticulo = ""

    End Sub
    Private Sub cmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Mode 1 is set first so that ActivaOpciones enables Aceptar and Cancela. It also makes
    ''' ActivaControles leave detail entry disabled, so components can be added only after Aceptar
    ''' saves the header and switches to mode 2.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click
        AccionServicio = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        SSTab.SelectedTab = TabCaptura
        Me.Text = My.Application.Info.ProductName & " (Nuevo Servicio)"
    End Sub
    Private Sub BtnExportarAExcel_Click(sender As System.Object, e As System.EventArgs) Handles BtnExportarAExcel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel",
                   MsgBoxStyle.YesNo Or MsgBoxStyle.Question,
                   "Exportar a Excel") = vbYes Then
            ' The wait cursor covers the whole export, which runs synchronously on the UI thread.
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub CmdCancela_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancela.Click

        ' Each listed mode returns to the query tab with the list actions restored. Only mode 3
        ' skips the message, since nothing was being changed. Any other value only resets the
        ' title below.
        Select Case AccionServicio
            Case 1 ' ;"ANADIENDO
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 2 ' ;"MODIFICANDO
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case 3 ' ;"CONSULTANDO
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case 4 ' ;"ELIMINANDO
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

            Case 5, 6, 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()

        End Select
        Me.Text = My.Application.Info.ProductName
    End Sub
    Private Sub cmdEliminar_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminar.Click
        On Error GoTo L0

        ' An empty grid is refused before CurrentCell is read.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Dim sSelec As String
        Dim id_artprod As String
        Dim articulofinal As String
        ' Both ids come from the current row and both appear in the delete, so only a row matching
        ' the header id and its final article is removed.
        id_artprod = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("id_artprod").Value.ToString())
        articulofinal = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("articulofinal").Value.ToString())

        sSelec = " delete from articulos_prod where articulo_final = @articulofinal and id_artprod = @id_artprod"
        Dim cmd = New SqlCommand(sSelec, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@articulofinal", articulofinal)
        cmd.Parameters.AddWithValue("@id_artprod", id_artprod)
        ' On success the list is reloaded. Any error jumps to L0, which shows Err.Description and
        ' leaves the grid as it was.
        cmd.ExecuteNonQuery()
        cmd = Nothing
        MsgBox("Registro Eliminado Satisfactoriamente ", MsgBoxStyle.Information, "Atencion")
        Call RellenaGrid()
        Exit Sub

L0:
        cmd = Nothing
        MsgBox(Err.Description, , "Error ( Eliminar Registro)")
    End Sub
    Private Sub cmdConsultar_Click(sender As System.Object, e As System.EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        ' Mode 3 opens the capture tab only after TraerDatosServicio finds the record, which also
        ' loads the component grid. DesActivaControles then makes every entry control read-only.
        AccionServicio = 3
        sArticuloProd = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("articulofinal").Value.ToString())
        ' The trimmed cell text is converted implicitly to Integer on assignment.
        iArticuloProd = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("id_artprod").Value.ToString())

        If TraerDatosServicio(sArticuloProd) = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = My.Application.Info.ProductName & " (Consultando Servicio)"
        Else
            MsgBox("El registro seleccionado no ha sifo localizado, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Servicio no Localizado")
        End If


    End Sub
    Private Sub cmdModificar_Click(sender As System.Object, e As System.EventArgs) Handles cmdModificar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        ' Mode 2 makes the ActivaControles call below open detail entry, so components can be
        ' added and removed for this header.
        AccionServicio = 2
        sArticuloProd = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("articulofinal").Value.ToString())
        iArticuloProd = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("id_artprod").Value.ToString())

        If TraerDatosServicio(sArticuloProd) = True Then
            ActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Me.Text = My.Application.Info.ProductName & " (Modificar Registro)"
        Else
            MsgBox("La Relacion del Servicio  ha sido localizada, refresca datos, intenta de nuevo", MsgBoxStyle.Critical, "Registro no Localizado")
        End If

    End Sub
    Private Sub CmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click
        ' In mode 1 a successful header insert moves to mode 2: detail entry opens against the new
        ' iArticuloProd, and ActivaOpciones now disables Aceptar and Cancela. Modes 2 and 4 only
        ' reset the title, and mode 3 returns to the list.
        Select Case AccionServicio
            Case 1     ';ANADIENDO
                If InsertaArtProd() = True Then
                    AccionServicio = 2
                    ActivaControles()
                    ActivaOpciones()

                End If
            Case 2 ';MODIFICANDO
            Case 3 ';CONSULTANDO
                Reset()
                SSTab.SelectedTab = TabConsulta
                ActivaAcciones()
                DesActivaOpciones()
            Case 4 ';ELIMINANDO
        End Select
        Me.Text = My.Application.Info.ProductName
    End Sub
    ''' <summary>
    ''' Calls EstableceSql without an article, so the list is filtered only by name text. The order
    ''' of the Rows.Add arguments must match the Grid columns: id, final article, name, unit,
    ''' formatted Fum and user.
    ''' </summary>
    Private Sub RellenaGrid()
        Dim Sql As String
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Sql = EstableceSql()

        cmd = New SqlCommand(Sql, Glb_cnnServer())

        dr = cmd.ExecuteReader()
        ' The wait cursor is set after ExecuteReader returns, so it covers reading the rows, not
        ' running the query.
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Dim i As Integer
        If dr.HasRows Then
            While dr.Read
                Grid.Rows.Add(dr("id_artprod"),
                              dr("articulo_final"),
                              Trim(dr("Nombre")),
                              Trim(dr("unidadvta")),
                             Pub_FechayHora_Str(dr("Fum"), 0),
                              Trim(dr("id_usuario")))
                i = i + 1
            End While
        End If
        ' For example, 12 rows read give the title "( 12 Servicios Encontrados)" after the product
        ' name; with no rows i stays 0.
        Me.Text = My.Application.Info.ProductName & " ( " & i & " Servicios Encontrados)"
        Me.Cursor = Cursors.Default
        dr.Close()

        cmd = Nothing
        dr = Nothing

    End Sub
    ''' <summary>
    ''' The base condition Id_ArtProd &gt; 0 lets every optional clause start with And. Because
    ''' TraerDatosServicio uses the same builder, the name filter applies to its lookup as well.
    ''' </summary>
    Private Function EstableceSql(Optional ByVal ArticuloProd As String = "") As String

        Dim Sql As String = ""

        Sql = Sql + " select AP.id_artprod, AP.articulo_final, AR.Nombre,AR.unidadvta , "
        Sql = Sql + " AP.Fum,AP.id_usuario from Articulos_Prod AP "
        Sql = Sql + " inner join alm.Articulos AR on AP.articulo_final = AR.Articulo  "
        Sql = Sql + " where AP.Id_ArtProd >0 "

        If Len(Trim(TxtFiltro.Text)) > 0 Then
            ' Single quotes in the filter are doubled so that a name containing an apostrophe
            ' stays inside the literal. For example, the filter "tornillo" adds Like '%tornillo%'.
            Sql = Sql + " And AR.Nombre Like '%" & Replace(Trim(TxtFiltro.Text), "'", "''") & "%' "
        End If

        ' Only TraerDatosServicio passes an article, and only its query is narrowed to the entry
        ' iArticuloProd. The main list in RellenaGrid passes none and shows every entry.
        If iArticuloProd <> 0 And ArticuloProd <> "" Then
            Sql = Sql + " And AP.Id_ArtProd = " & iArticuloProd
        End If

        Sql = Sql + " Order By AR.Nombre "

        Return Sql

    End Function
    ''' <summary>
    ''' The argument only switches the id filter on; its text never enters the SQL. The function
    ''' returns True when any row comes back, and with several rows the last row's values remain in
    ''' the text boxes. The components of iArticuloProd are then loaded.
    ''' </summary>
    Public Function TraerDatosServicio(ByVal sArticuloProd As String) As Boolean

        On Error GoTo L0

        Dim Sql As String
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        Sql = EstableceSql(sArticuloProd)
        cmd = New SqlCommand(Sql, Glb_cnnServer())
        dr = cmd.ExecuteReader()

        ' The result is False by default, and only a non-empty reader turns it to True.
        TraerDatosServicio = False
        If dr.HasRows Then

            While dr.Read
                TxtIdArticulo.Text = dr("articulo_final")
                TxtArticuloNombre.Text = dr("nombre")
                Txtunidad.Text = dr("unidadvta")

            End While
            TraerDatosServicio = True
            TraerDetalle(iArticuloProd)
        End If

        dr.Close()


        cmd = Nothing
        dr = Nothing

        Exit Function

' Closes the reader if it was opened and returns False with the error text. The calling button
' then also shows its own not-found message.
L0:
        If dr IsNot Nothing Then dr.Close()
        cmd = Nothing
        dr = Nothing
        TraerDatosServicio = False
        MsgBox(Err.Description, , "Error (TraerDatosServicio)")
        Exit Function

    End Function
    ''' <summary>
    ''' Loads the components of one header into GridArticulos as article, name, quantity and
    ''' formatted fum, and writes the number of rows read to txtNPartidas.
    ''' </summary>
    Public Function TraerDetalle(ByVal IdArtProd As String) As Boolean

        On Error GoTo L0

        Dim sSelec As String = ""

        sSelec += " Select AP.articulo, AR.Nombre, AP.Cantidad, AP.fum from Articulos_prod_det AP "
        sSelec += " inner Join alm.Articulos AR on AP.Articulo = AR.Articulo "
        sSelec += " where id_artprod = @id_artprod"


        Dim cmd As New SqlCommand(sSelec, Glb_cnnServer())
        ' The id is sent as a parameter. Callers pass the Integer iArticuloProd, which becomes a
        ' String through this parameter's declared type.
        cmd.Parameters.AddWithValue("@id_artprod", IdArtProd)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        GridArticulos.Rows.Clear()
        If dr.HasRows Then
            While dr.Read

                GridArticulos.Rows.Add(dr("articulo"),
                                      Trim(dr("nombre")),
                                      Trim(dr("cantidad")),
                                      Pub_FechayHora_Str(dr("fum"), 0))
                i = i + 1
            End While

        End If

        dr.Close()

        dr = Nothing
        cmd = Nothing

        Me.Cursor = Cursors.Default
        txtNPartidas.Text = i
        Exit Function

' The error path restores the cursor so the wait cursor set before reading is not left on.
L0:
        If dr IsNot Nothing Then dr.Close()

        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, , "Error ( RellenaGrid )")
        Exit Function

    End Function
    ''' <summary>
    ''' Inserts a header for the article in TxtArticuloFiltro, with the current user and server
    ''' time, and returns True. On error it shows a message and returns False.
    ''' </summary>
    Private Function InsertaArtProd() As Boolean

        On Error GoTo L0

        Dim sSql As String = ""
        Dim cmd As SqlCommand

        sSql += " Insert into   "
        sSql += " Articulos_prod ( "
        sSql += " Articulo_Final, "
        sSql += " Id_Usuario,  "
        sSql += " fum) "
        sSql += " Values (      "
        sSql += " @articulo_final,"
        sSql += " @id_usuario,"
        ' SCOPE_IDENTITY in the same batch returns the identity created by this insert and not one
        ' created by a trigger, and ExecuteScalar reads it.
        sSql += " GETDATE()); SELECT SCOPE_IDENTITY() "

        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@articulo_final", TxtArticuloFiltro.Text)
        cmd.Parameters.AddWithValue("@id_usuario", NetVariables.Glb_Usuario)
        ' The new header becomes the one being edited, so Agregar attaches its components to it.
        iArticuloProd = cmd.ExecuteScalar()

        cmd = Nothing
        Return True

L0:

        cmd = Nothing
        InsertaArtProd = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error (Insertar Rel_SeMttoTaller)")
        Exit Function

    End Function
    ''' <summary>
    ''' Deletes one ServicioMttoTaller row by its trimmed id; returns True, or False with a message
    ''' on error.
    ''' </summary>
    Private Function EliminaServicio(ByVal id_servicio As String) As Boolean

        On Error GoTo L0

        Dim sSql As String = ""
        Dim cmd As SqlCommand

        sSql += " Delete ServicioMttoTaller    "
        sSql += " Where  id_ServicioMttoTaller     = @id_servicio "

        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@id_servicio", Trim(id_servicio))
        cmd.ExecuteNonQuery()

        Return True

L0:

        cmd = Nothing
        EliminaServicio = False
        MsgBox(Err.Description, , "Error (EliminaServicio)")
        Exit Function

    End Function

    ''' <summary>
    ''' BtnCancelar is True while the pointer is over Cancela or Salir and False once it leaves;
    ''' Hover repeats what Enter set.
    ''' </summary>
    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        NetVariables.BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub
    Private Sub CmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The picker is modal, so Glb_Articulo holds the chosen article once ShowDialog returns. The
    ''' name is then looked up, and any error is ignored.
    ''' </summary>
    Private Sub cmdBuscaArtiConsulta_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscaArtiConsulta.Click
        On Error Resume Next
        Call frmSelArticulo.ShowDialog()
        TxtArticulo.Text = Glb_Articulo
        txtNomArticulo.Text = TraeArticulo(TxtArticulo.Text, "")
        TxtArticulo.Focus()

    End Sub
    ''' <summary>
    ''' Leaving the article box looks the name up again and moves focus to the quantity.
    ''' </summary>
    Private Sub TxtArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArticulo.LostFocus
        On Error Resume Next
        txtNomArticulo.Text = TraeArticulo(TxtArticulo.Text, "")
        TxtCantidad.Focus()
    End Sub
    ''' <summary>
    ''' Unlike Cancela, this also empties the component grid and sets the count to 0.
    ''' </summary>
    Private Sub BtnRegresar_Click(sender As System.Object, e As System.EventArgs) Handles BtnRegresar.Click
        Call Reset()
        SSTab.SelectedTab = TabConsulta
        ActivaAcciones()
        DesActivaOpciones()
        GridArticulos.Rows.Clear()
        txtNPartidas.Text = 0
    End Sub
    ''' <summary>
    ''' Needs non-blank article and quantity. It inserts a detail row under iArticuloProd, then
    ''' reloads the components and clears the entry fields. For example, header 15, article A1 and
    ''' quantity 3 give the row (15, A1, 3, user, now).
    ''' </summary>
    Private Sub BtnAgregar_Click(sender As System.Object, e As System.EventArgs) Handles BtnAgregar.Click
        On Error GoTo L0
        If TxtArticulo.Text.Trim.Length <= 0 Then
            MsgBox("No ah seleccionado un articulo", vbExclamation, "Operacion Cancelada")
            Exit Sub
        End If
        If TxtCantidad.Text.Trim.Length <= 0 Then
            MsgBox("No ah asignado ninguna cantidad", vbExclamation, "Operacion Cancelada")
            Exit Sub
        End If
        Dim sSql As String = "Insert into articulos_prod_det (id_artprod,articulo,cantidad,id_usuario,fum) values ("
        sSql = sSql & iArticuloProd & ","
        sSql = sSql & "@articulo,"
        sSql = sSql & "@cantidad,"
        sSql = sSql & "@id_usuario,"
        sSql = sSql & "GETDATE())"
        Dim cmd As SqlCommand = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@articulo", TxtArticulo.Text.Trim)
        ' The quantity is sent as trimmed text, and the server converts it to the column type;
        ' text it cannot convert fails there and goes to L0.
        cmd.Parameters.AddWithValue("@cantidad", TxtCantidad.Text.Trim)
        cmd.Parameters.AddWithValue("@id_usuario", NetVariables.Glb_Usuario)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        Call TraerDetalle(iArticuloProd)
        Call Reset()
        Exit Sub
L0:
        cmd = Nothing
        MsgBox(Err.Description, , "Error ( InsertarDetalle)")
    End Sub
    ''' <summary>
    ''' Takes the current GridArticulos row. The header is found again from the final article in
    ''' TxtIdArticulo, so if Articulos_Prod holds more than one header for that article, the
    ''' subquery returns several rows and the delete ends in L0.
    ''' </summary>
    Private Sub BtnQuitar_Click(sender As System.Object, e As System.EventArgs) Handles BtnQuitar.Click

        On Error GoTo L0

        Dim sSelec As String
        Dim id_item As String
        Dim articulo As String
        id_item = Trim(GridArticulos.Rows(GridArticulos.CurrentCell.RowIndex).Cells("Col_Id_R").Value.ToString())
        articulo = Trim(GridArticulos.Rows(GridArticulos.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString())

        sSelec = " delete from articulos_prod_det where articulo = @articulo and id_artprod = (select id_artprod from Articulos_Prod where Articulo_Final = @articulo_final)"
        Dim cmd = New SqlCommand(sSelec, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@articulo", Trim(id_item))
        cmd.Parameters.AddWithValue("@articulo_final", TxtIdArticulo.Text)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        MsgBox("Registro Eliminado Satisfactoriamente ", MsgBoxStyle.Information, "Atencion")
        Call TraerDetalle(iArticuloProd)
        Exit Sub

L0:
        cmd = Nothing
        MsgBox(Err.Description, , "Error ( Eliminar Registro)")

    End Sub
    Private Sub GridArticulos_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArticulos.CellContentClick
        Dim i As Integer = e.RowIndex

        If GridArticulos.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        ' Clicking a component row overwrites sArticuloProd with the detail row's id and stores
        ' its article in sArticulo.
        sArticuloProd = Trim(GridArticulos.Rows(i).Cells("Col_Id_R").Value.ToString())
        sArticulo = Trim(GridArticulos.Rows(i).Cells("ColArticulo").Value.ToString())
    End Sub
    ''' <summary>
    ''' Clears the entry fields and txtId, then reapplies the enabling that the current mode allows.
    ''' </summary>
    Private Sub btnNvoSeMttoTaller_Click(sender As System.Object, e As System.EventArgs) Handles btnNvoSeMttoTaller.Click
        Call Reset()
        ActivaControles()
        txtId.Clear()
    End Sub
    Private Sub FrameAcciones_Enter(sender As System.Object, e As System.EventArgs) Handles FrameAcciones.Enter
    End Sub

    Private Sub CmdArticuloFiltro_Click(sender As System.Object, e As System.EventArgs) Handles CmdArticuloFiltro.Click
        'SELECCIONA ARTICULO
        On Error Resume Next
        ' Picks the final article for a new header the same way the component picker does. Errors
        ' are ignored.
        Call frmSelArticulo.ShowDialog()
        TxtArticuloFiltro.Text = Glb_Articulo

        TxtArticuloNombreFiltro.Text = TraeArticulo(TxtArticuloFiltro.Text, "")

        TxtArticuloFiltro.Focus()
    End Sub

    ''' <summary>
    ''' InsertaArtProd's result is not checked, so the list reloads and the fields clear even when
    ''' the insert failed. On success iArticuloProd holds the new header id.
    ''' </summary>
    Private Sub CmdAgregarArtProd_Click(sender As Object, e As EventArgs) Handles CmdAgregarArtProd.Click
        InsertaArtProd()
        RellenaGrid()
        TxtArticuloFiltro.Clear()
        TxtArticuloNombreFiltro.Clear()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

        ' An empty grid is refused. Otherwise the ids of the current row are kept for the later
        ' buttons.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        Else
            sArticuloProd = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("articulofinal").Value.ToString())
            ' Selecting a row stores its ids.
            iArticuloProd = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("id_artprod").Value.ToString())
        End If

    End Sub
End Class
