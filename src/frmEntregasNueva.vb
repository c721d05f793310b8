' Lets the user pick a departure date and type a departure time, checks the time's format, then
' asks OptimizacionRepo to create a request for the global company and branch. On success it
' raises SolicitudCreada and closes; on failure the form stays open for another try.
Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Optimizacion

Public Class frmEntregasNueva

#Region "Atributos"
    Private _utils As RegistroReparto.Utils
    Private _optimizacion As OptimizacionRepo
#End Region

#Region "Constructores"
    Public Sub New()
        InitializeComponent()
        _utils = New RegistroReparto.Utils
        _optimizacion = New OptimizacionRepo
    End Sub
#End Region

#Region "Overrides"
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' Only today through one month ahead can be picked, so past dates never reach the request.
        dtFechaSalida.MinDate = DateTime.Today
        dtFechaSalida.MaxDate = DateTime.Today.AddMonths(1)
        txtHoraSalida.Text = String.Empty
    End Sub
#End Region

#Region "Metodos"
    Private Sub CreaNuevaOptimizacion()
        ' Accepts only two-digit 24-hour HH:mm: "07:30" passes, while "7:30" or "24:00" fail and
        ' show a warning without calling the repository.
        Dim expHora As String = "^(0[0-9]{1}|1[0-9]{1}|2[0-3]{1}):(0[0-9]{1}|[1-5]{1}[0-9]{1})$"
        Dim fechaSalida As Date = dtFechaSalida.Value.Date
        Dim horaSalida As String = _utils.ObtenValor(txtHoraSalida)
        Dim resultado As Boolean

        If Not System.Text.RegularExpressions.Regex.IsMatch(horaSalida, expHora) Then
            MsgBox(String.Format(RegistroReparto.Reparto.Helpers.Mensajes.ObtenerMensaje("TD_HORA"), "HORA DE SALIDA"), MsgBoxStyle.Exclamation, "Error (Crear nueva salida)")
        Else
            resultado = False
            Dim mensaje As String = String.Empty


            Try
                resultado = _optimizacion.SolicitudOptimizacionCrea(Glb_Id_Empresa, Glb_Id_Sucursal, fechaSalida, horaSalida, mensaje)
            Catch ex As Exception
                _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Crear nueva salida)")
                ' Leaving here skips the result message and the event, so the form stays open.
                Exit Sub
            End Try

            _utils.MuestraMensaje(mensaje, "Crear nueva salida", resultado)

            If resultado = True Then
                ' Handlers run synchronously before Close is called.
                RaiseEvent SolicitudCreada()

                Me.Close()
            End If
        End If
    End Sub
#End Region

#Region "Eventos"
    Public Event SolicitudCreada()

    Private Sub btnNuevaSalida_Click(sender As Object, e As EventArgs) Handles btnNuevaSalida.Click
        CreaNuevaOptimizacion()
    End Sub
#End Region

End Class
