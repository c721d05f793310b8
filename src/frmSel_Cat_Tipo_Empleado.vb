''' <summary>
''' A dialog for picking one employee-type record, where the chosen key and employee name are handed
''' back through shared variables. Loading only formats the grid and sets the status combo, so the
''' grid stays empty until the user presses Refresh or Enter in the filter box. RellenaGrid then
''' queries Cat_Tipo_Empleado joined to NomEmployees, narrowed by the filter text, the status and
''' the type box. Clicking a row or moving onto it sets sClave_ca_t_e and sNombreEmpleadoSel. Accept
''' closes the form and keeps those values, while Cancel clears them first. Closing resets the
''' filter controls and empties the grid for the next time the form is shown.
''' </summary>
Public Class frmSel_Cat_Tipo_Empleado

    Private Sub frmSel_Cat_Tipo_Empleado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The filter, status and rows are cleared on every close, so the next showing starts blank
        ' and needs a new search.
        txtFiltro.Text = ""
        cmbEstatus.Text = "TODOS"
        Grid.Rows.Clear()
    End Sub

    Private Sub frmSel_Cat_Tipo_Empleado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        ' The grid is not filled here, so no query runs until the user asks for one.
        cmbEstatus.SelectedIndex = 0
        txtFiltro.Focus()
    End Sub

    Private Sub frmSel_Cat_Tipo_Empleado_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        ' The grid takes the form height minus the options frame and a 40-pixel margin, and any
        ' error raised by this assignment is ignored.
        Grid.Height = (Me.Height - FrameOpciones.Height) - 40
    End Sub

    Private Sub FormateaGrid()
        ' Column 0 holds the record id from the query.
        Grid.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub RellenaGrid()
        Dim i As Integer

        On Error GoTo NotificaError

        Dim Sel_Registros As String = ""

        Sel_Registros = Sel_Registros & " Select"
        Sel_Registros = Sel_Registros & " id,id_ca_t_e Clave,N.Nombre,"
        ' Coalesce turns a missing department or position into an empty string, so the Trim calls
        ' below never receive a database null for these columns.
        Sel_Registros = Sel_Registros & " Coalesce((Select Descripcion from Nomdepartamentos D where D.id_empresa=C.id_empresa and D.Cve_Depto=N.Cve_Depto ),'') as Depto, "
        Sel_Registros = Sel_Registros & " Coalesce((Select puesto from Nompuestos P where P.id_empresa=C.id_empresa and P.id_puesto=N.id_puesto ),'') as Puesto,C.estatus "
        Sel_Registros = Sel_Registros & " from Cat_Tipo_Empleado C "
        Sel_Registros = Sel_Registros & " inner join NomEmpleados N on C.id_Empleado=N.Id_Empleado and C.id_Empresa=N.Id_Empresa "
        Sel_Registros = Sel_Registros & " where C.id_Empresa = @IdEmpresa"
        ' Employee id -1 is always left out of the list.
        Sel_Registros = Sel_Registros & " And N.Id_Empleado <> -1 "
        If Trim(txtFiltro.Text) <> "" Then
            Sel_Registros = Sel_Registros & " And (N.Nombre Like '%' + @Filtro + '%'"
            ' A filter of "12" matches names containing "12" or a key equal to 12, while "Ana"
            ' matches names only.
            If IsNumeric(Trim(txtFiltro.Text)) Then
                Sel_Registros = Sel_Registros & " Or id_ca_t_e = @Filtro"
            End If
            Sel_Registros = Sel_Registros & ")"
        End If
        If Trim(cmbEstatus.Text) <> "TODOS" Then
            Sel_Registros = Sel_Registros & " And C.Estatus = @Estatus "
        End If
        ' The type condition is added only when txtTipo holds non-blank text.
        If Len(Trim(txtTipo.Text)) > 0 Then
            Sel_Registros = Sel_Registros & " And C.tipo = @Tipo "
        End If
        Sel_Registros = Sel_Registros & " Order By id_ca_t_e Asc"

        Grid.Rows.Clear()

        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        Barra.Maximum = 100
        Barra.Value = 0

        Dim rly_Reader As SqlClient.SqlDataReader
        ' All four parameters are always supplied, even those the built text does not reference.
        With New SqlClient.SqlCommand(Sel_Registros, Glb_cnnServer)
            ' An empty string is sent when Glb_Id_Empresa is Nothing.
            .Parameters.AddWithValue("@IdEmpresa", If(Glb_Id_Empresa, ""))
            .Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
            .Parameters.AddWithValue("@Estatus", Trim(cmbEstatus.Text))
            .Parameters.AddWithValue("@Tipo", Trim(txtTipo.Text))
            rly_Reader = .ExecuteReader
            If rly_Reader.HasRows Then
                Me.Cursor = Cursors.WaitCursor
                Do While rly_Reader.Read
                    ' Rows.Add returns the new row's index, which the next line uses to colour
                    ' that row.
                    i = Grid.Rows.Add(rly_Reader.Item("Id"),
                              Trim(rly_Reader.Item("Clave")),
                              Trim(rly_Reader.Item("Nombre")),
                              Trim(rly_Reader.Item("Depto")),
                              Trim(rly_Reader.Item("Puesto")),
                              Trim(rly_Reader.Item("Estatus")))
                    ' Any row whose status is not "NORMAL" is shown in light pink.
                    If Trim(rly_Reader.Item("Estatus")) <> "NORMAL" Then Grid.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ' The bar jumps to 50 on the first row and to 100 after the loop, so it does
                    ' not track progress row by row.
                    Barra.Value = 50
                Loop
            End If
            Barra.Value = 100
            Me.Cursor = Cursors.Default

            rly_Reader.Close()
            rly_Reader = Nothing
        End With
        Grid.Focus()
        Exit Sub

NotificaError:
        ' On any error the reader is closed if it was opened and the cursor is restored before the
        ' message is shown.
        If rly_Reader IsNot Nothing Then rly_Reader.Close()
        rly_Reader = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error (RellenaGrid)")
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count >= 1 Then
            ' Cells 1 and 2 hold Clave and Nombre, so the title reads, for example, "7 - PEREZ
            ' JUAN".
            sClave_ca_t_e = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString)
            Me.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString) & " - " & Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString)
            sNombreEmpleadoSel = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString)
        Else
            sClave_ca_t_e = ""
            sNombreEmpleadoSel = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' With no key selected the name is cleared too, so the caller sees both values empty.
        If Len(sClave_ca_t_e) = 0 Then sNombreEmpleadoSel = ""
        Me.Close()
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' A double-click accepts the current selection exactly like the Accept button.
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Under Mono, Rows.Add(values) enters the new row before its values are set: that row is left alone.
        If Grid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then Exit Sub
        ' Moving onto a cell with the keyboard or by code updates the selection the same way a
        ' click does.
        Grid_CellClick(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts only while the grid itself has focus.
        If e.KeyCode = Keys.Enter And Grid.Focused Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Cancel clears the employee id as well as the key and name, so the caller sees nothing
        ' chosen.
        ResetVar()
        sClave_ca_t_e = ""
        sNombreEmpleadoSel = ""
        Me.Close()
    End Sub

    Sub ResetVar()
        iId_EmpleadoSel = 0
    End Sub

    '**************************************************************************************
    ' Filtro de registros
    '**************************************************************************************
    Private Sub txtFiltro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFiltro.KeyPress
        ' Pressing Enter in the filter box reruns the query with the current filters.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            RellenaGrid()
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
