' Provisional stand-ins for pieces that the shared branch (issue 4) and the CFDI / articles parts
' write. Same signatures as their callers use; the lead drops this file at merge.
Imports System.Data.SqlClient

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class FormulaFieldDefinition
        Public Property Text As String = ""
    End Class
    Public Class FormulaFieldDefinitions
        Private ReadOnly campos As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal nombre As String) As FormulaFieldDefinition
            Get
                If Not campos.ContainsKey(nombre) Then campos(nombre) = New FormulaFieldDefinition
                Return campos(nombre)
            End Get
        End Property
    End Class
    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class
    Public Class ReportDocument
        Inherits System.ComponentModel.Component
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public Property FileName As String = ""
        Public Property DataSource As Object
        Public Sub Load(ByVal ruta As String)
            FileName = ruta
        End Sub
        Public Sub SetDataSource(ByVal datos As Object)
            DataSource = datos
        End Sub
    End Class
End Namespace
Namespace Global.CrystalDecisions.Shared
    Public Class ProvisionalMarca
    End Class
End Namespace
Namespace Global.CrystalDecisions.ReportSource
    Public Class ProvisionalMarca
    End Class
End Namespace
Namespace Global.CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits Control
        Public Property ReportSource As Object
    End Class
End Namespace

Public Class FrmReporte
    Inherits Form
    Public Visor As New CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class

Partial Public Class dsAlmacen
    Inherits DataSet

    Public Class RptMovtosAlmacenDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("RptMovtosAlmacen")
            For Each c In {"renglon", "TipoMovto", "Movimiento", "Articulo", "Division", "Depto", "Familia", "UnidadVta", "Descripcion", "Pedida", "Costo", "SubTotal", "Descuento", "ImpIva", "Importe", "Iva", "PorcDescuento"}
                Columns.Add(c)
            Next
        End Sub
    End Class
End Class

' ---- CFDI / Carta Porte helper: members FrmTraspasos calls.
Partial Module Conexiones
    Public Function CFDI_INSERTAR_TRASLADO(ByVal Cliente As String, ByVal Movimiento As String, ByVal Opcion As Integer, ByVal Tipo As String) As Boolean
        Return False
    End Function
    Public Sub CFDI_CREAR_XML_TCP(ByVal Movimiento As String)
    End Sub
End Module
Public Class FrmTrasladoCartaPorte
    Inherits Form
    Public lblMovimiento As New Label, lblTipoCartaPorte As New Label, lblid_cliente As New Label
    Public Movimiento As Boolean
End Class

' ---- shared branch: the supervisor's authorisation, the supplier picker, the policy viewer.
Public Class frmSupervisor
    Inherits Form
End Class
Public Class frmSelProveedor
    Inherits Form
End Class
Public Class frmVerCtbPoliza
    Inherits Form
    Public CmbEmpresa As New ComboBox, TxtPoliza As New TextBox, TxtAccion As New TextBox
End Class

' ---- shared branch: the Excel interop stand-in (stubs/ExcelInterop), reading workbooks through EPPlus.
Namespace Global.Microsoft.Office.Interop.Excel
    Public Class Range
        Friend Celda As OfficeOpenXml.ExcelRange
        Public Property Value As Object
            Get
                Return Celda.Value
            End Get
            Set(v As Object)
                Celda.Value = v
            End Set
        End Property
    End Class
    Public Class Worksheet
        Friend Hoja As OfficeOpenXml.ExcelWorksheet
        Public ReadOnly Property Name As String
            Get
                Return Hoja.Name
            End Get
        End Property
        Public ReadOnly Property Cells(ByVal Renglon As Integer, ByVal Columna As Integer) As Range
            Get
                Return New Range With {.Celda = Hoja.Cells(Renglon, Columna)}
            End Get
        End Property
        Public Sub [Select]()
        End Sub
    End Class
    Public Class Workbook
        Friend Paquete As OfficeOpenXml.ExcelPackage
        Public ReadOnly Property Sheets As List(Of Worksheet)
            Get
                Return Paquete.Workbook.Worksheets.Select(Function(h) New Worksheet With {.Hoja = h}).ToList()
            End Get
        End Property
        Public ReadOnly Property Worksheets(ByVal Nombre As Object) As Worksheet
            Get
                Return New Worksheet With {.Hoja = Paquete.Workbook.Worksheets(CStr(Nombre))}
            End Get
        End Property
        Public Sub Close(Optional ByVal Guardar As Object = Nothing)
            Paquete.Dispose()
        End Sub
    End Class
    Public Class Workbooks
        Public Function Open(ByVal Ruta As String, Optional ByVal A As Object = Nothing, Optional ByVal B As Object = Nothing) As Workbook
            Return New Workbook With {.Paquete = New OfficeOpenXml.ExcelPackage(New System.IO.FileInfo(Ruta))}
        End Function
    End Class
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property ScreenUpdating As Boolean
        Public Sub Quit()
        End Sub
    End Class
End Namespace
