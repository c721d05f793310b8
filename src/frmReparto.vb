Imports calvaTix.Framework
Imports calvaTix.RegistroReparto.Reporte

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReparto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the same assembly reach these columns, and lets methods
    ''' with a Handles clause on a field attach to it. When such a field is given a new column,
    ''' those handlers are detached from the old one and attached to the new one. Until a column is
    ''' assigned, the field is Nothing, so reading its properties earlier raises
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents DgvZonasRepartoTotalUnidades As DataGridViewTextBoxColumn
    Friend WithEvents DgvZonasDistanciaRecorrida As DataGridViewTextBoxColumn
    Friend WithEvents DgvZonasRepartoCosto As DataGridViewTextBoxColumn
    Friend WithEvents DgvZonasRepartoCostoPorUnidad As DataGridViewTextBoxColumn
    Friend WithEvents DgvZonasCostoPorKm As DataGridViewTextBoxColumn
    Friend WithEvents DgvZonasCostoSueldo As DataGridViewTextBoxColumn
    Friend WithEvents DgvZonasCostoGasolina As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This group shares the DgvEntregasSuc prefix, which differs from the DgvSuc prefix used a few
    ''' fields below. Code that finds columns by field name has to use each prefix exactly as
    ''' written.
    ''' </summary>
    Friend WithEvents DgvEntregasSucSucursal As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregasSucEagle As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregasSucLincoln As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregasSucTotalUnidades As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregasSucCosto As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregasSucCostoPorUnidad As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These four fields use the prefix DgvSuc, not DgvEntregasSuc. Renaming either group breaks
    ''' every Handles clause and every statement that names the old field, and the compiler reports
    ''' each of them.
    ''' </summary>
    Friend WithEvents DgvSucTotalDistancia As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucCostoPorKm As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucCostoSueldo As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucCostoGasolina As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each DataGridViewTextBoxColumn shows a cell value as formatted text and edits it through a
    ''' TextBox. A date-time or price value in this group appears as text unless the column's cell
    ''' style sets a format.
    ''' </summary>
    Friend WithEvents DgvFacturasIdSalida As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasRenglonMovto As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasEmpresa As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasFechaHoraFacturacion As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasConcepto As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasPrecio As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasVendedor As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasCliente As DataGridViewTextBoxColumn
    Friend WithEvents DgvFacturasDomicilio As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The DgvArticulos fields follow the same rules as the other groups. Each is a separate column
    ''' object, so changing one column's width or format leaves the others as they are.
    ''' </summary>
    Friend WithEvents DgvArticulosEmpresa As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosRenglon As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosSKU As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosArticulo As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosUnidad As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosCantidadProgramada As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosCantidadTotal As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosUnidadOperacion As DataGridViewTextBoxColumn
    Friend WithEvents DgvArticulosTotalUnidades As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The DgvDetalle group is the largest set of columns. Like every field above it, each one
    ''' stays Nothing until it is assigned, and only then can its header, width or data binding be
    ''' set.
    ''' </summary>
    Friend WithEvents DgvDetalleIdSalida As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleIdZona As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleZona As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleNombreSucursal As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleFechaSalida As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleHoraSalida As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleFechaLlegada As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleHoraLlegada As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleUnidadesEagle As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleUnidadesLincoln As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleKmPrevio As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleKmRegreso As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleDistancia As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetallePlacas As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleRendimientoKmLitros As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleDineroLitro As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleRepartidor As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleSueldo As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleCostoTotal As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleAproxGasolina As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleCostoSueldoSalida As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleOtrosGastos As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level declares a Private field. All three tables are Nothing until something
    ''' assigns them, so any reader that can run before a load has to test for Nothing first.
    ''' </summary>
    Dim dtRegiones As DataTable
    Dim dtZonas As DataTable
    Dim dtSucursales As DataTable

    ''' <summary>
    ''' Nothing until assigned. Members called through it before assignment raise
    ''' NullReferenceException.
    ''' </summary>
    Private _conexiones As RegistroRepartoConexiones

End Class
