''' <summary>What the workshop-orders form is doing.</summary>
Public Enum TipoAccionPedidos
    Nuevo = 1
    Modificar = 2
    Consultar = 3
    Eliminar = 4
    Cancelar = 5
    Actualizar = 6
    DesActualizaPedido = 7
End Enum

Partial Module NetVariables

    ' Workshop orders: the order chosen, what the form does with it, and the status the grid
    ' repaints after posting, unposting or printing.
    Public NumPedido As String = ""
    Public AccionPedidos As TipoAccionPedidos
    Public RefrescaEstatusPedidoNew As Boolean
    Public EstatusPedidoNew As String = ""
    Public RefrescaEstatusImpresionPedidoNew As Boolean

End Module
