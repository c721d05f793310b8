' A plain stand-in for Microsoft.Office.Interop.Excel (Excel's COM interop, which can't be had
' here): only the members that calvaTix calls (frmInvFisicos, consultasGenericas_transito). Each
' call hands on to EPPlus 4.5.3.3, so a workbook is really read from and written to an .xlsx file.
' Rows and columns are 1-based, as in Excel.
Imports System.Collections
Imports System.IO
Imports OfficeOpenXml

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlListObjectSourceType
        xlSrcExternal = 0
        xlSrcRange = 1
        xlSrcXml = 2
    End Enum

    Public Enum XlYesNoGuess
        xlGuess = 0
        xlYes = 1
        xlNo = 2
    End Enum

    ''' <summary>The Excel application: its open workbooks. Nothing is shown on screen.</summary>
    Public Class Application
        Public ReadOnly Property Workbooks As Workbooks
        ''' <summary>
        ''' Kept but never read here, so setting it to False changes nothing, unlike Excel, where
        ''' False stops the screen from being redrawn.
        ''' </summary>
        Public Property ScreenUpdating As Boolean = True
        Private _visible As Boolean

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        ''' <summary>Made visible, Excel would show its new workbooks: each unsaved one is saved
        ''' to the temporary folder (Workbook.FullName) so that it can be opened.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each Libro In Workbooks
                        If Libro.FullName = "" Then Libro.SaveAs(Path.Combine(Path.GetTempPath(), Libro.Name & "_" & Now.ToString("yyyyMMddHHmmss") & ".xlsx"))
                    Next
                End If
            End Set
        End Property

        Public Sub Quit()
            For Each Libro In Workbooks.ToList
                Libro.Close(False)
            Next
        End Sub
    End Class

    Public Class Workbooks
        Implements IEnumerable(Of Workbook)

        Private ReadOnly _app As Application
        Private ReadOnly _libros As New List(Of Workbook)

        Friend Sub New(ByVal App As Application)
            _app = App
        End Sub

        ''' <summary>A new workbook with one sheet.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            ' The Template argument is ignored here, so the new workbook is always blank with one
            ' sheet; Excel builds the new workbook from the template when one is given.
            Dim Libro As New Workbook(Me, New ExcelPackage(), "", "Libro" & (_libros.Count + 1))
            Libro.Paquete.Workbook.Worksheets.Add("Hoja1")
            _libros.Add(Libro)
            Return Libro
        End Function

        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Workbook
            ' UpdateLinks and ReadOnly are ignored here, and Name drops the extension
            ' ("Ventas.xlsx" gives "Ventas"), whereas Excel's Workbook.Name of a saved file keeps
            ' it.
            Dim Libro As New Workbook(Me, New ExcelPackage(New FileInfo(Filename)), Filename, Path.GetFileNameWithoutExtension(Filename))
            _libros.Add(Libro)
            Return Libro
        End Function

        Friend Sub Quita(ByVal Libro As Workbook)
            _libros.Remove(Libro)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _libros.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Workbook) Implements IEnumerable(Of Workbook).GetEnumerator
            Return _libros.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _libros.GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Paquete As ExcelPackage
        Private ReadOnly _libros As Workbooks
        Public ReadOnly Property Name As String
        Public Property FullName As String

        Friend Sub New(ByVal Libros As Workbooks, ByVal Paq As ExcelPackage, ByVal Archivo As String, ByVal Nombre As String)
            _libros = Libros
            Paquete = Paq
            FullName = Archivo
            Name = Nombre
        End Sub

        ''' <summary>The sheets, by 1-based position or by name.</summary>
        Public ReadOnly Property Sheets As Sheets
            Get
                Return New Sheets(Paquete)
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Paquete)
            End Get
        End Property

        Public Sub Save()
            If FullName = "" Then Throw New InvalidOperationException("El libro no tiene archivo: use SaveAs.")
            Paquete.SaveAs(New FileInfo(FullName))
        End Sub

        Public Sub SaveAs(ByVal Filename As String)
            FullName = Filename
            Paquete.SaveAs(New FileInfo(Filename))
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' Here, with SaveChanges True, a workbook that never had a file is closed unsaved, and
            ' with no argument its changes are dropped; Excel would instead ask the user for a
            ' file name or whether to save.
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) AndAlso FullName <> "" Then Save()
            Paquete.Dispose()
            _libros.Quita(Me)
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly _paquete As ExcelPackage

        Friend Sub New(ByVal Paq As ExcelPackage)
            _paquete = Paq
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                Dim Hoja = If(TypeOf Index Is String, _paquete.Workbook.Worksheets(CStr(Index)), _paquete.Workbook.Worksheets(CInt(Index)))
                If Hoja Is Nothing Then Throw New ArgumentException("No existe la hoja " & Index.ToString)
                Return New Worksheet(Hoja)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _paquete.Workbook.Worksheets.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _paquete.Workbook.Worksheets.Select(Function(h) New Worksheet(h)).ToList.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Hoja As ExcelWorksheet

        Friend Sub New(ByVal H As ExcelWorksheet)
            Hoja = H
        End Sub

        Public Property Name As String
            Get
                Return Hoja.Name
            End Get
            Set(value As String)
                Hoja.Name = value
            End Set
        End Property

        ''' <summary>The sheet's cells; Cells(row, column) is one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Hoja, 1, 1, ExcelPackage.MaxRows, ExcelPackage.MaxColumns)
            End Get
        End Property

        ''' <summary>A range by its address ("A1", "A1:C3").</summary>
        Public ReadOnly Property Range(ByVal Direccion As String) As Range
            Get
                Dim a = New ExcelAddress(Direccion)
                Return New Range(Hoja, a.Start.Row, a.Start.Column, a.End.Row, a.End.Column)
            End Get
        End Property

        ''' <summary>The columns with data (AutoFit sizes them).</summary>
        Public ReadOnly Property Columns As Range
            Get
                If Hoja.Dimension Is Nothing Then Return New Range(Hoja, 1, 1, 1, 1)
                Return New Range(Hoja, Hoja.Dimension.Start.Row, Hoja.Dimension.Start.Column, Hoja.Dimension.End.Row, Hoja.Dimension.End.Column)
            End Get
        End Property

        Public ReadOnly Property ListObjects As New ListObjects(Me)

        Public Sub [Select]()
            Hoja.Select()
        End Sub
    End Class

    ''' <summary>A block of cells (from row1/col1 to row2/col2).</summary>
    Public Class Range
        Friend ReadOnly Hoja As ExcelWorksheet
        Friend ReadOnly Fila1, Col1, Fila2, Col2 As Integer

        Friend Sub New(ByVal H As ExcelWorksheet, ByVal F1 As Integer, ByVal C1 As Integer, ByVal F2 As Integer, ByVal C2 As Integer)
            Hoja = H : Fila1 = F1 : Col1 = C1 : Fila2 = F2 : Col2 = C2
        End Sub

        Friend ReadOnly Property Celdas As ExcelRange
            Get
                Return Hoja.Cells(Fila1, Col1, Fila2, Col2)
            End Get
        End Property

        ''' <summary>One cell, counted from the range's first cell (1-based).</summary>
        Default Public ReadOnly Property Item(ByVal Fila As Object, Optional ByVal Columna As Object = Nothing) As Range
            Get
                Dim f = Fila1 + CInt(Fila) - 1
                ' With one argument the index is taken here as a row offset in the first column,
                ' so on a whole sheet Cells(3) is A3; Excel's Item with one index counts across
                ' each row before moving down, so Cells(3) there is C1.
                Dim c = Col1 + If(Columna Is Nothing, 1, CInt(Columna)) - 1
                Return New Range(Hoja, f, c, f, c)
            End Get
        End Property

        ''' <summary>A range of the given size that starts at this range's first cell.</summary>
        Public ReadOnly Property Resize(ByVal Filas As Object, ByVal Columnas As Object) As Range
            Get
                Return New Range(Hoja, Fila1, Col1, Fila1 + CInt(Filas) - 1, Col1 + CInt(Columnas) - 1)
            End Get
        End Property

        Public Property Value As Object
            Get
                ' Only the first cell's value comes back here, even for a block; Excel returns a
                ' two-dimensional array for a range of several cells.
                Return Hoja.Cells(Fila1, Col1).Value
            End Get
            Set(value As Object)
                Celdas.Value = If(TypeOf value Is DBNull, Nothing, value)
            End Set
        End Property

        Public Property Value2 As Object
            Get
                ' The same as Value here; in Excel, Value2 gives dates and currency as plain
                ' numbers.
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property

        Public ReadOnly Property Interior As New Interior(Me)
        Public ReadOnly Property Font As New Font(Me)

        Public Sub AutoFit()
            ' Always fits the block's columns here; Excel's Range.AutoFit fits rows or columns
            ' according to the range and fails on a range that is neither.
            Celdas.AutoFitColumns()
        End Sub

        ''' <summary>An Excel colour (RGB(): red + green*256 + blue*65536) as a colour.</summary>
        Friend Shared Function Color(ByVal Valor As Object) As System.Drawing.Color
            Dim v = CInt(Valor)
            Return System.Drawing.Color.FromArgb(v And &HFF, (v >> 8) And &HFF, (v >> 16) And &HFF)
        End Function
    End Class

    Public Class Interior
        Private ReadOnly _rango As Range

        Friend Sub New(ByVal R As Range)
            _rango = R
        End Sub

        Public WriteOnly Property Color As Object
            Set(value As Object)
                _rango.Celdas.Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                _rango.Celdas.Style.Fill.BackgroundColor.SetColor(Range.Color(value))
            End Set
        End Property
    End Class

    Public Class Font
        Private ReadOnly _rango As Range

        Friend Sub New(ByVal R As Range)
            _rango = R
        End Sub

        Public WriteOnly Property Color As Object
            Set(value As Object)
                _rango.Celdas.Style.Font.Color.SetColor(Range.Color(value))
            End Set
        End Property
    End Class

    Public Class ListObjects
        Private ReadOnly _hoja As Worksheet

        Friend Sub New(ByVal H As Worksheet)
            _hoja = H
        End Sub

        ''' <summary>A table over the range (its first row the headers).</summary>
        Public Function Add(Optional ByVal SourceType As XlListObjectSourceType = XlListObjectSourceType.xlSrcRange, Optional ByVal Source As Object = Nothing,
                            Optional ByVal LinkSource As Object = Nothing, Optional ByVal XlListObjectHasHeaders As XlYesNoGuess = XlYesNoGuess.xlGuess) As ListObject
            Dim R = CType(Source, Range)
            Dim Tabla = _hoja.Hoja.Tables.Add(R.Celdas, "Tabla" & (_hoja.Hoja.Tables.Count + 1))
            ' xlGuess counts as having headers here, whereas Excel looks at the first row to
            ' decide.
            Tabla.ShowHeader = XlListObjectHasHeaders <> XlYesNoGuess.xlNo
            Return New ListObject(Tabla)
        End Function
    End Class

    Public Class ListObject
        Private ReadOnly _tabla As Table.ExcelTable

        Friend Sub New(ByVal T As Table.ExcelTable)
            _tabla = T
        End Sub

        ''' <summary>Excel's style name ("TableStyleLight8").</summary>
        Public WriteOnly Property TableStyle As Object
            Set(value As Object)
                Dim Estilo As Table.TableStyles
                If [Enum].TryParse(Replace(CStr(value), "TableStyle", ""), True, Estilo) Then _tabla.TableStyle = Estilo
            End Set
        End Property
    End Class

End Namespace
