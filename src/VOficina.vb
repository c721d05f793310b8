Imports System.Data.SqlClient

''' <summary>
''' Helpers of the office forms: permissions of the user's profile and the small UI helpers
''' that several forms share.
''' </summary>
Public Module VOficina

    ''' <summary>
    ''' Enables each button from the actions that the user's profile may do on the form
    ''' (NUEVO, MODIFICAR, CONSULTAR, ELIMINAR). A button may be Nothing.
    ''' </summary>
    Public Sub EvaluarAcciones(ByVal Forma As String, ByVal BtnNuevo As Object, ByVal BtnModificar As Object,
                               ByVal BtnConsultar As Object, ByVal BtnEliminar As Object)
        Dim acciones As New List(Of String)
        Using cmd As New SqlCommand("SELECT A.Accion FROM Gob_Usuarios U INNER JOIN Gob_PerfilesAcciones A ON A.Id_Perfil = U.Id_Perfil " &
                                    "WHERE U.Usuario = @Usuario AND A.Forma = @Forma", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            cmd.Parameters.AddWithValue("@Forma", Trim(Forma))
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    acciones.Add(UCase(Trim(dr("Accion").ToString)))
                End While
            End Using
        End Using
        If BtnNuevo IsNot Nothing Then BtnNuevo.Enabled = acciones.Contains("NUEVO")
        If BtnModificar IsNot Nothing Then BtnModificar.Enabled = acciones.Contains("MODIFICAR")
        If BtnConsultar IsNot Nothing Then BtnConsultar.Enabled = acciones.Contains("CONSULTAR")
        If BtnEliminar IsNot Nothing Then BtnEliminar.Enabled = acciones.Contains("ELIMINAR")
    End Sub

End Module
