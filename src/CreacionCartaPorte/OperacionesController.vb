' Forwards operations to OperacionesConexiones, one call per public method, and returns whatever
' the callee returns. RegenerarXml is the exception: it fetches merchandise rows, cleans each
' description with a regex supplied by the same row, and sends the resulting two-column table
' back. The msgSalida arguments are ByRef, so a message the callee sets is visible to the caller.
Namespace CreacionCartaPorte

    Public Class OperacionesController

        ''' <summary>
        ''' Created once per controller and shared by every method.
        ''' </summary>
        Private _conexiones As OperacionesConexiones

        Public Sub New()

            _conexiones = New OperacionesConexiones

        End Sub

        Public Function Filtros(ByRef usuario As String) As DataSet

            Return _conexiones.ObtenFiltros(usuario)

        End Function

        Public Function ConsultaAbc(ByRef sucursal As String, ByRef estatus As String, ByRef factura As String, ByRef fechaInicio As DateTime, ByRef fechaFin As DateTime, ByRef articulo As String) As DataTable

            Return _conexiones.AbcCartaPorte(sucursal, estatus, factura, fechaInicio, fechaFin, articulo)

        End Function

        Public Function ConsultaAccesos(ByRef llaveGeneradaCartaPorte As String) As DataTable

            Return _conexiones.ObtenAccesos(llaveGeneradaCartaPorte)

        End Function

        ''' <summary>
        ''' Because msgSalida is passed ByRef, a message assigned by the callee reaches this
        ''' method's caller.
        ''' </summary>
        Public Function TerminarCartaPorte(ByRef llaveGeneradaCartaPorte As String, ByRef empresa As String, ByRef sucursal As String, ByRef msgSalida As String) As Boolean

            Return _conexiones.TerminarCartaPorte(llaveGeneradaCartaPorte, empresa, sucursal, msgSalida)

        End Function

        ''' <summary>
        ''' For each fetched row, every match of the row's own valor pattern is removed from
        ''' DescripcionInterna. For example, a valor of \s*\(.*\) turns "TORNILLO (X)" into
        ''' "TORNILLO". An empty fetch sends an empty table.
        ''' </summary>
        Public Function RegenerarXml(ByRef llaveCartaPorte As String, ByRef msgSalida As String) As Boolean

            ' The result must be a DataTable or the cast throws.
            Dim tablaEntrada As DataTable = CType(_conexiones.MercanciasLimpieza(llaveCartaPorte), DataTable)
            Dim tablaMercanciaLimpieza As DataTable = ObtenTablaLimpieza()
            Dim rowVal As DataRow = Nothing
            Dim newRow As DataRow = Nothing

            For i As Integer = 0 To tablaEntrada.Rows.Count - 1

                rowVal = tablaEntrada.Rows(i)

                newRow = tablaMercanciaLimpieza.NewRow
                ' Long.Parse throws FormatException on non-numeric text, and CType of a DBNull to
                ' String throws, so a single bad row aborts the whole call before anything is
                ' sent.
                newRow("IdInterno") = Long.Parse(CType(rowVal("IdInterno"), String))
                newRow("Descripcion") = Text.RegularExpressions.Regex.Replace(CType(rowVal("DescripcionInterna"), String), CType(rowVal("valor"), String), "")

                tablaMercanciaLimpieza.Rows.Add(newRow)

            Next

            Return _conexiones.RegenerarXml(llaveCartaPorte, tablaMercanciaLimpieza, msgSalida)

        End Function

        ''' <summary>
        ''' IdInterno is typed Long to match the parsed value stored by RegenerarXml; the column
        ''' names must match what that method writes.
        ''' </summary>
        Private Function ObtenTablaLimpieza() As DataTable

            Dim tabla As New DataTable
            tabla.Columns.Add("IdInterno", GetType(Long))
            tabla.Columns.Add("Descripcion", GetType(String))

            Return tabla

        End Function

        Public Function ExportarCartaPorte(ByRef llaveGeneradaCartaPorte As String) As DataTable

            Return _conexiones.ExportaCartaPorte(llaveGeneradaCartaPorte)

        End Function

        ''' <summary>
        ''' msgSalida is ByRef here too, so the callee's message is returned through it.
        ''' </summary>
        Public Function ImportarCartaPorte(ByRef factura As String, ByRef empresa As String, ByRef sucursal As String, ByRef llaveGeneradaCartaPorte As String, ByRef usuario As String, ByRef msgSalida As String) As Boolean

            Return _conexiones.ImportaCartaPorte(factura, empresa, sucursal, llaveGeneradaCartaPorte, usuario, msgSalida)

        End Function

        Public Function ObtenXmlParaTimbrar(ByRef llaveGeneradaCartaPorte As String) As DataSet

            Return _conexiones.ObtenXmlParaTimbrado(llaveGeneradaCartaPorte)

        End Function

        ''' <summary>
        ''' Both the complete XML and the stamp XML are forwarded together under the same key.
        ''' </summary>
        Public Function GuardaTimbreFiscal(ByRef llaveGeneradaCartaPorte As String, ByRef xmlCompleto As String, ByRef xmlTimbreFiscal As String, ByRef msgSalida As String) As Boolean

            Return _conexiones.GuardaTimbreXml(llaveGeneradaCartaPorte, xmlCompleto, xmlTimbreFiscal, msgSalida)

        End Function

        Public Function ObtenDatosParaPdf(ByRef llaveGeneradaCartaPorte As String) As DataSet

            Return _conexiones.DatosPdf(llaveGeneradaCartaPorte)

        End Function

        Public Function EmpresasCartaPorte() As DataTable

            Return _conexiones.EmpresasQuePuedenGenerarCartaPorte

        End Function

        ''' <summary>
        ''' Pure pass-through; the decision rests entirely with FacturaPuedeTimbrar.
        ''' </summary>
        Public Function PuedeTimbrar(ByRef movto As String, ByRef empresa As String) As Boolean

            Return _conexiones.FacturaPuedeTimbrar(movto, empresa)

        End Function

        Public Function ComplementoCartaPorteFactura(ByRef factura As String) As String

            Return _conexiones.ComplementoCartaPorte(factura)

        End Function

    End Class

End Namespace
