' Builds the form's filter state and routes lookups. On load it gives the region, zone and branch
' tables a fresh single VAL column, sets the date range to the current month, hides three tab
' strips and runs the zone handler once. The Consulta helpers each pass one key to ConsultaInfo in
' its own slot.
Imports CefSharp
Imports CircularProgressBar
Imports CefSharp.WinForms
Imports Newtonsoft.Json
Imports System.Web

Partial Public Class frmReparto
    Inherits System.Windows.Forms.Form

    Friend WithEvents DgvEntregasSucZalberix As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleUnidadesZalberix As DataGridViewTextBoxColumn

#Region "             Variables"

    Dim _sucursalEspecifica As String = String.Empty
    Dim _salidaEspecifica As String = String.Empty
    Dim _movimientoEspecifico As Integer = 0

    Dim miBackWorker As New miBackWorker

    Dim _cambiando As Boolean = False

    Dim opcion As Integer = 1   '1->Sucursales; 2->Zonas

#End Region

#Region "             Constructor y destructor"
    Public Sub New()

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _conexiones = New RegistroReparto.Reporte.RegistroRepartoConexiones

    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' ByRef lets each call replace the form's own table field, which discards any earlier
        ' rows.
        InicializaTabla(dtRegiones)
        InicializaTabla(dtZonas)
        InicializaTabla(dtSucursales)

        Glb_Id_Empresa = "EAGLE"
        CargaRegiones()

        ' On 15 March this gives a range from 1 March to 15 March.
        dtFechaInicio.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        dtFechaFin.Value = Date.Today

        ' Called directly with null sender and arguments, so the handler must not use them.
        lbZona_SelectedIndexChanged(Nothing, Nothing)

        OcultaTabs(TabZonasIndicadoresGrafica)
        OcultaTabs(TabSucursalesIndicadoresGrafica)
        OcultaTabs(TabDetalleSucursalIndicadoresGrafico)

        CambiosVisuales()
    End Sub

    Private Sub OcultaTabs(ByRef t As TabControl)

        ' A zero-width, one-pixel header with Fixed sizing leaves only the pages visible.
        t.ItemSize = New Size(0, 1)
        t.SizeMode = TabSizeMode.Fixed

    End Sub

    Private Sub InicializaTabla(ByRef dt As DataTable)
        dt = Nothing
        dt = New DataTable
        dt.Columns.Add("VAL", GetType(String))

    End Sub

    Private Sub BindListBox(ByRef lb As ListBox, ByRef dt As DataTable)

        ' Clearing the source first lets the members change without rebinding the old table. The
        ' table must have id and descripcion columns.
        lb.DataSource = Nothing


        lb.ValueMember = "id"
        lb.DisplayMember = "descripcion"
        lb.DataSource = dt

    End Sub

    Private Sub SeleccionarTodo(ByRef lista As ListBox)

        ' Every item stays selected only when the list allows multiple selection.
        For i As Integer = 0 To lista.Items.Count - 1
            lista.SetSelected(i, True)  'i = index; .-> value
        Next

    End Sub


    Private Sub InfoATabla(ByRef lb As ListBox, ByRef dt As DataTable)
        Dim dr As DataRow = Nothing
        Dim valores() As String
        Dim val As String = String.Empty

        For i As Integer = 0 To lb.SelectedItems.Count - 1
            dr = dt.NewRow
            ' Rows are appended and never cleared. "12 - A" yields "12", and text without a dash
            ' is kept whole.
            valores = lb.GetItemText(lb.SelectedItems(i)).Split("-"c)    'De la CADENA -> ID-DESC
            val = Trim(valores(0))
            dr("VAL") = val             'Solo el ID
            dt.Rows.Add(dr)

        Next

    End Sub

    Private Sub ConsultaZona(ByRef zonaEspecifica As String)
        ConsultaInfo(Tipo.Zona, zonaEspecifica, String.Empty, String.Empty, 0)
    End Sub

    Private Sub ConsultaSucursal(ByRef sucursalEspecifica As String)
        ' The order is zone, branch, trip, movement, so each value must sit in its own slot; the
        ' others go empty.
        ConsultaInfo(Tipo.Sucursal, String.Empty, sucursalEspecifica, String.Empty, 0)
    End Sub

    Private Sub ConsultaSalida(ByRef salidaEspecifica As String)
        ConsultaInfo(Tipo.Salida, String.Empty, String.Empty, salidaEspecifica, 0)
    End Sub

    Private Sub ConsultaMovimiento(ByRef salidaEspecifica As String, ByRef movimiento As Integer)
        ' The trip goes in the trip slot, with the movement number beside it.
        ConsultaInfo(Tipo.Movimiento, String.Empty, String.Empty, salidaEspecifica, movimiento)
    End Sub
#End Region


End Class
