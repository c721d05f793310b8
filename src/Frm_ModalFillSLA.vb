''' <summary>
''' Shows the invoice detail for one movement. Load calls Consulta, which runs vtas.Reporte_modal
''' with the public movimiento field. It fills header text boxes from the first returned row and
''' binds all the rows to a grid. movimiento must be set before the form is shown.
''' </summary>
Public Class Frm_ModalFillSLA

    Private _consultasFillRate As New FrmClaseFillRate
    Public movimiento As String

    Private Sub Frm_ModalFillSLA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Consulta()

    End Sub


    Private Sub Consulta()
        Dim parametros As Dictionary(Of String, Object)

        Try


            Dim sucursal As String, factura As String, idCliente As String, cliente As String

            parametros = New Dictionary(Of String, Object)
            parametros.Add("nameProcedure", "vtas.Reporte_modal")
            parametros.Add("@Movimiento", movimiento)
            parametros.Add("@iError", 0)
            parametros.Add("@msg", "")

            Dim dt As DataTable = _consultasFillRate.GetConsultaSP(parametros)

            If dt.Rows.Count > 0 Then

                ' Header values are read by position from row 0: column 1 is the branch, 2 the
                ' invoice, 5 the client id and 6 the client name. This depends on the procedure's
                ' column order.
                sucursal = dt.Rows(0).Item(1).ToString
                factura = dt.Rows(0).Item(2).ToString
                idCliente = dt.Rows(0).Item(5).ToString
                cliente = dt.Rows(0).Item(6).ToString


                txtFactura.Text = factura
                txtSucursal.Text = sucursal
                txtIdCliente.Text = idCliente
                txtCliente.Text = cliente
                dgv_Detalle.DataSource = dt

                ' Columns 1, 2, 5 and 6 repeat what the text boxes already show, so they are
                ' hidden along with column 0.
                dgv_Detalle.Columns(0).Visible = False
                dgv_Detalle.Columns(1).Visible = False
                dgv_Detalle.Columns(2).Visible = False
                dgv_Detalle.Columns(5).Visible = False
                dgv_Detalle.Columns(6).Visible = False

            Else
                ' With no rows, the text boxes and the grid keep their previous contents.
                MsgBox("No se encontro el detalle de la factura")
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try

    End Sub

End Class
