Namespace CreacionCartaPorte.Validacion
''' <summary>
''' The location key object is built once, in the constructor, rather than on each validation.
''' </summary>
Public Class ValidadorUbicacion
    Implements IValidador
    Private _parametros As DataTable
    Private _llave As calvaTix.CreacionCartaPorte.Identificadores.Ubicacion

    Public Sub New(ByVal parametros As DataTable)
        _parametros = parametros
        _llave = New calvaTix.CreacionCartaPorte.Identificadores.Ubicacion
    End Sub

    ''' <summary>
    ''' Exact, case-sensitive match on "clave"; the first matching row wins, and a missing key
    ''' throws.
    ''' </summary>
    Private Function EncuentraParametroPorLlave(ByRef llave As String) As String
        For Each fila As DataRow In _parametros.Rows
            If fila("clave").ToString().Equals(llave) Then
                Return fila("valor")
            End If
        Next
        Throw New Exception("No se pudo encontrar el parámetro " & llave)
    End Function

End Class
End Namespace
