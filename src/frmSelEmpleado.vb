Imports System.Data.SqlClient

''' <summary>
''' Employee picker: the company's active employees (of the branch in txtSucursal when the caller
''' sets it); Aceptar sets iId_EmpleadoSel, sNombreEmpleadoSel and sClave_EmpleadoSel.
''' </summary>
Public Class frmSelEmpleado

    ''' <summary>
    ''' Load clears the three selection globals before filling the grid, so a caller that reads them
    ''' after the form closes gets 0 and "" unless Aceptar ran.
    ''' </summary>
    Private Sub frmSelEmpleado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        iId_EmpleadoSel = 0
        sNombreEmpleadoSel = ""
        sClave_EmpleadoSel = ""
        RellenaGrid()
        txtFiltro.Focus()
    End Sub

    Public Sub RellenaGrid()
        ' The filter is wrapped in % on both sides, so an empty filter becomes LIKE '%%' and lists
        ' every active employee with a non-null name.
        Dim Sql = "SELECT Id_Empleado, s_Empleado AS Clave, Nombre, Id_Sucursal, Puesto FROM Nom_Empleados " &
                  "WHERE Id_Empresa = @Empresa AND Estatus = 'ACTIVO' AND Nombre LIKE '%' + @Filtro + '%'"
        ' The branch condition is added only when txtSucursal holds non-blank text; @Sucursal is
        ' still added below either way and goes unused when the clause is absent.
        If Trim(txtSucursal.Text) <> "" Then Sql &= " AND Id_Sucursal = @Sucursal"
        Dim Dt As New DataTable
        Using cmd As New SqlCommand(Sql & " ORDER BY Nombre", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
            cmd.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
            cmd.Parameters.AddWithValue("@Sucursal", Trim(txtSucursal.Text))
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Grid.DataSource = Dt
    End Sub

    Private Sub Filtros_TextChanged(sender As Object, e As EventArgs) Handles txtFiltro.TextChanged, txtSucursal.TextChanged
        ' This skips the query while the form is hidden, for example when the caller sets
        ' txtSucursal before showing it; Load then runs the one query.
        If Visible Then RellenaGrid()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        iId_EmpleadoSel = CInt(Grid.CurrentRow.Cells("Id_Empleado").Value)
        sNombreEmpleadoSel = Trim(Grid.CurrentRow.Cells("Nombre").Value.ToString)
        sClave_EmpleadoSel = Trim(Grid.CurrentRow.Cells("Clave").Value.ToString)
        Close()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' RowIndex is -1 for a double-click on the column header, which does not select anything.
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        iId_EmpleadoSel = 0
        sNombreEmpleadoSel = ""
        sClave_EmpleadoSel = ""
        Close()
    End Sub

    Private Sub frmSelEmpleado_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Both boxes are emptied so the next opening starts unfiltered; a caller that wants a
        ' branch must set txtSucursal again each time.
        txtSucursal.Text = ""
        txtFiltro.Text = ""
    End Sub

End Class
