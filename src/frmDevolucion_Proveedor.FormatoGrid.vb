' Sets the display format of the returns grid and defines the column schema of the in-memory
' detail table used for a supplier return. FormateaGrid looks up Grid columns by name, so those
' columns must already exist when it runs. CrearDtDetalleArticulos adds columns to
' dtDetalleDevolucion, which is declared in another part of this partial class. Most amounts are
' stored twice on the same row, once with the RecPed suffix and once with the DevPro suffix.
Imports System.Data.SqlClient
Imports calvaTix.clases.DevolucionProveedor
Imports calvaTix.clases.Conexion
Imports calvaTix.clases.Parametros
Imports calvaTix.clases.Proveedores
Imports calvaTix.clases.SolicitudesCompras
Imports calvaTix.clases.Complemento

Imports calvaTix.clases.Usuarios

Partial Public Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form

    Private WithEvents BtnActualizar As System.Windows.Forms.Button
    Private WithEvents CmdReporteResumido As System.Windows.Forms.Button
    Private WithEvents BtnExportarAExcel As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label

    'Aplicar formato a la grilla de devoluciones 


    Private Sub FormateaGrid()

        ' The string indexer of the column collection returns Nothing for an unknown name, so
        ' renaming a grid column without updating it here makes the style access throw.
        With Grid

            .Columns("ColTipoMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColTipoGenera").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColProveedor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Numeric columns are right-aligned so their digits line up, while codes, dates and
            ' status values are centered.
            .Columns("ColCantidadArt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The font is set on the grid-wide default style, and the per-column styles above only
            ' change alignment, so every column still inherits this font.
            .DefaultCellStyle.Font = New Font("Arial", 8.25F, FontStyle.Regular)

        End With
    End Sub

    ''' <summary>
    ''' Columns.Add throws if a column with the same name already exists, so this must run only once
    ''' for each instance of dtDetalleDevolucion.
    ''' </summary>
    Sub CrearDtDetalleArticulos()

        '** Creo el datatable temporal de la devolucion 
        dtDetalleDevolucion.Columns.Add("MovimientoRecPed", GetType(String))
        dtDetalleDevolucion.Columns.Add("MovimientoDevPro", GetType(String))
        dtDetalleDevolucion.Columns.Add("articulo", GetType(String))
        ' The row number is typed as Integer, while every quantity and amount column below is
        ' typed as Double.
        dtDetalleDevolucion.Columns.Add("renglon", GetType(Integer))

        dtDetalleDevolucion.Columns.Add("Descripcion", GetType(String))
        dtDetalleDevolucion.Columns.Add("unidadvta", GetType(String))
        dtDetalleDevolucion.Columns.Add("CantRecPed", GetType(Double))
        dtDetalleDevolucion.Columns.Add("CantDevPro", GetType(Double))
        dtDetalleDevolucion.Columns.Add("Costo", GetType(Double))

        'impuesto va dividido en impuestoRecPed y impuestoDevPro
        dtDetalleDevolucion.Columns.Add("iva", GetType(Double))
        dtDetalleDevolucion.Columns.Add("impuestoRecPed", GetType(Double))
        dtDetalleDevolucion.Columns.Add("impuestoDevPro", GetType(Double))

        ' Porcdscto and iva are kept as one value per row, while the amounts after them are split
        ' into RecPed and DevPro columns.
        dtDetalleDevolucion.Columns.Add("Porcdscto", GetType(Double))
        'descuento va dividido en dsctoRecPed y dsctoDevPro
        dtDetalleDevolucion.Columns.Add("dsctoRecPed", GetType(Double))
        dtDetalleDevolucion.Columns.Add("dsctoDevPro", GetType(Double))

        dtDetalleDevolucion.Columns.Add("importeRecPed", GetType(Double))
        dtDetalleDevolucion.Columns.Add("ImporteDevPro", GetType(Double))

        'subtotal va dividido en subtotalRecPed y subtotalDevPro
        dtDetalleDevolucion.Columns.Add("subtotalRecPed", GetType(Double))
        dtDetalleDevolucion.Columns.Add("subtotalDevPro", GetType(Double))

    End Sub

End Class
