Imports System.Windows.Forms

' Stored-procedure runners of the dashboards, purchasing and inventory-level forms.
' They share consultasGenericas_transito's GetConsultaSP(Dictionary) contract, so they
' inherit it; each adds the Excel export its forms call, handed on to Conexiones.Exporta_a_Excel.

''' <summary>Runner of the service (fill rate, OTIF, SLA) procedures.</summary>
Public Class FrmClaseFillRate
    Inherits consultasGenericas_transito

    ''' <summary>Writes the grid's visible columns to an .xlsx workbook the user picks.</summary>
    Public Sub ExportarGridAExcelConFormaTabla(ByVal Grid As DataGridView)
        Exporta_a_Excel(Grid)
    End Sub

    ''' <summary>Writes a whole result (every column) to an .xlsx workbook the user picks.</summary>
    Public Sub Exporta_a_Excel_deDT(ByVal Datos As DataTable)
        If Datos Is Nothing Then Exit Sub
        Using Grid As New DataGridView With {.AllowUserToAddRows = False}
            Using f As New Form
                f.Controls.Add(Grid)
                Dim h = f.Handle
                Grid.DataSource = Datos
                Exporta_a_Excel(Grid)
            End Using
        End Using
    End Sub
End Class

''' <summary>Runner of the purchasing-management procedures.</summary>
Public Class consultasGeneralesGestionCompras
    Inherits consultasGenericas_transito

    ''' <summary>Writes the grid's visible columns to an .xlsx workbook the user picks.</summary>
    Public Sub ExportarGridAExcelConFormaTablav2(ByVal Grid As DataGridView)
        Exporta_a_Excel(Grid)
    End Sub
End Class

''' <summary>Runner of the inventory-level (minimum, objective, SKU parameters) procedures.</summary>
Public Class GeneralNivelesInventario
    Inherits consultasGenericas_transito

    ''' <summary>Writes the grid's visible columns to an .xlsx workbook the user picks.</summary>
    Public Sub ExportarGridAExcelConFormaTabla(ByVal Grid As DataGridView)
        Exporta_a_Excel(Grid)
    End Sub
End Class
