' Lists one branch's invoices that are still pending delivery in a grid and lets the user pick
' one, returning the choice through shared selFact_ variables. On load, the related-document
' globals are cleared and RellenaGrid fills the grid using the SQL text from EstableceSql. A cell
' click copies that row into the selFact_ variables. Accept or a double-click closes the form only
' once a movement is set, while Cancel blanks the variables first. The query runs on the shared
' Glb_cnnServer connection, filtered by company and by the branch in txtSucursalDefault.
Imports System.Data.SqlClient

Public Class frmSelFacturasPendEntrega

    Private Sub frmSelFacturasPendEntrega_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both related-document globals are emptied on every load, and nothing else in this form
        ' sets them.
        Glb_sCveDocumentoFacturaRel = ""
        Glb_sUUIDRel = ""

        RellenaGrid()

    End Sub

    Private Function EstableceSql() As String
        Dim SQLSTR As String = ""

        SQLSTR = "  Select F.Movimiento, F.fecha,F.Id_Sucursal,F.id_cliente,F.nomfac,F.SerieFiscal,F.folio, F.concepto," & _
                 " F.Id_Cliente, F.NomFac as Cliente," & _
                 " Coalesce((Select C.cfdi_UUID From Cli_edocta C Where C.Cve_Documento =F.movimiento+F.id_cliente ),'') UUID, " & _
                 " F.renglones,F.articulos ,F.subtotal,F.impuesto impuestos,Coalesce(F.impretencion,0) retenciones ,F.total ,F.Id_usuario,F.Fum "

        SQLSTR = SQLSTR + " from facturas F "
        SQLSTR = SQLSTR + " Where F.Id_Empresa=@Id_Empresa"
        SQLSTR = SQLSTR + " and F.id_sucursal =@Id_Sucursal"

        ' Only rows with distribution status PROCESO, no distribution order (null or empty),
        ' iAlmacen=1, iReparto=0, iCliente=0 and delivery type 2 qualify, listed oldest first.
        SQLSTR = SQLSTR + " and  estatus_reparto ='PROCESO'"
        SQLSTR = SQLSTR + " and  Coalesce(OrdenReparto,'') ='' "
        SQLSTR = SQLSTR + " and  F.iAlmacen =1 and F.iReparto=0 and F.iCliente=0 "
        SQLSTR = SQLSTR + " and  F.iTipoEntrega=2"

        SQLSTR = SQLSTR + " order by F.Fecha Asc"

        Return SQLSTR
    End Function

    Public Sub RellenaGrid()
        ' Any error jumps to L0, which restores the cursor, closes an open reader and shows the
        ' message; rows already added stay in the grid.
        On Error GoTo L0

        Dim myCmd As SqlCommand
        Dim myRs As SqlDataReader

        Dim SQLStr As String = ""

        SQLStr = EstableceSql()

        myCmd = New SqlCommand(SQLStr, Glb_cnnServer)
        ' Appending "" turns a Nothing company id into an empty string.
        myCmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa & "")
        myCmd.Parameters.AddWithValue("@Id_Sucursal", txtSucursalDefault.Text.Trim)
        myRs = myCmd.ExecuteReader

        Dim n_Movs As Integer = 0 ' Contador de Documentos Visibles en el Grid

        Cursor = Cursors.WaitCursor

        ' The grid is cleared before reading, so a refresh replaces its rows instead of appending.
        Grid.Rows.Clear()

        If myRs.HasRows Then
            While myRs.Read
                ' Values are added by position, so this order must match the grid's column order.
                ' Grid_CellClick later turns the formatted Total and Renglones text back into
                ' numbers with CDbl and CInt.
                Grid.Rows.Add( _
                                Trim(myRs!Id_Sucursal), Format(myRs!Fecha, "dd/MM/yyyy"), Trim(myRs!Movimiento), Trim(myRs!SerieFiscal), myRs!Folio,
                            Trim(myRs!UUID), Trim(myRs!Id_Cliente), Trim(myRs!Cliente), Trim(myRs!Concepto),
                            FormatCurrency(myRs!Total), FormatCurrency(myRs!Renglones))
                n_Movs += 1
            End While
        End If

        Cursor = Cursors.Default
        ' With three rows, the title reads "<product> (3) Documentos Encontrados ".
        Me.Text = My.Application.Info.ProductName & " (" & n_Movs & ") Documentos Encontrados "

        myRs.Close()
        myRs = Nothing
        myCmd = Nothing
        Exit Sub
L0:
        Cursor = Cursors.Default
        myCmd = Nothing
        If myRs IsNot Nothing AndAlso Not myRs.IsClosed Then myRs.Close()
        myRs = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' selFact_Movimiento is only filled by Grid_CellClick, so until a row is clicked the form
        ' stays open.
        If selFact_Movimiento.ToString.Trim.Length <= 0 Then
            MsgBox("Debes Seleccionar una registro para agregarlo", MsgBoxStyle.Exclamation, "Documento no Especificado")
            Exit Sub
        End If

        Me.Close()

    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        resetVar()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blanks every selFact_ text value and zeroes both numbers; this runs on Cancel and when a
    ''' click finds the grid empty.
    ''' </summary>
    Public Sub resetVar()
        selFact_Movimiento = ""
        selFact_Sucursal = ""
        selFact_Fecha = ""
        selFact_Serie = ""
        selFact_Folio = ""
        selFact_Id_Cli = ""
        selFact_NomCli = ""
        selFact_UUId = ""
        selFact_Concepto = ""
        selFact_Total = 0
        selFact_Renglones = 0
    End Sub

    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count < 1 Then
            resetVar()
            Exit Sub
        End If

        ' Reads the row of the current cell, not e.RowIndex. Cells are found by column name, so
        ' renaming a grid column breaks these lookups.
        selFact_Movimiento = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString)
        selFact_Sucursal = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_Sucursal").Value.ToString)
        selFact_Fecha = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFecha").Value.ToString)
        selFact_Serie = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSerieFiscal").Value.ToString)
        selFact_Folio = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFolio").Value.ToString)
        selFact_Id_Cli = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColId_Cliente").Value.ToString)
        selFact_NomCli = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCliente").Value.ToString)
        selFact_UUId = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColUUID").Value.ToString)
        selFact_Total = CDbl(Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColTotal").Value.ToString))
        selFact_Renglones = CInt(Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColRenglones").Value.ToString))
        selFact_Concepto = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColConcepto").Value.ToString)
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Reuses the Accept logic; the first click of a double-click has already raised CellClick and
    ''' stored the row.
    ''' </summary>
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub
End Class
