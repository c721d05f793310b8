' XML data class for the foreign-trade complement, mapped by XmlSerializer to a root element in
' the ComercioExterior11 namespace. Object and array properties become child elements, and scalar
' properties become attributes of that root. Each Integer or Decimal attribute has a companion
' Specified Boolean that is kept out of the XML itself. The serializer writes the attribute only
' when its flag is True and sets the flag when it reads the attribute, so callers must set both
' the value and the flag.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.ComponentModel

''' <summary>
''' The type is anonymous in the namespace and is the root, so an instance serializes as a
''' standalone ComercioExterior element. DebuggerStepThrough makes the debugger step over these
''' accessors.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.sat.gob.mx/ComercioExterior11", IsNullable:=False), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")> _
Public Class ComercioExterior

    ''' <summary>
    ''' Single child elements take the property name as element name and are omitted when Nothing.
    ''' </summary>
    Private emisorField As ComercioExteriorEmisor

    ''' <summary>
    ''' Arrays marked XmlElement serialize as repeated sibling elements with no wrapper; Nothing or
    ''' an empty array writes none.
    ''' </summary>
    Private propietarioField() As ComercioExteriorPropietario

    Private receptorField As ComercioExteriorReceptor

    Private destinatarioField() As ComercioExteriorDestinatario

    ''' <summary>
    ''' Mercancias is written as one Mercancias wrapper holding a Mercancia element per item;
    ''' IsNullable False means no item is written as nil.
    ''' </summary>
    Private mercanciasField() As ComercioExteriorMercancia

    ''' <summary>
    ''' Starts as 1.1, so new instances carry a version. Deserialization keeps 1.1 when the
    ''' attribute is absent and replaces it otherwise.
    ''' </summary>
    Private versionField As String = "1.1"

    Private motivoTrasladoField As String

    Private tipoOperacionField As String

    Private claveDePedimentoField As String

    ''' <summary>
    ''' Written only when CertificadoOrigenSpecified is True; with the flag False, even a set value
    ''' of 1 is dropped.
    ''' </summary>
    Private certificadoOrigenField As Integer

    Private certificadoOrigenFieldSpecified As Boolean

    Private numCertificadoOrigenField As String

    Private numeroExportadorConfiableField As String

    Private incotermField As String

    ''' <summary>
    ''' Subdivision follows the same rule through SubdivisionSpecified.
    ''' </summary>
    Private subdivisionField As Integer

    Private subdivisionFieldSpecified As Boolean

    Private observacionesField As String

    ''' <summary>
    ''' With TotalUSD = 1250.50 and TotalUSDSpecified False, no TotalUSD attribute appears in the
    ''' output.
    ''' </summary>
    Private tipoCambioUSDField As Decimal

    Private tipoCambioUSDFieldSpecified As Boolean

    Private totalUSDField As Decimal

    Private totalUSDFieldSpecified As Boolean

    Public Property Emisor() As ComercioExteriorEmisor
        Get
            Return Me.emisorField
        End Get
        Set(ByVal value As ComercioExteriorEmisor)
            Me.emisorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Propietario")> _
    Public Property Propietario() As ComercioExteriorPropietario()
        Get
            Return Me.propietarioField
        End Get
        Set(ByVal value As ComercioExteriorPropietario())
            Me.propietarioField = value
        End Set
    End Property

    Public Property Receptor() As ComercioExteriorReceptor
        Get
            Return Me.receptorField
        End Get
        Set(ByVal value As ComercioExteriorReceptor)
            Me.receptorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Destinatario")> _
    Public Property Destinatario() As ComercioExteriorDestinatario()
        Get
            Return Me.destinatarioField
        End Get
        Set(ByVal value As ComercioExteriorDestinatario())
            Me.destinatarioField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("Mercancia", IsNullable:=False)> _
    Public Property Mercancias() As ComercioExteriorMercancia()
        Get
            Return Me.mercanciasField
        End Get
        Set(ByVal value As ComercioExteriorMercancia())
            Me.mercanciasField = value
        End Set
    End Property

    ''' <summary>
    ''' Version has no Specified flag; as a String it is omitted only when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Version() As String
        Get
            Return Me.versionField
        End Get
        Set(ByVal value As String)
            Me.versionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MotivoTraslado() As String
        Get
            Return Me.motivoTrasladoField
        End Get
        Set(ByVal value As String)
            Me.motivoTrasladoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipoOperacion() As String
        Get
            Return Me.tipoOperacionField
        End Get
        Set(ByVal value As String)
            Me.tipoOperacionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ClaveDePedimento() As String
        Get
            Return Me.claveDePedimentoField
        End Get
        Set(ByVal value As String)
            Me.claveDePedimentoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CertificadoOrigen() As Integer
        Get
            Return Me.certificadoOrigenField
        End Get
        Set(ByVal value As Integer)
            Me.certificadoOrigenField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML. The serializer pairs the flag with
    ''' CertificadoOrigen through the PropertyNameSpecified naming pattern, reading it on output and
    ''' setting it on input.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CertificadoOrigenSpecified() As Boolean
        Get
            Return Me.certificadoOrigenFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.certificadoOrigenFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumCertificadoOrigen() As String
        Get
            Return Me.numCertificadoOrigenField
        End Get
        Set(ByVal value As String)
            Me.numCertificadoOrigenField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumeroExportadorConfiable() As String
        Get
            Return Me.numeroExportadorConfiableField
        End Get
        Set(ByVal value As String)
            Me.numeroExportadorConfiableField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Incoterm() As String
        Get
            Return Me.incotermField
        End Get
        Set(ByVal value As String)
            Me.incotermField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Subdivision() As Integer
        Get
            Return Me.subdivisionField
        End Get
        Set(ByVal value As Integer)
            Me.subdivisionField = value
        End Set
    End Property

    ''' <summary>
    ''' Renaming Subdivision without renaming this flag breaks that pairing, and the attribute is
    ''' then always written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SubdivisionSpecified() As Boolean
        Get
            Return Me.subdivisionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.subdivisionFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Observaciones() As String
        Get
            Return Me.observacionesField
        End Get
        Set(ByVal value As String)
            Me.observacionesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipoCambioUSD() As Decimal
        Get
            Return Me.tipoCambioUSDField
        End Get
        Set(ByVal value As Decimal)
            Me.tipoCambioUSDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TipoCambioUSDSpecified() As Boolean
        Get
            Return Me.tipoCambioUSDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tipoCambioUSDFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TotalUSD() As Decimal
        Get
            Return Me.totalUSDField
        End Get
        Set(ByVal value As Decimal)
            Me.totalUSDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalUSDSpecified() As Boolean
        Get
            Return Me.totalUSDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalUSDFieldSpecified = value
        End Set
    End Property
End Class
