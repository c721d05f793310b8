Namespace RegistroReparto.Factura
    ''' <summary>Delivery configuration of one invoice of an optimisation request.</summary>
    Public Class FacturaRepartoConfiguracion
        Public Property IdSolicitud As String = String.Empty
        Public Property Entrega As Integer
        Public Property Movimiento As String = String.Empty
        Public Property NombreCliente As String = String.Empty
        Public Property Direccion As String = String.Empty
        ''' <summary>Unloading time at the customer, minutes.</summary>
        Public Property Service As Integer
        ''' <summary>Loading time at the warehouse, minutes.</summary>
        Public Property Setup As Integer
        Public Property EsEntregaParcial As Boolean
        Public Property Necesidades As List(Of Configuracion.Skill) = New List(Of Configuracion.Skill)
        Public Property Articulos As List(Of EntregaParcial) = New List(Of EntregaParcial)
    End Class

    ''' <summary>One item of an invoice and the quantity scheduled for this delivery.</summary>
    Public Class EntregaParcial
        Public Property IdMovimiento As String = String.Empty
        Public Property RenglonArticulo As Integer
        Public Property Articulo As String = String.Empty
        Public Property Nombre As String = String.Empty
        Public Property CantidadDisponible As Decimal
        Public Property Unidad As String = String.Empty
        Public Property CantidadProgramada As Decimal
    End Class
End Namespace
