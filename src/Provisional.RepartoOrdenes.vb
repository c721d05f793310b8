' Provisional stand-ins for the shared pieces (issue 4, branch `shared`) that the delivery-order
' forms call and that have not landed yet. Same signatures as the callers use; the lead drops this
' file at merge in favour of the shared ones.
Imports System.Data.SqlClient

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class FormulaFieldDefinition
        Public Property Text As String = ""
    End Class
    Public Class DataDefinition
        Private ReadOnly _f As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property FormulaFields(ByVal name As String) As FormulaFieldDefinition
            Get
                If Not _f.ContainsKey(name) Then _f(name) = New FormulaFieldDefinition
                Return _f(name)
            End Get
        End Property
    End Class
    Public Class ReportDocument
        Inherits System.ComponentModel.Component
        Public Property FileName As String = ""
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public Property DataSource As Object
        Public Sub Load(ByVal path As String)
            FileName = path
        End Sub
        Public Sub SetDataSource(ByVal data As Object)
            DataSource = data
        End Sub
    End Class
End Namespace

Public Class ProvisionalVisor
    Inherits DataGridView
    Private _src As Object
    Public Property ReportSource As Object
        Get
            Return _src
        End Get
        Set(value As Object)
            _src = value
            Dim rd = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If rd IsNot Nothing Then Me.DataSource = rd.DataSource
        End Set
    End Property
End Class

Public Class FrmReporte
    Inherits Form
    Public Visor As New ProvisionalVisor With {.Dock = DockStyle.Fill}
    Public Sub New()
        Controls.Add(Visor)
    End Sub
End Class

Public Class frmSupervisor
    Inherits Form
    Public txtPermisoAutorizacion As New TextBox
End Class

Public Class frmSelEmpleado
    Inherits Form
    Public txtSucursal As New TextBox
End Class

Public Class frmSelCliente
    Inherits Form
End Class

Partial Public Class dsAlmacen
    Inherits DataSet
End Class

Partial Module Conexiones
    Public Sub pubRellenarCboSucursales(ByVal Cbo As Object, ByVal Todas As Boolean)
        Cbo.Items.Clear()
        If Todas Then Cbo.Items.Add("TODAS")
        Using cmd As New SqlCommand("SELECT Id_Sucursal FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @E ORDER BY Id_Sucursal", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@E", Glb_Id_Empresa)
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    Cbo.Items.Add(Trim(dr(0).ToString))
                End While
            End Using
        End Using
    End Sub
    Public Function Pub_FechayHora_Str(ByVal Fecha As Date, ByVal Opcion As Integer) As String
        If Opcion = 1 Then Return Format(Fecha, "yyyy/MM/dd") & " 00:00:00"
        If Opcion = 2 Then Return Format(Fecha, "yyyy/MM/dd") & " 23:59:59"
        Return Format(Fecha, "yyyy/MM/dd HH:mm:ss")
    End Function
    Public Function Pub_Muestra_Fecha(ByVal Fecha As Object, ByVal Opcion As Integer) As String
        Return Format(CDate(Fecha), "dd/MM/yyyy")
    End Function
    Public Sub CLI_SP_TraerDatosxCliente(ByVal IdCliente As String)
        Glb_NombreCliente = ""
    End Sub
    Public Function TraeDatosCliente(ByVal Cliente As String, ByVal Moneda As String, ByVal a As String, ByVal b As Integer, ByVal c As String, ByVal d As String) As Array
        Return New String() {"0", ""}
    End Function
    Public Sub Exporta_a_Excel(ByVal Grid As DataGridView)
    End Sub
End Module

Partial Module VOficina
    Public Sub Key_SoloNumeros(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub
    Public Sub pubResalta(ByVal Txt As TextBox)
        Txt.SelectAll()
    End Sub
    Public Sub btnMostrar(ByVal Btn As Button)
    End Sub
End Module
