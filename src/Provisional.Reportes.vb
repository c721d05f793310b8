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

' Provisional (part Reportes): two
' globals several parts set (BtnCancelar, selImagen), same signatures; dropped at merge.
Partial Module NetVariables
    Public BtnCancelar As Boolean
    Public selImagen As Byte()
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
