''' <summary>
''' The dsAlmacen tables of the delivery-order reports: the printed delivery order
''' (ALM_SP_ImprimeOrdenReparto) and the list of printed documents handed over between invoicing
''' and the warehouse (ALM_SP_Imprime_Rel_Doc_Alm_Fact).
''' </summary>
Partial Public Class dsAlmacen

    ''' <summary>
    ''' The columns are typed: Fecha and FechaFactura take dates, Km_Salida, Km_Regreso and Total
    ''' take decimals, and Renglones takes an integer. A value that cannot be converted to the
    ''' column's type throws when it is assigned.
    ''' </summary>
    Public Class dtOrdenRepartoDataTable
        Inherits DataTable

        Public Sub New()
            ' The table name is set here rather than through the base constructor. It is the name
            ' used to find the table in a DataSet's Tables collection.
            TableName = "dtOrdenReparto"
            Columns.Add("Orden", GetType(String))
            Columns.Add("Tipo", GetType(String))
            Columns.Add("Fecha", GetType(Date))
            Columns.Add("Id_Sucursal", GetType(String))
            Columns.Add("Id_Repartidor", GetType(String))
            Columns.Add("Repartidor", GetType(String))
            Columns.Add("Id_Vehiculo", GetType(String))
            Columns.Add("Vehiculo", GetType(String))
            Columns.Add("Km_Salida", GetType(Decimal))
            Columns.Add("Km_Regreso", GetType(Decimal))
            Columns.Add("Estatus", GetType(String))
            Columns.Add("Movimiento", GetType(String))
            Columns.Add("FechaFactura", GetType(Date))
            Columns.Add("Id_Cliente", GetType(String))
            Columns.Add("Cliente", GetType(String))
            Columns.Add("Domicilio", GetType(String))
            Columns.Add("Serie", GetType(String))
            Columns.Add("Folio", GetType(String))
            Columns.Add("UUID", GetType(String))
            Columns.Add("Renglones", GetType(Integer))
            Columns.Add("Total", GetType(Decimal))
        End Sub
    End Class

    ''' <summary>
    ''' Recibido and Enviado hold dates and Total a decimal. No column forbids DBNull, so a document
    ''' that has not yet been received or sent can keep those dates empty.
    ''' </summary>
    Public Class dtRel_Doc_Fac_AlmDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "dtRel_Doc_Fac_Alm"
            Columns.Add("Id_Sucursal", GetType(String))
            Columns.Add("Movimiento", GetType(String))
            Columns.Add("Fecha", GetType(Date))
            Columns.Add("Serie", GetType(String))
            Columns.Add("Folio", GetType(String))
            Columns.Add("Id_Cliente", GetType(String))
            Columns.Add("Cliente", GetType(String))
            Columns.Add("Total", GetType(Decimal))
            Columns.Add("Recibido", GetType(Date))
            Columns.Add("Enviado", GetType(Date))
            Columns.Add("Id_Usuario", GetType(String))
        End Sub
    End Class

End Class
