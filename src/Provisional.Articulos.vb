' Provisional stand-ins for pieces the shared branch (issue 4) writes: dropped at merge in favour
' of the shared ones. Same signatures as their callers in the articles part use.

Namespace Global.CrystalDecisions.CrystalReports.Engine
    ''' <summary>Provisional: the report document the article and family forms fill.</summary>
    Public Class ReportDocument
        Public FileName As String = ""
        Public DataSource As Object
        Public ReadOnly DataDefinition As New DataDefinitionStandIn
        Public Sub Load(ByVal Ruta As String)
            FileName = Ruta
        End Sub
        Public Sub SetDataSource(ByVal Datos As Object)
            DataSource = Datos
        End Sub
    End Class
    Public Class DataDefinitionStandIn
        Private ReadOnly _campos As New Dictionary(Of String, FormulaFieldStandIn)
        Public ReadOnly Property FormulaFields(ByVal Nombre As String) As FormulaFieldStandIn
            Get
                If Not _campos.ContainsKey(Nombre) Then _campos(Nombre) = New FormulaFieldStandIn
                Return _campos(Nombre)
            End Get
        End Property
    End Class
    Public Class FormulaFieldStandIn
        Public Text As String = ""
    End Class
End Namespace

''' <summary>Provisional: the report window with its viewer.</summary>
Public Class FrmReporte
    Inherits Form
    Public Visor As New VisorStandIn
End Class
Public Class VisorStandIn
    Public ReportSource As Object
End Class

''' <summary>Provisional base of the typed data set.</summary>
Partial Public Class dsAlmacen
    Inherits DataSet
End Class


''' <summary>Provisional: the supervisor's approval (sets Supervisor "SI"/"NO").</summary>
Public Class frmSupervisor
    Inherits Form
    Private Sub frmSupervisor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Supervisor = If(MsgBox("Autoriza el supervisor?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes, "SI", "NO")
        Close()
    End Sub
End Class

''' <summary>Provisional: the article picker (sets Glb_Articulo).</summary>
Public Class FrmSelArtTaldedex
    Inherits Form
End Class

Namespace RegistroReparto
    ''' <summary>Provisional: message boxes of the delivery module.</summary>
    Public Class Utils
        Public Sub MuestraMensajeAdvertencia(ByVal Mensaje As String, ByVal Titulo As String)
            MsgBox(Mensaje, MsgBoxStyle.Exclamation, Titulo)
        End Sub
    End Class
End Namespace
Namespace RegistroReparto.Reparto.Helpers
    ''' <summary>Provisional: the delivery module's message texts.</summary>
    Public Class Mensajes
        Public Shared Function ObtenerMensaje(ByVal Clave As String) As String
            Return Clave
        End Function
    End Class
End Namespace
