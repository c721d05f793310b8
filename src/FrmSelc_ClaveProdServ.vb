''' <summary>
''' Searches the sat.c_ClaveProdServ table by key and description, lists the matches in Grid, and
''' passes the chosen key and description back through the shared NetVariables globals. Loading
''' formats the grid and clears those globals, and the refresh button runs the query. Clicking or
''' entering a cell copies that row's values into the globals. Double-click, Enter or the accept
''' button then close the form, storing 0 when nothing was chosen, while cancel clears the globals
''' before closing.
''' </summary>
Public Class FrmSelc_ClaveProdServ

    ''' <summary>
    ''' Clears both shared globals, the inputs and the grid, so a reopened form starts with no
    ''' selection carried over.
    ''' </summary>
    Public Sub Limpiar()

        NetVariables.Glb_c_ClaveProdServ = ""
        NetVariables.Glb_c_ClaveDescipcion = ""
        txtClave.Text = ""
        txtFiltro.Text = ""
        Grid.Rows.Clear()


    End Sub
    Private Sub FrmSelc_ClaveProdServ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        Limpiar()
    End Sub
    Private Sub FrmSelArtTaldedex_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' The grid fills the height the options frame leaves, less a 40-pixel margin: a 600-high
        ' form with a 100-high frame gives a 460-high grid. On Error Resume Next skips any error
        ' raised by the assignment.
        On Error Resume Next
        Grid.Height = Me.Height - (FrameOpciones.Height) - 40
    End Sub
    Private Sub FormateaGrid()

        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Sub RellenaGrid()
        Dim Sql As String

        ' Coalesce turns null validity dates into empty strings, so Trim below never receives a
        ' database null.
        Sql = "Select a.c_ClaveProdServ, a.Descripcion,Coalesce(a.FecIniVigencia,'') as FecIniVigencia,Coalesce(a.FecFinVigencia,'') as FecFinVigencia,a.Incluir_IVA,a.Incluir_IEPS, a.Version "

        Sql = Sql & " From sat.c_ClaveProdServ A  "
        Sql = Sql & " Where A.c_ClaveProdServ <>'' "


        Dim Filtro As String = ""

        ' Each condition is added only for non-blank input, and the parameters below are added
        ' under the same tests, so the SQL never names a parameter that was not supplied.
        If txtClave.Text.Trim <> "" Then
            Filtro = Filtro & " AND a.c_ClaveProdServ Like @Clave"
        End If


        If txtFiltro.Text.Trim <> "" Then
            Filtro = Filtro & " And a.descripcion  like @Descripcion"
        End If

        Sql = Sql & Filtro & " Order By a.c_ClaveProdServ Asc "



        Dim Cont As Integer
        Grid.Rows.Clear()

        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()



        Barra.Maximum = 100
        Barra.Value = 0

        Dim Cmd As New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer())
        Dim RsGrid As SqlClient.SqlDataReader

        If txtClave.Text.Trim <> "" Then
            ' Wraps the trimmed input in wildcards, so typing 501 matches any key containing 501.
            Cmd.Parameters.AddWithValue("@Clave", "%" & Trim(txtClave.Text) & "%")
        End If

        If txtFiltro.Text.Trim <> "" Then
            Cmd.Parameters.AddWithValue("@Descripcion", "%" & Trim(txtFiltro.Text) & "%")
        End If

        RsGrid = Cmd.ExecuteReader

        If RsGrid.HasRows Then

            Me.Cursor = Cursors.WaitCursor

            Do While RsGrid.Read()

                Grid.Rows.Add(Trim(RsGrid!c_ClaveProdServ),
                              Trim(RsGrid!Descripcion),
                              Trim(RsGrid!FecIniVigencia),
                              Trim(RsGrid!FecFinVigencia),
                              Trim(RsGrid!Incluir_IVA),
                              Trim(RsGrid!Incluir_IEPS),
                              Trim(RsGrid!Version))

                Cont = Cont + 1
                Barra.Value = 50

            Loop
        End If

        Barra.Value = 100

        ' Cont counts the rows read and shows the total in the title, for example "12 Articulos
        ' Encontrados". It stays 0 when nothing matched.
        Me.Text = Cont & " Articulos Encontrados"

        Me.Cursor = Cursors.Default

        RsGrid.Close()
        RsGrid = Nothing
        Cmd = Nothing

        Grid.Focus()


    End Sub


    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()

    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick

        Dim rowIndex As Integer = e.RowIndex

        If rowIndex < 0 Then
            ' Maneja el caso en que se hace clic en la cabecera de la columna o en una celda vacía.
            NetVariables.Glb_c_ClaveProdServ = ""
            NetVariables.Glb_c_ClaveDescipcion = ""
            Return
        End If

        ' Obtiene la clave y la descripcion de la fila seleccionada
        NetVariables.Glb_c_ClaveProdServ = Grid.Rows(rowIndex).Cells("ColClave").Value
        NetVariables.Glb_c_ClaveDescipcion = Grid.Rows(rowIndex).Cells("ColDescripcion").Value

    End Sub


    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' si no se selecciono la clave -> NetVariables.Glb_c_ClaveProdServ = 0
        If Len(NetVariables.Glb_c_ClaveProdServ) = 0 Then
            ' An empty selection becomes 0 before closing, so the caller receives a value instead
            ' of an empty key.
            NetVariables.Glb_c_ClaveProdServ = 0
        End If

        Me.Close()

    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' esta función es para que dispare cuando haces Clicke Doble
        cmdAceptar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reuses the click handler, so moving into a cell with the keyboard also updates the selected
    ''' key.
    ''' </summary>
    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' esta función es para que cuando le des Enter en una celda me seleccione la clave del valor a pasar.
        Grid_CellClick(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter in the focused grid accepts the current selection, the same as the accept button.
        If e.KeyCode = Keys.Enter And Grid.Focused Then
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Reset()
        ' Clears the globals, so the caller sees no selection after cancelling.
        Limpiar()
        Me.Close()
    End Sub


End Class
