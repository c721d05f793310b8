''' <summary>
''' The warehouse's typed DataSet: each report table is a nested DataTable/DataRow class, added
''' as Partial Class dsAlmacen in its own file (dsAlmacen.&lt;Table&gt;.vb).
''' </summary>
Partial Public Class dsAlmacen
    Inherits Global.System.Data.DataSet

    Public Sub New()
        DataSetName = "dsAlmacen"
    End Sub

End Class
