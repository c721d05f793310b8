' dsAlmacen tables of the stock reports and kardex.
Partial Public Class dsAlmacen

    ''' <summary>Kardex rows of one article as the kardex forms write them for the report.</summary>
    Public Class rptKardexArticulosDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("rptKardexArticulos")
            For Each c In {"Id_Empresa", "Id_Sucursal", "Fecha", "Articulo", "Nombre", "Tipo", "Folio",
                           "Entrada", "Salida", "Existencia", "Costo", "Debe", "Haber", "Saldo"}
                Columns.Add(c, GetType(String))
            Next
        End Sub
    End Class

End Class
