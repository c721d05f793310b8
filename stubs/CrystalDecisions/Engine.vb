' A plain stand-in for the Crystal Reports runtime (CrystalDecisions.CrystalReports.Engine), which
' is not rebuilt: the .rpt file is not read. ReportDocument keeps what the program gives it (the
' report's path, its formula texts, its parameter values and its data sources) so that the viewer
' (CrystalDecisions.Windows.Forms.CrystalReportViewer) can show them.
Imports System.Collections
Imports System.ComponentModel

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A report: Load records the .rpt path; the data, formulas and parameters are kept.</summary>
    Public Class ReportDocument
        Implements IDisposable

        Public Property FileName As String = ""
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property ParameterValues As New CrystalDecisions.Shared.ParameterValues

        ''' <summary>The data source given to the report as a whole (SetDataSource).</summary>
        Public Property DataSource As Object

        ''' <summary>Records the report's path (the stand-in does not read the file).</summary>
        Public Sub Load(ByVal Archivo As String)
            FileName = Archivo
        End Sub

        Public Sub SetDataSource(ByVal Datos As Object)
            DataSource = Datos
        End Sub

        Public Sub SetParameterValue(ByVal Nombre As String, ByVal Valor As Object)
            ParameterValues(Nombre) = Valor
        End Sub

        ''' <summary>The report's name: its file name without folder.</summary>
        Public ReadOnly Property Name As String
            Get
                Dim f = Replace(FileName, "\", "/")
                Return Mid(f, InStrRev(f, "/") + 1)
            End Get
        End Property

        ''' <summary>Every data source as tables: the report's own, then each named table's.</summary>
        Public Function Tablas() As List(Of DataTable)
            Dim Lista As New List(Of DataTable)
            Lista.AddRange(ComoTablas(DataSource, "Datos"))
            For Each t In Database.Tables
                Lista.AddRange(ComoTablas(t.DataSource, t.Name))
            Next
            Return Lista
        End Function

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>A DataTable, DataSet, DataView, list or single object as tables of rows.</summary>
        Public Shared Function ComoTablas(ByVal Datos As Object, ByVal Nombre As String) As List(Of DataTable)
            Dim Lista As New List(Of DataTable)
            If Datos Is Nothing Then Return Lista
            If TypeOf Datos Is DataSet Then
                For Each t As DataTable In CType(Datos, DataSet).Tables
                    Lista.Add(t)
                Next
            ElseIf TypeOf Datos Is DataTable Then
                Lista.Add(CType(Datos, DataTable))
            ElseIf TypeOf Datos Is DataView Then
                Lista.Add(CType(Datos, DataView).ToTable())
            ElseIf TypeOf Datos Is IDataReader Then
                Dim t As New DataTable(Nombre)
                t.Load(CType(Datos, IDataReader))
                Lista.Add(t)
            Else
                Dim Elementos As IEnumerable = If(TypeOf Datos Is IEnumerable AndAlso Not TypeOf Datos Is String, CType(Datos, IEnumerable), New Object() {Datos})
                Dim t As New DataTable(Nombre)
                Dim Props As PropertyDescriptorCollection = Nothing
                For Each e In Elementos
                    If e Is Nothing Then Continue For
                    If Props Is Nothing Then
                        Props = TypeDescriptor.GetProperties(e)
                        If Props.Count = 0 Then t.Columns.Add("Valor", GetType(String))
                        For Each p As PropertyDescriptor In Props
                            t.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
                        Next
                    End If
                    Dim r = t.NewRow()
                    If Props.Count = 0 Then r(0) = e.ToString
                    For Each p As PropertyDescriptor In Props
                        r(p.Name) = If(p.GetValue(e), DBNull.Value)
                    Next
                    t.Rows.Add(r)
                Next
                Lista.Add(t)
            End If
            Return Lista
        End Function
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String = ""
        ''' <summary>The formula's text (the program gives it as a quoted Crystal expression).</summary>
        Public Property Text As String = ""
    End Class

    ''' <summary>The report's formulas by name; a name not seen yet is added (the .rpt is not read).</summary>
    Public Class FormulaFieldDefinitions
        Implements IEnumerable(Of FormulaFieldDefinition)

        Private ReadOnly _campos As New List(Of FormulaFieldDefinition)

        Default Public ReadOnly Property Item(ByVal Nombre As String) As FormulaFieldDefinition
            Get
                Dim f = _campos.FirstOrDefault(Function(x) String.Equals(x.Name, Nombre, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    f = New FormulaFieldDefinition With {.Name = Nombre}
                    _campos.Add(f)
                End If
                Return f
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _campos.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of FormulaFieldDefinition) Implements IEnumerable(Of FormulaFieldDefinition).GetEnumerator
            Return _campos.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _campos.GetEnumerator()
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Table
        Public Property Name As String = ""
        Public Property DataSource As Object

        Public Sub SetDataSource(ByVal Datos As Object)
            DataSource = Datos
        End Sub
    End Class

    ''' <summary>The report's tables by name; a name not seen yet is added.</summary>
    Public Class Tables
        Implements IEnumerable(Of Table)

        Private ReadOnly _tablas As New List(Of Table)

        Default Public ReadOnly Property Item(ByVal Nombre As String) As Table
            Get
                Dim t = _tablas.FirstOrDefault(Function(x) String.Equals(x.Name, Nombre, StringComparison.OrdinalIgnoreCase))
                If t Is Nothing Then
                    t = New Table With {.Name = Nombre}
                    _tablas.Add(t)
                End If
                Return t
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Table) Implements IEnumerable(Of Table).GetEnumerator
            Return _tablas.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _tablas.GetEnumerator()
        End Function
    End Class

End Namespace
