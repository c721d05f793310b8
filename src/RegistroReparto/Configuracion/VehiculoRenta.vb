' Describes a rented vehicle with its company, branch, plates, provider, employee and active flag,
' and carries the skills and measures it has plus its rental periods as lists.
' VehiculoRentaPeriodo holds one rental span with its start, end and purchase order. Each list is
' created with its instance and handed out by reference, so callers add and remove items directly
' on it.
Namespace RegistroReparto.Configuracion
Public Class VehiculoRenta
    Private _id As Integer = -1
    ''' <summary>
    ''' Read from the global NetVariables values when the instance is created; reassigning those
    ''' globals later does not change an instance that already exists.
    ''' </summary>
    Private _empresa As String = NetVariables.Glb_Id_Empresa
    Private _sucursal As String = NetVariables.Glb_Id_Sucursal

    Private _placas As String = String.Empty
    Private _activo As Boolean = False

    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so callers can add without a null check;
    ''' Contains and Remove on it match by Skill.Renglon.
    ''' </summary>
    Private _skills As List(Of Skill) = New List(Of Skill)
    ''' <summary>
    ''' Same as the skills list, with Contains and Remove matching by Medida.Renglon.
    ''' </summary>
    Private _medidas As List(Of Medida) = New List(Of Medida)
    Private _idProveedor As Integer = -1
    Private _rentas As List(Of VehiculoRentaPeriodo) = New List(Of VehiculoRentaPeriodo)
    Private _idEmpleado As Integer

    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Public Property Empresa() As String
        Get
            Return _empresa
        End Get
        Set(ByVal value As String)
            _empresa = value
        End Set
    End Property
    Public Property Sucursal() As String
        Get
            Return _sucursal
        End Get
        Set(ByVal value As String)
            _sucursal = value
        End Set
    End Property
    Public Property Placas() As String
        Get
            Return _placas
        End Get
        Set(ByVal value As String)
            _placas = value
        End Set
    End Property
    Public Property Activo() As Boolean
        Get
            Return _activo
        End Get
        Set(ByVal value As Boolean)
            _activo = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored list itself, and the setter replaces it outright, which can
    ''' leave it Nothing.
    ''' </summary>
    Public Property Skills() As List(Of Skill)
        Get
            Return _skills
        End Get
        Set(ByVal value As List(Of Skill))
            _skills = value
        End Set
    End Property

    Public Property Medidas() As List(Of Medida)
        Get
            Return _medidas
        End Get
        Set(ByVal value As List(Of Medida))
            _medidas = value
        End Set
    End Property
    Public Property IdProveedor() As Integer
        Get
            Return _idProveedor
        End Get
        Set(ByVal value As Integer)
            _idProveedor = value
        End Set
    End Property

    Public Property Rentas() As List(Of VehiculoRentaPeriodo)
        Get
            Return _rentas
        End Get
        Set(value As List(Of VehiculoRentaPeriodo))
            _rentas = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as String but kept in an Integer field, so the setter converts the text to a number
    ''' and the getter turns that number back into text; setting "007" reads back as "7", and text
    ''' that is not numeric fails the conversion.
    ''' </summary>
    Public Property IdEmpleado() As String
        Get
            Return _idEmpleado
        End Get
        Set(ByVal value As String)
            _idEmpleado = value
        End Set
    End Property
End Class

''' <summary>
''' Fields have no initializers, so both dates start at DateTime.MinValue, the ids at 0 and
''' OrdenCompra at Nothing.
''' </summary>
Public Class VehiculoRentaPeriodo
    Private _idRenta As Integer
    Private _idVehiculo As Integer
    Private _fechaInicioRenta As DateTime
    Private _fechaFinRenta As DateTime
    Private _ordenCompra As String

    Public Property IdRenta() As Integer
        Get
            Return _idRenta
        End Get
        Set(value As Integer)
            _idRenta = value
        End Set
    End Property

    Public Property IdVehiculo() As Integer
        Get
            Return _idVehiculo
        End Get
        Set(ByVal value As Integer)
            _idVehiculo = value
        End Set
    End Property
    Public Property FechaInicioRenta() As DateTime
        Get
            Return _fechaInicioRenta
        End Get
        Set(value As DateTime)
            _fechaInicioRenta = value
        End Set
    End Property

    Public Property FechaFinRenta() As DateTime
        Get
            Return _fechaFinRenta
        End Get
        Set(value As DateTime)
            _fechaFinRenta = value
        End Set
    End Property

    Public Property OrdenCompra() As String
        Get
            Return _ordenCompra
        End Get
        Set(value As String)
            _ordenCompra = value
        End Set
    End Property

End Class
End Namespace
