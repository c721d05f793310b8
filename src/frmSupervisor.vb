Imports System.Data.SqlClient

''' <summary>
''' Asks a supervisor's user and password to authorise an operation. With txtPermisoAutorizacion
''' set, the supervisor's profile must hold that permission (Gob_PerfilesPermisos); without it,
''' the permission SUPERVISOR. Sets Supervisor ("SI"/"NO") and Glb_Reg_Supervisor.
''' </summary>
Public Class frmSupervisor

    Private Sub frmSupervisor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Supervisor = "NO"
        Glb_Reg_Supervisor = ""
        txtUsuario.Text = ""
        txtPassword.Text = ""
        lblPermiso.Text = If(Trim(txtPermisoAutorizacion.Text) = "", "", "Permiso: " & Trim(txtPermisoAutorizacion.Text))
        txtUsuario.Focus()
    End Sub

    ''' <summary>True when the user and password match an active user whose profile holds the permission.</summary>
    Public Function Autoriza(ByVal Usuario As String, ByVal Password As String, ByVal Permiso As String) As Boolean
        If Trim(Permiso) = "" Then Permiso = "SUPERVISOR"
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM Gob_Usuarios U INNER JOIN Gob_PerfilesPermisos P ON P.Id_Perfil = U.Id_Perfil " &
                                    "WHERE U.Usuario = @Usuario AND U.Password = @Password AND U.Estatus = 'ACTIVO' AND P.Permiso = @Permiso", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Trim(Usuario))
            cmd.Parameters.AddWithValue("@Password", Password)
            cmd.Parameters.AddWithValue("@Permiso", Trim(Permiso))
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Autoriza(txtUsuario.Text, txtPassword.Text, txtPermisoAutorizacion.Text) Then
            Supervisor = "SI"
            Glb_Reg_Supervisor = Trim(txtUsuario.Text)
            Close()
        Else
            Supervisor = "NO"
            Glb_Reg_Supervisor = ""
            MsgBox("Usuario o contraseña incorrectos, o el usuario no tiene el permiso.", MsgBoxStyle.Critical, "Autorización de supervisor")
            txtPassword.Text = ""
            txtUsuario.Focus()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Supervisor = "NO"
        Glb_Reg_Supervisor = ""
        Close()
    End Sub

    Private Sub frmSupervisor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The next caller sets its own permission (or none).
        txtPermisoAutorizacion.Text = ""
    End Sub

End Class
