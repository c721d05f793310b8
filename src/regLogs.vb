' Writes log entries through a stored procedure. AgregarLog packs five strings into a one-row
' DataTable and passes it, with an operation code, to OperacionLogSP. OperacionLogSP turns the
' dictionary into parameters on Glb_cnnServer and returns the result set as a DataTable. Errors
' end in a message box, not an exception.
Imports System.Data.SqlClient
Imports calvaTix.Conexiones
Public Class regLogs

    ''' <summary>
    ''' infoLogs needs at least five elements. Fewer raise an index error that the Catch reports,
    ''' and extra elements are ignored.
    ''' </summary>
    Public Sub AgregarLog(infoLogs As String())
        Try
            Dim tempLogs As New DataTable
            tempLogs.Columns.Add("Campo1")
            tempLogs.Columns.Add("Campo2")
            tempLogs.Columns.Add("Campo3")
            tempLogs.Columns.Add("Campo4")
            tempLogs.Columns.Add("Campo5")
            tempLogs.Rows.Add(infoLogs(0), infoLogs(1), infoLogs(2), infoLogs(3), infoLogs(4))

            Dim _params As Dictionary(Of String, Object)
            'antes de realizar la consulta
            _params = New Dictionary(Of String, Object) From {
                {"nameProcedure", "logs.ABCLogs"},
                {"@Operacion", 1},
                {"@dtTdatos", tempLogs}
            }
            OperacionLogSP(_params)
        Catch ex As Exception
            MsgBox("Error en el registro del Log: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On any error the handler shows a message box, and the function returns Nothing.
    ''' </summary>
    Public Function OperacionLogSP(params As Dictionary(Of String, Object)) As DataTable
        On Error GoTo Err_Ejecutar
        Glb_cnnServer.Dispose()

        Dim cmd As SqlCommand = Nothing
        cmd = New SqlCommand(params("nameProcedure").ToString, Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0

        ' Skip(1) relies on nameProcedure being the first key added, because the dictionary
        ' enumerates in insertion order when nothing has been removed.
        Dim paramKeys = params.Keys.Skip(1).ToArray() ' Excluimos "nameProcedure"

        For Each key In paramKeys
            ' Null values are skipped, so no parameter is sent for them.
            If params.ContainsKey(key) AndAlso params(key) IsNot Nothing Then
                ' Agregar parámetro al comando y establecer su dirección
                cmd.Parameters.Add(key, GetSqlDbType(params(key)))
                cmd.Parameters(key).Value = params(key)
                cmd.Parameters(key).Direction = If(key = "@iError" Or key = "@msg", ParameterDirection.Output, ParameterDirection.Input)
            End If
        Next

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        cmd = Nothing
        Return dt
Err_Ejecutar:
        MsgBox("Error en la consulta (GetConsultaSP). " & Err.Description, MsgBoxStyle.Critical, Application.ProductName)
    End Function

    Private Function GetSqlDbType(value As Object) As SqlDbType
        If TypeOf value Is Integer Then
            Return SqlDbType.Int
        ElseIf TypeOf value Is String Then
            Return SqlDbType.NVarChar
        ElseIf TypeOf value Is Date Then
            Return SqlDbType.DateTime
        ElseIf TypeOf value Is DataTable Then
            Return SqlDbType.Structured
        Else
            Return SqlDbType.NVarChar
        End If
    End Function
End Class
