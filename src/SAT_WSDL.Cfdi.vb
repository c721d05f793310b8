Imports System.Net
Imports System.Xml

''' <summary>The answer of the SAT's CFDI status service (ConsultaCFDIService.Consulta).</summary>
Public Class SAT_ConsultaResult
    ''' <summary>
    ''' Every property starts as an empty string, so a field missing from the service's answer reads
    ''' as "" rather than Nothing, and callers can compare values without null checks.
    ''' </summary>
    Public Property CodigoEstatus As String = ""
    Public Property EsCancelable As String = ""
    Public Property Estado As String = ""
    Public Property EstatusCancelacion As String = ""
    Public Property ValidacionEFOS As String = ""
End Class

''' <summary>
''' Client of the SAT's CFDI status service (SOAP 1.1, operation Consulta of
''' ConsultaCFDIService). Its address is Glb_Url_ConsultaSat (setting SatConsultaUrl).
''' </summary>
Public Module SAT_WSDL

    ''' <summary>Asks the status of the CFDI given as "id=..&amp;re=..&amp;rr=..&amp;tt=..".</summary>
    Public Function ConsultarEstatusCFDI(ByVal expresion As String) As SAT_ConsultaResult
        ' The address is read again on each call, so a changed setting takes effect from the next
        ' query without restarting anything.
        Dim url = NetVariables.Glb_Url_ConsultaSat
        ' The expression goes inside a CDATA section with a leading "?", so its "&" separators
        ' reach the service as written instead of needing XML escaping.
        Dim sobre = "<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body>" &
            "<Consulta xmlns=""http://tempuri.org/""><expresionImpresa><![CDATA[?" & expresion & "]]></expresionImpresa></Consulta>" &
            "</s:Body></s:Envelope>"
        Using wc As New WebClient()
            wc.Encoding = System.Text.Encoding.UTF8
            ' Under SOAP 1.1 the body must be sent as text/xml, and the SOAPAction header names
            ' the operation the service should run on this envelope.
            wc.Headers.Add("Content-Type", "text/xml; charset=utf-8")
            wc.Headers.Add("SOAPAction", "http://tempuri.org/IConsultaCFDIService/Consulta")
            Dim doc As New XmlDocument
            ' UploadString posts the envelope and returns the response body; an HTTP or network
            ' failure throws out of this function, and an answer that is not XML makes LoadXml
            ' throw.
            doc.LoadXml(wc.UploadString(url, sobre))
            Dim r As New SAT_ConsultaResult
            r.CodigoEstatus = Valor(doc, "CodigoEstatus")
            r.EsCancelable = Valor(doc, "EsCancelable")
            r.Estado = Valor(doc, "Estado")
            r.EstatusCancelacion = Valor(doc, "EstatusCancelacion")
            r.ValidacionEFOS = Valor(doc, "ValidacionEFOS")
            Return r
        End Using
    End Function

    ''' <summary>
    ''' Finds the first element at any depth whose local name matches, ignoring prefix and
    ''' namespace, so "Estado" matches both a:Estado and Estado; returns "" when there is no such
    ''' element.
    ''' </summary>
    Private Function Valor(doc As XmlDocument, nombre As String) As String
        Dim n = doc.SelectSingleNode("//*[local-name()='" & nombre & "']")
        Return If(n Is Nothing, "", n.InnerText)
    End Function

End Module
