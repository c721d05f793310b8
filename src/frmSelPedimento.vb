' Lists each Pedimento that has nonzero stock for the current company in a grid and lets the user
' pick one. Load and Refrescar both call RellenaGrid, which runs the query built by EstableceSql
' on the shared connection. A cell click stores the chosen Pedimento in Glb_SelPedimento. Aceptar
' closes only once that value is set, while Cancelar clears it first, so the caller can tell
' whether anything was picked.
Imports System.Data.SqlClient
Public Class frmSelPedimento
    Private Sub frmSelPedimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Rows with zero Existencia are removed before grouping, so a Pedimento whose rows are all
    ''' zero is not listed. The counts are row counts, not distinct values: three rows across two
    ''' sucursales give NumSucursales 3.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String
        Sql = "  Select Pedimento, "
            Sql = Sql & " count(id_sucursal) NumSucursales, "
            Sql = Sql & " count(Articulo) NumArticulos , "
            Sql = Sql & " Sum(Existencia) Existencia "
            Sql = Sql & " From  "
            Sql = Sql & " ExistenciasxPedimento "
            Sql = Sql & " Where Id_Empresa=@Id_Empresa"
            Sql = Sql & " And existencia <>0 "
            Sql = Sql & " Group by Pedimento "
            Sql = Sql & " Order by Pedimento Asc"
        Return Sql
    End Function


    Public Sub RellenaGrid()
        On Error GoTo L0
        Dim sqlTemp As String = ""
        sqlTemp = EstableceSql()
        Dim cmdConsulta As New SqlCommand(sqlTemp, Glb_cnnServer)
        cmdConsulta.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
        Dim rsConsulta As SqlDataReader = cmdConsulta.ExecuteReader
        Dim NumRegs As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first makes a refresh replace the rows rather than append to them.
        Grid.Rows.Clear()
        If rsConsulta.HasRows = True Then
            While rsConsulta.Read
                Grid.Rows.Add(Trim(rsConsulta!Pedimento), FormatNumber(rsConsulta!NumSucursales), FormatNumber(rsConsulta!NumArticulos), FormatNumber(rsConsulta!Existencia))
                NumRegs = NumRegs + 1
            End While
        End If
        Me.Cursor = Cursors.Default

        Me.Text = My.Application.Info.ProductName & " (" & NumRegs & ") Documentos Encontrados "
        rsConsulta.Close()
        rsConsulta = Nothing
        cmdConsulta = Nothing
        Exit Sub
' Rows added before the error stay in the grid.
L0:
        Me.Cursor = Cursors.Default
        cmdConsulta = Nothing
        If Not rsConsulta Is Nothing Then rsConsulta.Close()
        rsConsulta = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Empty means no row was clicked, so the form stays open.
        If Glb_SelPedimento.ToString().Trim.Length <= 0 Then
            MsgBox("Debes Seleccionar una registro ", vbExclamation, "Atencion")
        Else
            Me.Close()
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Clearing before closing tells the caller that nothing was chosen.
        resetVar()
        Me.Close()
    End Sub
    Public Sub resetVar()
        Glb_SelPedimento = ""
    End Sub

    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count < 1 Then
            resetVar()
            Exit Sub
        End If
        ' Stores the trimmed ColPedimento value from the current cell's row in the shared global.
        Glb_SelPedimento = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPedimento").Value.ToString())
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' Reuses Aceptar's check, so the form closes only if a row is already stored.
        cmdAceptar_Click(sender, e)
    End Sub
End Class
