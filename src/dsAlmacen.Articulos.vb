''' <summary>
''' The typed tables of the article forms in the dsAlmacen data set: the rows the article
''' report (rptArticulos.rpt; dtPedidosAlmacen also carries the workshop order report's columns,
''' FrmPedidosServicioTaller) and the family report (rptFamilias.rpt) are given.
''' </summary>
Partial Public Class dsAlmacen

    Public Class dtPedidosAlmacenDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("dtPedidosAlmacen")
            For Each c In {"Articulo", "Nombre", "Codigo", "Division", "Depto", "UnidadVta", "Marca", "Costo_Compra",
                           "Precio_Venta", "Iva", "Comentarios", "Estatus",
                           "Id_Empresa", "Taller", "Almacen", "Movimiento", "Folio", "FechaRecepcion", "Id_Maquinaria",
                           "TipoMaquinaria", "Modelo", "Serie", "Id_Cliente", "Cliente", "DirCliente", "RFC_Cli", "Concepto",
                           "Pedido", "FechaPedido", "Descripcion", "Cantidad", "Entregada", "Pendiente", "Devuelta",
                           "NombreEmpresa", "CiudadEmpresa", "DireccionEmpresa", "RFCEmpresa", "TelefonoEmpresa", "Solicita",
                           "Autorizacion", "Autorizo", "EsPropia", "Importe", "Impuesto", "Mecanico", "Precio", "TipoPedido"}
                Columns.Add(c, GetType(String))
            Next
        End Sub
    End Class

    Public Class rptFamiliasDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("rptFamilias")
            For Each c In {"Division", "NomDivision", "Depto", "NomDepto", "Familia", "NomFamilia", "Articulos",
                           "Id_CuentaCtb", "NombreCuentaCtb"}
                Columns.Add(c, GetType(String))
            Next
        End Sub
    End Class

End Class
