Partial Class FrmSLAReporte

    ''' <summary>
    ''' A double-click on an invoice of the detail opens its fill-rate modal (Frm_ModalFillSLA,
    ''' which needs the invoice's movement and has no other opener).
    ''' </summary>
    Private Sub Dgv_Detalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv_Detalle.CellDoubleClick
        If e.RowIndex < 0 OrElse Not Dgv_Detalle.Columns.Contains("Movimiento") Then Exit Sub
        Dim Modal As New Frm_ModalFillSLA
        Modal.movimiento = Convert.ToString(Dgv_Detalle.Rows(e.RowIndex).Cells("Movimiento").Value)
        Modal.ShowDialog()
        Modal.Dispose()
    End Sub

End Class
