' Pairs a generated transfer key with a generated carta porte key. The constructor sets both, and
' the properties return or replace them without validation, so Nothing or empty strings pass
' through unchanged.
Namespace CreacionCartaPorte
Public Class ObjetoExportacion
    Private _llaveGeneradaTraslado As String
    Private _llaveGeneradaCartaPorte As String

    Sub New(llaveGeneradaTraslado As String, llaveGeneradaCartaPorte As String)
        _llaveGeneradaTraslado = llaveGeneradaTraslado
        _llaveGeneradaCartaPorte = llaveGeneradaCartaPorte
    End Sub

    Public Property LlaveGeneradaTraslado As String
        Get
            Return _llaveGeneradaTraslado
        End Get
        Set(value As String)
            _llaveGeneradaTraslado = value
        End Set
    End Property

    Public Property LlaveGeneradaCartaPorte As String
        Get
            Return _llaveGeneradaCartaPorte
        End Get
        Set(value As String)
            _llaveGeneradaCartaPorte = value
        End Set
    End Property
End Class
End Namespace
