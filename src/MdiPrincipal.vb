Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' The main window: the companies in CboEmpresas (the current one is Glb_Id_Empresa) and a menu
''' that opens each form of the program as an MDI child.
''' </summary>
Public Class MdiPrincipal

    Private Sub MdiPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IniciaSesion()
        AgregaMenus()
    End Sub

    ''' <summary>
    ''' Sets the user, company and branch of the session from the program's settings and the
    ''' database, and lists the companies.
    ''' </summary>
    Public Sub IniciaSesion()
        Glb_Usuario = If(ConfigurationManager.AppSettings("Usuario"), "ADMIN")
        Glb_Id_Sucursal = If(ConfigurationManager.AppSettings("Sucursal"), "MATRIZ")
        GlbRutaAccesoReportes = If(ConfigurationManager.AppSettings("RutaReportes"), "Reportes")
        GlbXmlRutaAccesoReportes = GlbRutaAccesoReportes
        Using cmd As New SqlCommand("SELECT U.Id, P.Tipo, U.Grupo, U.Alm_Ver_Costos FROM Gob_Usuarios U " &
                                    "INNER JOIN Gob_Perfiles P ON P.Id = U.Id_Perfil WHERE U.Usuario = @Usuario", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Glb_Usuario)
            Using dr = cmd.ExecuteReader()
                If dr.Read() Then
                    Glb_Id_Usuario = CInt(dr("Id"))
                    Glb_TipoPerfil = Trim(dr("Tipo").ToString)
                    Glb_GrupoUsuario = Trim(dr("Grupo").ToString)
                    Glb_Alm_Ver_Costos = Trim(dr("Alm_Ver_Costos").ToString)
                End If
            End Using
        End Using
        pubRellenarCboEmpresas(CboEmpresas, False)
        Dim empresa = If(ConfigurationManager.AppSettings("Empresa"), "")
        CboEmpresas.Text = If(CboEmpresas.Items.Contains(empresa), empresa, If(CboEmpresas.Items.Count > 0, CboEmpresas.Items(0).ToString, ""))
        LblUsuario.Text = "Usuario: " & Glb_Usuario & "  Sucursal: " & Glb_Id_Sucursal
    End Sub

    Private Sub CboEmpresas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboEmpresas.SelectedIndexChanged
        Glb_Id_Empresa = CboEmpresas.Text
        DatosEmpresa(Glb_Id_Empresa)
    End Sub

    ''' <summary>Shows a form as an MDI child, or brings it to the front when it is open.</summary>
    Public Sub AbreForma(ByVal Forma As Form)
        If Not Forma.Visible Then Forma.MdiParent = Me
        Forma.Show()
        Forma.BringToFront()
    End Sub

    Private Sub Agrega(ByVal Menu As ToolStripMenuItem, ByVal Texto As String, ByVal Abre As Action)
        Menu.DropDownItems.Add(Texto, Nothing, Sub() Abre())
    End Sub

    ''' <summary>One entry a form, grouped by part.</summary>
    Private Sub AgregaMenus()
        ' articles and catalogues
        ' transfers
        ' receipts, adjustments, returns, counts
        ' delivery orders
        ' deliveries, trips, delivery settings
        Agrega(MnuReparto, "Entregas del día", Sub() AbreForma(New frmEntregasPrincipal))
        Agrega(MnuReparto, "Nueva solicitud de optimización", Sub() AbreForma(New frmEntregasNueva))
        Agrega(MnuReparto, "Autorización de solicitudes", Sub() AbreForma(New frmEntregasParcialAutorizacion))
        Agrega(MnuReparto, "Salidas", Sub() AbreForma(New frmSalidasPrincipal))
        Agrega(MnuReparto, "Configuración de reparto", Sub() AbreForma(New frmConfiguracionOpciones))
        Agrega(MnuReparto, "Vehículos de renta", Sub() AbreForma(New frmVehiculosRenta))
        Agrega(MnuReparto, "Vehículo de reparto", Sub()
                                                       Dim id = InputBox("Número del vehículo (activo fijo)", "Vehículo de reparto")
                                                       If IsNumeric(id) Then AbreForma(New FrmDimensionesReparto(CInt(id)))
                                                   End Sub)
        Agrega(MnuReparto, "Domicilio de almacén", Sub() AbreForma(New frmModificaDomicilioAlmacen))
        ' delivery reports
        ' Carta Porte
        ' CFDI
        ' stock reports and kardex
        ' dashboards and purchasing
        ' CRM
        ' workshop, gifts, document control
        For Each m As ToolStripMenuItem In MenuPrincipal.Items
            m.Visible = m Is MnuVentanas OrElse m.DropDownItems.Count > 0
        Next
    End Sub

End Class
