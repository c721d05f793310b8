' Provisional (part Reportes): minimal stand-ins of pieces that the shared branch (issue 4) writes:
' the dsAlmacen DataSet and its RptMovtosAlmacen table. The lead drops this file at merge in favour of the shared ones.
Imports System.Windows.Forms

Partial Public Class dsAlmacen
    Inherits DataSet

    Public Class RptMovtosAlmacenDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("RptMovtosAlmacen")
        End Sub
    End Class
End Class

' Provisional (part Reportes): two
' globals several parts set (BtnCancelar, selImagen), same signatures; dropped at merge.
Partial Module NetVariables
    Public BtnCancelar As Boolean
    Public selImagen As Byte()
End Module



' Provisional (part Reportes): pickers of the article part (issue 5) that these forms open.
Public Class FrmSelArtTaldedex
    Inherits Form
End Class

Public Class frmSelArticulo
    Inherits Form
    Public cmbEstatus As New ComboBox
End Class

Public Class frmSelPedimento
    Inherits Form
End Class

Public Class FrmSelImagen
    Inherits Form
End Class

' Provisional (part Reportes): the article part's customer picker.
Public Class frmSelCliente
    Inherits Form
End Class

' Provisional (part Reportes): the few Excel interop members consultasGenericas_transito calls,
' writing the workbook with EPPlus to a temporary .xlsx when it is made visible.
Namespace Global.Microsoft.Office.Interop.Excel
    Public Enum XlListObjectSourceType
        xlSrcRange = 1
    End Enum
    Public Enum XlYesNoGuess
        xlGuess = 0
        xlYes = 1
        xlNo = 2
    End Enum
    Public Class Interior
        Public Property Color As Object
    End Class
    Public Class Font
        Public Property Color As Object
    End Class
    Public Class Range
        Friend Hoja As Worksheet
        Friend Fila As Integer, Col As Integer, Filas As Integer = 1, Cols As Integer = 1
        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Font As New Font
        Public Property Value As Object
            Get
                Return Hoja.Hoja.Cells(Fila, Col).Value
            End Get
            Set(v As Object)
                Hoja.Hoja.Cells(Fila, Col).Value = v
            End Set
        End Property
        Public Function Resize(ByVal NFilas As Integer, ByVal NCols As Integer) As Range
            Return New Range With {.Hoja = Hoja, .Fila = Fila, .Col = Col, .Filas = NFilas, .Cols = NCols}
        End Function
        Public Sub AutoFit()
        End Sub
    End Class
    Public Class ListObject
        Public Property TableStyle As Object
    End Class
    Public Class ListObjects
        Friend Hoja As Worksheet
        Public Function Add(ByVal Origen As XlListObjectSourceType, ByVal Rango As Range, Optional ByVal LinkSource As Object = Nothing,
                            Optional ByVal Encabezados As XlYesNoGuess = XlYesNoGuess.xlGuess) As ListObject
            Return New ListObject
        End Function
    End Class
    Public Class Worksheet
        Friend Hoja As OfficeOpenXml.ExcelWorksheet
        Public Function Cells(ByVal Fila As Integer, ByVal Col As Integer) As Range
            Return New Range With {.Hoja = Me, .Fila = Fila, .Col = Col}
        End Function
        Public Function Range(ByVal Celda As String) As Range
            Dim a = Hoja.Cells(Celda)
            Return New Range With {.Hoja = Me, .Fila = a.Start.Row, .Col = a.Start.Column}
        End Function
        Public ReadOnly Property Columns As Range
            Get
                Return New Range With {.Hoja = Me, .Fila = 1, .Col = 1}
            End Get
        End Property
        Public ReadOnly Property ListObjects As New ListObjects With {.Hoja = Me}
    End Class
    Public Class Workbook
        Friend Paquete As New OfficeOpenXml.ExcelPackage
        Private ReadOnly _hojas As New List(Of Worksheet)
        Public Function Sheets(ByVal Indice As Integer) As Worksheet
            While _hojas.Count < Indice
                _hojas.Add(New Worksheet With {.Hoja = Paquete.Workbook.Worksheets.Add("Hoja" & (_hojas.Count + 1))})
            End While
            Return _hojas(Indice - 1)
        End Function
    End Class
    Public Class Workbooks
        Friend Libros As New List(Of Workbook)
        Public Function Add() As Workbook
            Dim l As New Workbook
            Libros.Add(l)
            Return l
        End Function
    End Class
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property Visible As Boolean
            Get
                Return False
            End Get
            Set(v As Boolean)
                If Not v Then Exit Property
                For Each l In Workbooks.Libros
                    l.Sheets(1)
                    l.Paquete.SaveAs(New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), "calvaTix_" & Now.ToString("yyyyMMddHHmmss") & ".xlsx")))
                Next
            End Set
        End Property
    End Class
End Namespace
