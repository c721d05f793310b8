' Provisional (part Reportes): minimal stand-ins of pieces that the shared branch (issue 4) writes:
' the CrystalDecisions report document and viewer, FrmReporte, the dsAlmacen DataSet and its
' RptMovtosAlmacen table. The lead drops this file at merge in favour of the shared ones.
Imports System.Windows.Forms

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class FormulaFieldDefinition
        Public Property Text As String = ""
    End Class
    Public Class FormulaFieldDefinitions
        Private ReadOnly _campos As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal nombre As String) As FormulaFieldDefinition
            Get
                If Not _campos.ContainsKey(nombre) Then _campos(nombre) = New FormulaFieldDefinition
                Return _campos(nombre)
            End Get
        End Property
    End Class
    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class
    Public Class ReportDocument
        Inherits System.ComponentModel.Component
        Public Property FileName As String = ""
        Public Property DataSource As Object
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public Sub Load(ByVal ruta As String)
            FileName = ruta
        End Sub
        Public Sub SetDataSource(ByVal datos As Object)
            DataSource = datos
        End Sub
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits DataGridView
        Private _fuente As Object
        Public Property ReportSource As Object
            Get
                Return _fuente
            End Get
            Set(value As Object)
                _fuente = value
                Dim doc = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If doc IsNot Nothing Then DataSource = doc.DataSource
            End Set
        End Property
    End Class
End Namespace

Public Class FrmReporte
    Inherits Form
    Public Visor As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}
    Public Sub New()
        Controls.Add(Visor)
    End Sub
End Class

Partial Public Class dsAlmacen
    Inherits DataSet

    Public Class RptMovtosAlmacenDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("RptMovtosAlmacen")
        End Sub
    End Class
End Class

' Provisional (part Reportes): minimal versions of the shared helpers (issue 4) and of two
' globals several parts set (BtnCancelar, selImagen), same signatures; dropped at merge.
Partial Module NetVariables
    Public BtnCancelar As Boolean
    Public selImagen As Byte()
End Module

Partial Module Conexiones

    Private Sub LlenaCombo(ByVal Cbo As Object, ByVal Sql As String, ByVal Todos As Boolean, ByVal ParamArray Params() As Object)
        Dim dt As New DataTable
        dt.Columns.Add("Valor") : dt.Columns.Add("Texto")
        If Todos Then dt.Rows.Add("0", "TODOS")
        Using cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            For i = 0 To Params.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Params(i))
            Next
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    dt.Rows.Add(Trim(dr(0).ToString), Trim(dr(1).ToString))
                End While
            End Using
        End Using
        Cbo.DataSource = Nothing
        Cbo.ValueMember = "Valor"
        Cbo.DisplayMember = "Texto"
        Cbo.DataSource = dt
    End Sub

    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Todos As Boolean, Optional ByVal Tipos As Object = Nothing)
        Cbo.Items.Clear()
        If Todos Then Cbo.Items.Add("TODOS")
        Using cmd As New SqlClient.SqlCommand("SELECT Id_Sucursal FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @e ORDER BY Id_Sucursal", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@e", Glb_Id_Empresa)
            Using dr = cmd.ExecuteReader()
                While dr.Read() : Cbo.Items.Add(Trim(dr(0).ToString)) : End While
            End Using
        End Using
    End Sub

    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Empresa As String, ByVal Opciones() As Object)
        Dim e = Glb_Id_Empresa
        Glb_Id_Empresa = Empresa
        Try
            pubRellenarCboSucursales(Cbo, CBool(Opciones(1)))
        Finally
            Glb_Id_Empresa = e
        End Try
    End Sub

    Public Sub pubRellenarCboSucursalesTrapasos(ByVal Cbo As Object, ByVal Empresa As String, ByVal Grupo As String, ByVal Opcion As Integer, ByVal Todos As Boolean, ByVal Excluir As String)
        pubRellenarCboSucursales(Cbo, Empresa, New Object() {Grupo, Todos, Excluir})
    End Sub

    Public Sub pubRellenarCboSucursalesTodas(ByVal Cbo As Object, ByVal Tipo As Object)
        LlenaCombo(Cbo, "SELECT Id_Sucursal, Id_Sucursal FROM Gob_Sucursales WHERE @p0 = '' OR @p0 = '0' OR Cve_Tipo = @p0 ORDER BY Id_Sucursal", True, If(Tipo, "").ToString)
    End Sub

    Public Sub CargaDivisiones(ByVal Cbo As Object, ByVal Todos As Boolean)
        LlenaCombo(Cbo, "SELECT Division, Nombre FROM alm.Divisiones ORDER BY Nombre", Todos)
    End Sub
    Public Sub CargaDepartamentos(ByVal Cbo As Object, ByVal Division As Object, ByVal Todos As Boolean)
        LlenaCombo(Cbo, "SELECT Depto, Nombre FROM alm.Departamentos ORDER BY Nombre", Todos)
    End Sub
    Public Sub CargaFamilias(ByVal Cbo As Object, ByVal Division As Object, ByVal Depto As Object, ByVal Todos As Boolean)
        LlenaCombo(Cbo, "SELECT Familia, Nombre FROM alm.Familias ORDER BY Nombre", Todos)
    End Sub
    Public Sub CargaMarcas(ByVal Cbo As Object, ByVal Tipo As String, ByVal Todos As Boolean)
        LlenaCombo(Cbo, "SELECT Marca, Nombre FROM alm.Marcas ORDER BY Nombre", Todos)
    End Sub

    Public Function ExisteArticulo(ByVal Articulo As String, ByVal Tipo As String, ByVal Tx As SqlClient.SqlTransaction) As Integer
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM alm.Articulos WHERE Articulo = @a", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@a", Trim(Articulo))
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    Public Function TraeArticulo(ByVal Articulo As String, Optional ByVal Campo As String = "") As String
        Using cmd As New SqlClient.SqlCommand("SELECT Nombre FROM alm.Articulos WHERE Articulo = @a", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@a", Trim(Articulo))
            Return Trim(If(cmd.ExecuteScalar(), "").ToString)
        End Using
    End Function

    Public Function Pub_FechayHora_Str(ByVal Fecha As Date, ByVal Opcion As Integer) As String
        If Opcion = 2 Then Return Format(Fecha, "yyyy/MM/dd")
        Return Format(Fecha, "yyyy/MM/dd HH:mm:ss")
    End Function

    Public Sub Exporta_a_Excel(ByVal Grid As DataGridView)
    End Sub

    Public Sub pubResalta(ByVal Txt As TextBox)
        Txt.SelectAll()
    End Sub

    Public Sub Key_SoloNumeros(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

End Module

Public Class frmArticulosFincados
    Inherits Form
    Public TxtArticulo As New TextBox, txt_Id_Sucursal As New TextBox, txtNombreArticulo As New TextBox
End Class

Public Class frmSupervisor
    Inherits Form
    Public txtPermisoAutorizacion As New TextBox
End Class

Public Class FrmSelArtTaldedex
    Inherits Form
End Class

Public Class frmSelArticulo
    Inherits Form
    Public cmbEstatus As New ComboBox
End Class

Public Class frmSelPedimento
    Inherits Form
End Class

Public Class FrmSelImagen
    Inherits Form
End Class
