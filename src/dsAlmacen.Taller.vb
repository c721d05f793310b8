Partial Public Class dsAlmacen

    ''' <summary>The lines of a workshop parts order as the order's report prints them (text, already formatted).</summary>
    Public Class dtPedidosAlmacenDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtPedidosAlmacen")
            For Each Columna In {"Id_Empresa", "Taller", "Almacen", "Movimiento", "Folio", "FechaRecepcion", "Id_Maquinaria", "TipoMaquinaria",
                                 "Marca", "Modelo", "Serie", "Id_Cliente", "Cliente", "DirCliente", "RFC_Cli", "Concepto", "Pedido", "FechaPedido",
                                 "Articulo", "Descripcion", "Cantidad", "Entregada", "Pendiente", "Devuelta", "NombreEmpresa", "CiudadEmpresa",
                                 "DireccionEmpresa", "RFCEmpresa", "TelefonoEmpresa", "Solicita", "Autorizo", "Mecanico", "EsPropia", "TipoPedido",
                                 "Precio", "Impuesto", "Importe", "Autorizacion"}
                Columns.Add(Columna, GetType(String))
            Next
        End Sub
    End Class

End Class
