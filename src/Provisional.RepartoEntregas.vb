' Provisional stand-ins for pieces the shared branch (issue 4) writes: RegistroReparto.Utils,
' RegistroReparto.Reparto.Helpers.Mensajes and frmBusquedaRegRep. Dropped at merge in favour of
' the shared ones; same signatures.
Namespace RegistroReparto
    Public Class Utils
        Public Sub ConfiguraGrid(ByRef dgv As DataGridView, Optional ByVal autoGenerate As Boolean = False)
            dgv.AutoGenerateColumns = autoGenerate
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.RowHeadersVisible = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.MultiSelect = False
        End Sub
        Public Sub ReadOnlyGrid(ByRef dgv As DataGridView, ByVal soloLectura As Boolean)
            For Each c As DataGridViewColumn In dgv.Columns
                c.ReadOnly = soloLectura
            Next
        End Sub
        Public Sub BindCombobox(ByRef cb As ComboBox, ByRef dt As DataTable)
            cb.DataSource = Nothing
            cb.DisplayMember = "descripcion"
            cb.ValueMember = "id"
            cb.DataSource = dt
            cb.Enabled = True
        End Sub
        Public Function ObtenValor(ByRef txt As TextBox) As String
            Return Trim(txt.Text)
        End Function
        Public Function ObtenValor(ByRef cb As ComboBox) As String
            If cb.DataSource Is Nothing OrElse cb.Items.Count = 0 OrElse Not cb.Enabled OrElse cb.SelectedValue Is Nothing Then Return "-01"
            Dim v = CStr(cb.SelectedValue)
            Return If(String.IsNullOrEmpty(v), "-01", v)
        End Function
        Public Sub LimpiaActiva(ByRef txt As TextBox)
            txt.Text = String.Empty
            txt.Enabled = True
        End Sub
        Public Sub LimpiaActiva(ByRef cb As ComboBox)
            cb.DataSource = Nothing
            cb.Items.Clear()
            cb.Enabled = True
        End Sub
        Public Sub LimpiaDesactiva(ByRef txt As TextBox)
            txt.Text = String.Empty
            txt.Enabled = False
        End Sub
        Public Sub LimpiaDesactiva(ByRef cb As ComboBox)
            cb.DataSource = Nothing
            cb.Items.Clear()
            cb.Enabled = False
        End Sub
        Public Sub MuestraMensaje(ByVal msg As String, ByVal titulo As String, ByVal ok As Boolean)
            MsgBox(msg, If(ok, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), titulo)
        End Sub
        Public Sub MuestraMensajeAdvertencia(ByVal msg As String, ByVal titulo As String)
            MsgBox(msg, MsgBoxStyle.Exclamation, titulo)
        End Sub
        Public Function MsgDialogYesNo(ByVal msg As String, ByVal titulo As String) As MsgBoxResult
            Return MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, titulo)
        End Function
        Public Function TablaDefecto() As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("id")
            dt.Columns.Add("descripcion")
            dt.Rows.Add("-01", "SELECCIONE")
            Return dt
        End Function
    End Class
End Namespace

Namespace RegistroReparto.Reparto.Helpers
    Public Class Mensajes
        Public Shared Function ObtenerMensaje(ByVal clave As String) As String
            Select Case clave
                Case "TD_HORA" : Return "El dato {0} debe ser una hora HH:MM"
                Case "TD_DECIMAL" : Return "El dato {0} debe ser un número"
                Case "EMP_NOEAGLE" : Return "Opción disponible sólo para la empresa EAGLE"
                Case "RENGLON_NO_SEL" : Return "Seleccione un renglón"
                Case "PREGUNTA_RETORNO" : Return "¿Registrar el retorno de la salida?"
                Case "EXCEDE_LONG" : Return "El dato {0} excede la longitud de {1}"
                Case "DOM_LAT" : Return "La latitud debe estar entre {1} y {0}"
                Case "DOM_LONG" : Return "La longitud debe estar entre {1} y {0}"
                Case "LATITUD_NORTE" : Return "32.72"
                Case "LATITUD_SUR" : Return "14.53"
                Case "LONGITUD_ESTE" : Return "-86.71"
                Case "LONGITUD_OESTE" : Return "-118.40"
            End Select
            Return "Operación no válida"
        End Function
    End Class
End Namespace

Public Class frmBusquedaRegRep
    Inherits Form
    Public Event PersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label, ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
    Public Event Buscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
    Public Event Aceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
    Public Event Cancelar(ByRef sender As frmBusquedaRegRep)
    Public Event Cerrar(ByRef sender As frmBusquedaRegRep)
    Public Event FiltroUnoCambio(ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label)
    Public grid As New DataGridView With {.Dock = DockStyle.Fill}
    Public filtro1 As New ComboBox, filtro2 As New ComboBox, filtro3 As New ComboBox
    Public lbl1 As New Label, lbl2 As New Label, lbl3 As New Label, lblSug As New Label
    Public txtSug As New TextBox
    Public WithEvents btnBuscar As New Button With {.Text = "Buscar"}
    Public WithEvents btnAceptar As New Button With {.Text = "Aceptar"}
    Public WithEvents btnCancelar As New Button With {.Text = "Cancelar"}
    Public Sub New()
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 60}
        p.Controls.AddRange(New Control() {lbl1, filtro1, lbl2, filtro2, lbl3, filtro3, lblSug, txtSug, btnBuscar, btnAceptar, btnCancelar})
        Controls.Add(grid)
        Controls.Add(p)
        Width = 800 : Height = 450
        AddHandler filtro1.SelectedValueChanged, Sub() RaiseEvent FiltroUnoCambio(filtro1, lbl1, filtro2, lbl2)
    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        RaiseEvent PersonalizaForma(grid, filtro1, lbl1, filtro2, lbl2, filtro3, lbl3, txtSug, lblSug)
    End Sub
    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        RaiseEvent Cerrar(Me)
        MyBase.OnFormClosed(e)
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        RaiseEvent Buscar(filtro1, filtro2, filtro3, txtSug, grid)
    End Sub
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        RaiseEvent Aceptar(grid, Me)
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        RaiseEvent Cancelar(Me)
    End Sub
End Class
