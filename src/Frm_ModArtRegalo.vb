Public Class Frm_ModArtRegalo

    Dim _consultasArticulosRegalo As New ClaseRegaloArticulosGeneral
    Public Factura As String
    Public Articulo As String
    Public NomArticulo As String

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Me.Close()
    End Sub

    Private Sub Frm_ModArtRegalo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFactura.Text = Factura
        txtArticulo.Text = Articulo
        TxtNomArticulo.Text = NomArticulo
        Consulta()
        ' If Consulta found nothing or failed, txtCantidad stays empty and the form is already
        ' closing, so the spinner limit is skipped.
        If String.IsNullOrEmpty(txtCantidad.Text) Then Return
        ' Caps the delivered amount at the total, so the pending amount cannot go below zero.
        NupEntregado.Maximum = CInt(txtCantidad.Text)
    End Sub

    Private Sub Consulta()
        Try
            ' @opc 1 is the read call, so the quantity and user parameters carry only zeros or
            ' empty values.
            Dim parametros = New Dictionary(Of String, Object) From {
            {"nameProcedure", "alm.Articulos_regalo_abc_cambio"},
            {"@opc", 1},
            {"@Factura", Factura},
            {"@Articulo", Articulo},
            {"@CanPendiente", 0},
            {"@CanEntregada", 0},
            {"@idUsuario", ""},
            {"@FechaFum", Date.Now},
            {"@iError", 0},
            {"@msg", ""}
            }

            Dim resultado = _consultasArticulosRegalo.GetConsultaSP(parametros)
            If resultado IsNot Nothing AndAlso resultado.Rows.Count > 0 Then
                ' Columns 0, 1 and 2 of the first row are taken as total, pending and delivered,
                ' each converted through Integer.
                txtCantidad.Text = CStr(CInt(resultado.Rows(0)(0).ToString))
                txtPendiente.Text = CStr(CInt(resultado.Rows(0)(1).ToString))
                NupEntregado.Value = CInt(resultado.Rows(0)(2).ToString)
            Else
                MsgBox("Error en la consulta, artículo no encontrado")
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
            Me.Close()
        End Try


    End Sub

    Private Sub NupEntregado_ValueChanged(sender As Object, e As EventArgs) Handles NupEntregado.ValueChanged
        ' Pending is the total minus delivered: a total of 10 with 4 delivered shows 6.
        txtPendiente.Text = CStr(CInt(txtCantidad.Text) - NupEntregado.Value)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Try
            Dim parametros = New Dictionary(Of String, Object) From {
            {"nameProcedure", "alm.Articulos_regalo_abc_cambio"},
            {"@opc", 2},
            {"@Factura", Factura},
            {"@Articulo", Articulo},
            {"@CanPendiente", CInt(txtPendiente.Text)},
            {"@CanEntregada", NupEntregado.Value},
            {"@idUsuario", NetVariables.Glb_Usuario},
            {"@FechaFum", Date.Now},
            {"@iError", 0},
            {"@msg", ""}
            }

            Dim resultado = _consultasArticulosRegalo.GetConsultaSP(parametros)
            MsgBox("Cantidades actualizadas.")
            ' The form closes after the update whether or not the call raised an error.
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
            Me.Close()
        End Try


    End Sub
End Class
