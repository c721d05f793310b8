Imports System.Data.SqlClient

Namespace RegistroReparto
    ''' <summary>
    ''' Data access of the RegistroReparto layer: parameterised queries and the regrep stored
    ''' procedures. A procedure that writes returns one row (exito, mensaje, id).
    ''' </summary>
    Friend Class RegRepDatos

        ''' <summary>Runs a statement or a stored procedure; pars holds name/value pairs ("@Empresa", value, ...).</summary>
        Private Shared Function Llena(ByVal texto As String, ByVal tipo As CommandType, ByVal pars() As Object) As DataTable
            Dim dt As New DataTable
            Using cmd = AlmComando(texto, Nothing, pars)
                cmd.CommandType = tipo
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>Runs a parameterised SELECT and returns its rows.</summary>
        Public Shared Function Consulta(ByVal sql As String, ParamArray pars() As Object) As DataTable
            Return Llena(sql, CommandType.Text, pars)
        End Function

        ''' <summary>Runs a stored procedure that returns one result set.</summary>
        Public Shared Function TablaSp(ByVal sp As String, ParamArray pars() As Object) As DataTable
            Return Llena(sp, CommandType.StoredProcedure, pars)
        End Function

        ''' <summary>
        ''' Runs a stored procedure that writes and answers (exito, mensaje, id): mensaje and id come
        ''' back by reference.
        ''' </summary>
        Public Shared Function EjecutaId(ByVal sp As String, ByRef mensaje As String, ByRef id As String, ParamArray pars() As Object) As Boolean
            Dim dt As DataTable = TablaSp(sp, pars)
            If dt.Rows.Count = 0 Then
                mensaje = "Sin respuesta de " & sp
                Return False
            End If
            mensaje = dt.Rows(0)("mensaje").ToString
            id = dt.Rows(0)("id").ToString
            Return CBool(dt.Rows(0)("exito"))
        End Function

        ''' <summary>Ejecuta without the id.</summary>
        Public Shared Function Ejecuta(ByVal sp As String, ByRef mensaje As String, ParamArray pars() As Object) As Boolean
            Dim id As String = String.Empty
            Return EjecutaId(sp, mensaje, id, pars)
        End Function

        ''' <summary>Puts the "-01" (none) row first in an id/descripcion table.</summary>
        Public Shared Function ConNinguno(ByVal dt As DataTable) As DataTable
            Dim r = dt.NewRow()
            r("id") = "-01"
            r("descripcion") = "SELECCIONE"
            dt.Rows.InsertAt(r, 0)
            Return dt
        End Function

        Public Shared Function Texto(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return String.Empty
            Return v.ToString.Trim
        End Function

        Public Shared Function Entero(ByVal v As Object) As Integer
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            Return CInt(v)
        End Function

        Public Shared Function Decimal_(ByVal v As Object) As Decimal
            If v Is Nothing OrElse IsDBNull(v) Then Return 0D
            Return CDec(v)
        End Function

        Public Shared Function Logico(ByVal v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            Return CBool(v)
        End Function

        Public Shared Function Fecha(ByVal v As Object) As DateTime
            If v Is Nothing OrElse IsDBNull(v) Then Return DateTime.MinValue
            Return CDate(v)
        End Function
    End Class
End Namespace
