' Builds two typed tables for a carta porte printout from a source DataSet. The first row of its
' first table supplies a sealed XML string, the regex patterns used to pull values out of that
' XML, and the format templates those values are inserted into. Its second table supplies
' merchandise rows that are copied one for one. Callers construct with the DataSet, call
' RealizaExtraccionDatos, then read the two properties. Both target tables are created empty in
' the constructor, and each extraction call only appends, so calling it twice duplicates rows.
Imports calvaTix.dsCCartaPorte

Namespace CreacionCartaPorte

    Public Class ExtraccionDatosXml

        Private _mercanciaData As dtMercanciaDataTable
        Private _complementoData As dtDatosComplementoTrasladoDataTable
        ''' <summary>
        ''' Only Tables(0).Rows(0) and Tables(1) are read, so the DataSet needs at least two tables
        ''' and a first row in the first one; otherwise the indexers throw.
        ''' </summary>
        Private _fuenteDatos As DataSet

        Public Sub New(ByVal fuenteDatos As DataSet)

            _fuenteDatos = fuenteDatos
            _mercanciaData = New dsCCartaPorte.dtMercanciaDataTable
            _complementoData = New dsCCartaPorte.dtDatosComplementoTrasladoDataTable

        End Sub

        ''' <summary>
        ''' Fills _complementoData with exactly one row, mixing values copied straight from the
        ''' source row with values extracted from the XML and strings built from templates.
        ''' </summary>
        Private Sub extraeDatosTraslado()

            Dim row As DataRow = _fuenteDatos.Tables(0).Rows(0)

            Dim xml As String = row("xmlSellado").ToString
            Dim regExpExtraccion As String = row("regExpExtraccion").ToString
            Dim regExpCertificado As String = row("regExpCertificado").ToString
            Dim regExpSelloCFDI As String = row("regExpSelloCFDI").ToString
            Dim regExpSelloSAT As String = row("regExpSelloSAT").ToString
            Dim regExpFechaTimbrado As String = row("regExpFechaTimbrado").ToString
            Dim regExpCertificadoSAT As String = row("regExpCertificadoSAT").ToString
            Dim regExpUuid As String = row("regExpUuid").ToString
            Dim regExpNoCertificado As String = row("noCertificado").ToString
            Dim regExpVersionComplemento As String = row("regExpVersionComplemento").ToString

            ' Each value uses a two-stage match: the specific pattern finds a fragment of the XML,
            ' regExpExtraccion pulls the value out of that fragment, and double quotes are
            ' stripped. For example, a fragment of Sello="ABC" whose quoted part is matched yields
            ' ABC. If either match fails, Match.ToString gives an empty string, so the field ends
            ' up empty instead of throwing.
            Dim certificado As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpCertificado).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim selloCFDI As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpSelloCFDI).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim selloSAT As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpSelloSAT).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim fechaTimbrado As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpFechaTimbrado).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim certificadoSAT As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpCertificadoSAT).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim uuid As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpUuid).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim numeroCertificado As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpNoCertificado).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")
            Dim versionComplemento As String = Text.RegularExpressions.Regex.Match(Text.RegularExpressions.Regex.Match(xml, regExpVersionComplemento).ToString, regExpExtraccion).ToString.Replace(Chr(34), "")

            ' The qr column holds a composite format template: {0} uuid, {1} emitter RFC, {2}
            ' receiver RFC, {3} total, {4} the last 8 characters of selloCFDI. Right returns the
            ' whole string when it is shorter than 8, including an empty seal.
            Dim preQr As String = String.Format(row("qr").ToString, uuid, row("RfcEmisor").ToString, row("rfcReceptor").ToString, row("total").ToString, Right(selloCFDI, 8))

            ' The generated image is stored as bytes in the qr column further down.
            Dim imgQr As Image = Conexiones.GeneraQR(preQr)


            Dim newRow As DataRow = _complementoData.NewRow


            newRow("rfcEmisor") = row("rfcEmisor")
            newRow("numRegIdTribEmisor") = row("numRegIdTribEmisor")
            newRow("lugarExpedicion") = row("lugarExpedicion")
            newRow("nombreRazonEmisor") = row("nombreRazonSocialEmisor")
            newRow("calleEmisorConNumero") = row("calleEmisorConNumero")
            newRow("detalleDomicilioEmisor") = row("detalleDomicilioEmisor")
            newRow("generalDomicilioEmisor") = row("generalDomicilioEmisor")
            newRow("fechaHoraImpresion") = row("fechaHoraImpresion")
            newRow("nombreRazonReceptor") = row("nombreRazonReceptor")
            newRow("calleReceptorConNumero") = row("calleReceptorConNumero")
            newRow("detalleDomicilioReceptor") = row("detalleDomicilioReceptor")
            newRow("generalDomicilioReceptor") = row("generalDomicilioReceptor")
            newRow("rfcReceptor") = row("rfcReceptor")
            newRow("totalEnLetras") = row("totalEnLetras")
            newRow("versionComplemento") = row("versionComplemento")
            newRow("versionTraslado") = row("versionTraslado")
            newRow("uuid") = uuid
            newRow("subtotal") = row("subtotal")
            newRow("descripcionRegimenFiscalEmisor") = row("descripcionRegimenFiscalEmisor")
            newRow("selloCFDI") = selloCFDI
            newRow("selloSAT") = selloSAT
            newRow("fechaTimbrado") = row("fechaTimbrado")
            newRow("qr") = Conexiones.ImageToByteArray(imgQr)
            newRow("total") = row("total")
            newRow("certificadoSAT") = certificadoSAT
            newRow("timbreFiscal") = row("timbreFiscal")
            ' Template placeholders are {0} certificadoSAT, {1} selloCFDI and {2} selloSAT.
            newRow("cadenaComplementoSellos") = String.Format(row("cadenaComplementoSellos").ToString, certificadoSAT, selloCFDI, selloSAT)
            ' Template placeholders are {0} uuid, {1} extracted fechaTimbrado, {2}
            ' numeroCertificado, {3} versionComplemento, {4} fiscal regime description and {5}
            ' lugarExpedicion. A template referencing a higher index throws FormatException.
            newRow("informacionPie") = String.Format(row("informacionPie").ToString, uuid, fechaTimbrado, numeroCertificado, versionComplemento, row("descripcionRegimenFiscalEmisor").ToString, row("lugarExpedicion").ToString)
            newRow("finalPagina") = row("finalPagina")
            newRow("complementoEnHTML") = row("complementoEnHTML")
            newRow("logo") = row("logo")

            _complementoData.Rows.Add(newRow)

        End Sub

        ''' <summary>
        ''' Takes the same placeholder order as the QR text built in extraeDatosTraslado.
        ''' </summary>
        Private Function PreparaQr(ByRef baseUrl As String, ByRef uuid As String, ByRef rfcEmisor As String, ByRef rfcReceptor As String, ByRef total As String, ByRef selloCfd As String) As String

            Return String.Format(baseUrl, uuid, rfcEmisor, rfcReceptor, total, selloCfd)

        End Function

        ''' <summary>
        ''' Copies every row of the second source table, converting each listed column with
        ''' ToString, so DBNull values become empty strings. A missing column throws.
        ''' </summary>
        Private Sub extraeDatosMercancia()

            Dim tablaMercancias As DataTable = _fuenteDatos.Tables(1)
            Dim rowCv As DataRow

            For Each row In tablaMercancias.Rows

                rowCv = _mercanciaData.NewRow
                rowCv("claveArticuloInterna") = row("claveArticuloInterna").ToString
                rowCv("descripcionInterna") = row("descripcionInterna").ToString
                rowCv("claveUnidad") = row("claveUnidad").ToString
                rowCv("unidad") = row("unidad").ToString
                rowCv("unidades") = row("unidades").ToString
                rowCv("precio") = row("precio").ToString
                rowCv("importe") = row("importe").ToString
                rowCv("claveFamiliaSAT") = row("claveFamiliaSAT").ToString
                _mercanciaData.Rows.Add(rowCv)

            Next

        End Sub

        ''' <summary>
        ''' Traslado data is extracted first; if it throws, the merchandise table is left unfilled.
        ''' </summary>
        Public Sub RealizaExtraccionDatos()

            extraeDatosTraslado()
            extraeDatosMercancia()

        End Sub

        ''' <summary>
        ''' Empty until RealizaExtraccionDatos has run.
        ''' </summary>
        Public ReadOnly Property GetTablaMercancia
            Get

                Return _mercanciaData

            End Get
        End Property

        Public ReadOnly Property GetDatosTraslado
            Get

                Return _complementoData

            End Get
        End Property

    End Class

End Namespace
