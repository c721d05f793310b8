' Fetches the parameter rows for one tab by calling stored procedure ccp.Parametros through the
' inherited CreaSp, Cm and ObtenDataSet members, and returns only the first result table.
Imports System.Data.SqlClient

Namespace CreacionCartaPorte
    Public Class ValidacionConexiones : Inherits ConexionesCartaPorte


        Public Function ObtenParametrosPestana(ByRef pestana As String) As DataTable
            CreaSp("ccp.Parametros")
            Cm.Parameters.AddWithValue("@ParCadPestana", pestana)
            Cm.Parameters("@ParCadPestana").Direction = ParameterDirection.Input

            Return ObtenDataSet().Tables(0)
        End Function
        Public Sub New()
        End Sub


    End Class
End Namespace
