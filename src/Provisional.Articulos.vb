' Provisional stand-ins for pieces the shared branch (issue 4) writes: dropped at merge in favour
' of the shared ones. Same signatures as their callers in the articles part use.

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
