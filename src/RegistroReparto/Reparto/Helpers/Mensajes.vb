Namespace RegistroReparto.Reparto.Helpers
    ''' <summary>
    ''' The delivery forms' messages by key. Some are String.Format patterns ({0} the field, {1}
    ''' a limit); the LATITUD_/LONGITUD_ keys are the bounds of Mexico's territory in degrees.
    ''' An unknown key (or "") gives a general message.
    ''' </summary>
    Public Class Mensajes
        Private Shared ReadOnly _mensajes As New Dictionary(Of String, String) From {
            {"", "Operación no válida: verifique la información y la selección."},
            {"RENGLON_NO_SEL", "Seleccione un renglón."},
            {"EXCEDE_LONG", "El campo {0} excede la longitud máxima de {1} caracteres."},
            {"TD_DECIMAL", "El campo {0} debe ser un número decimal."},
            {"TD_HORA", "El campo {0} debe ser una hora con formato HH:MM (00:00 a 23:59)."},
            {"EMP_NOEAGLE", "Esta operación sólo está disponible para la empresa EAGLE."},
            {"PREGUNTA_RETORNO", "¿Desea indicar el retorno de la salida?"},
            {"DOM_LAT", "La latitud debe estar entre {1} y {0}."},
            {"DOM_LONG", "La longitud debe estar entre {1} y {0}."},
            {"LATITUD_NORTE", "32.72"},
            {"LATITUD_SUR", "14.53"},
            {"LONGITUD_ESTE", "-86.71"},
            {"LONGITUD_OESTE", "-118.37"}
        }

        Public Shared Function ObtenerMensaje(ByVal llave As String) As String
            Dim msg As String = Nothing
            If llave IsNot Nothing AndAlso _mensajes.TryGetValue(llave, msg) Then Return msg
            Return _mensajes("")
        End Function
    End Class
End Namespace
