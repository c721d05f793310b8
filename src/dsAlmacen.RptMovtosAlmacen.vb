Partial Public Class dsAlmacen

    ''' <summary>
    ''' The lines of an inventory movement for its printed report (transfers, receipts,
    ''' adjustments, returns, exits, daily movements). The same table stands in
    ''' dsControlTaldedex.MovtosYCasos.Designer.vb.
    ''' </summary>
    Public Class RptMovtosAlmacenDataTable
        Inherits Global.System.Data.TypedTableBase(Of RptMovtosAlmacenRow)

        ''' <summary>
        ''' Builds 17 columns from name/type pairs. Renglon is a string, so it sorts as text ("10"
        ''' before "2"). The amounts are Decimal except Importe, which is Double.
        ''' </summary>
        Public Sub New()
            TableName = "RptMovtosAlmacen"
            For Each c In New(String, Type)() {("TipoMovto", GetType(String)), ("Movimiento", GetType(String)), ("Renglon", GetType(String)),
                                               ("Articulo", GetType(String)), ("Division", GetType(String)), ("Depto", GetType(String)),
                                               ("Familia", GetType(String)), ("Descripcion", GetType(String)), ("UnidadVta", GetType(String)),
                                               ("Pedida", GetType(Decimal)), ("Costo", GetType(Decimal)), ("SubTotal", GetType(Decimal)),
                                               ("Descuento", GetType(Decimal)), ("ImpIva", GetType(Decimal)), ("Importe", GetType(Double)),
                                               ("Iva", GetType(Decimal)), ("PorcDescuento", GetType(Decimal))}
                ' Item1 is the column name and Item2 its type. A name repeated in the list would
                ' make Columns.Add throw.
                Columns.Add(c.Item1, c.Item2)
            Next
            ' Caption changes only the header shown to users. The column is still named
            ' "Movimiento", so Columns("Movimiento"), MovimientoColumn and the row property still
            ' find it.
            Columns("Movimiento").Caption = "Cve_Movimiento"
            ' With MaxLength at 20, storing a longer string in this column throws instead of
            ' truncating it.
            Columns("Movimiento").MaxLength = 20
        End Sub

        ''' <summary>
        ''' Looks the column up by name on each call, so it returns the column of whichever table
        ''' instance is asked, clones included.
        ''' </summary>
        Public ReadOnly Property TipoMovtoColumn As DataColumn
            Get
                Return Columns("TipoMovto")
            End Get
        End Property

        Public ReadOnly Property MovimientoColumn As DataColumn
            Get
                Return Columns("Movimiento")
            End Get
        End Property

        Public ReadOnly Property ArticuloColumn As DataColumn
            Get
                Return Columns("Articulo")
            End Get
        End Property

        ''' <summary>
        ''' Counts the same rows as Rows.Count, including rows marked Deleted until changes are
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast cannot fail for rows this table made, because NewRowFromBuilder always builds
        ''' RptMovtosAlmacenRow. An index outside 0 to Count - 1 throws from Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As RptMovtosAlmacenRow
            Get
                Return CType(Rows(index), RptMovtosAlmacenRow)
            End Get
        End Property

        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder. The row takes the table's columns but
        ''' is not in Rows until AddRptMovtosAlmacenRow adds it.
        ''' </summary>
        Public Function NewRptMovtosAlmacenRow() As RptMovtosAlmacenRow
            Return CType(NewRow(), RptMovtosAlmacenRow)
        End Function

        ''' <summary>
        ''' Rows.Add throws if the row already belongs to a table, so the same row cannot be added
        ''' twice.
        ''' </summary>
        Public Sub AddRptMovtosAlmacenRow(ByVal row As RptMovtosAlmacenRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Called when the table is cloned or copied, so Clone and Copy return this typed class
        ''' instead of a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New RptMovtosAlmacenDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New RptMovtosAlmacenRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class to use when it creates row arrays, so those arrays
        ''' are typed too.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(RptMovtosAlmacenRow)
        End Function
    End Class

    Public Class RptMovtosAlmacenRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Reading gives "" for DBNull, because DBNull's ToString is empty, so an unset type and an
        ''' empty one look the same. The Movimiento and Articulo properties below follow the same
        ''' rule.
        ''' </summary>
        Public Property TipoMovto As String
            Get
                Return Me("TipoMovto").ToString
            End Get
            Set(value As String)
                Me("TipoMovto") = value
            End Set
        End Property

        Public Property Movimiento As String
            Get
                Return Me("Movimiento").ToString
            End Get
            Set(value As String)
                Me("Movimiento") = value
            End Set
        End Property

        Public Property Articulo As String
            Get
                Return Me("Articulo").ToString
            End Get
            Set(value As String)
                Me("Articulo") = value
            End Set
        End Property
    End Class

End Class
