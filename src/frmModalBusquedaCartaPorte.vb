''' <summary>
''' A search dialog with no search logic of its own: it turns loading, closing, filter changes,
''' button clicks and grid clicks into events and passes its controls ByRef. Handlers of these
''' events fill the grid, set up the filters and read the user's choice. FormaCargada is raised on
''' load before the user can act, Busqueda runs the search, and Seleccionado, Seleccionar, Cancelar
''' and Cerrar report the selection and how the dialog ends.
''' </summary>
Public Class frmModalBusquedaCartaPorte
    Private _texto As String
    Sub New(ByVal texto As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me._texto = texto
    End Sub
    Public Event FormaCargada(ByRef grid As DataGridView, ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox, ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox,
                                       ByRef lblSugerencia As Label, ByRef txtSugerencia As TextBox)
    Public Event FiltroUnoCambio(ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox, ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox)
    Public Event FiltroDosCambio(ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox)
    Public Event Busqueda(ByRef grid As DataGridView, ByRef cbFiltro1 As ComboBox, ByRef cbFiltro2 As ComboBox, ByRef cbFiltro3 As ComboBox, ByRef txtSugerencia As TextBox)
    Public Event Seleccionado(ByRef grid As DataGridView, ByRef txtSeleccionado As TextBox)
    Public Event Seleccionar(ByRef grid As DataGridView, ByRef sender As frmModalBusquedaCartaPorte)
    Public Event Cancelar(ByRef sender As frmModalBusquedaCartaPorte)
    Public Event Cerrar(ByRef sender As frmModalBusquedaCartaPorte)
    ''' <summary>
    ''' FormaCargada is raised after the base load. The selection box is then disabled and cleared,
    ''' which discards any text a handler placed there.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As System.EventArgs)
        MyBase.OnLoad(e)
        RaiseEvent FormaCargada(Me.dgvBusqueda, Me.lblFiltro1, Me.cbFiltro1, Me.lblFiltro2, Me.cbFiltro2, Me.lblFiltro3, Me.cbFiltro3, Me.lblSugerencia, Me.txtSugerencia)
        Me.txtSeleccionado.Enabled = False
        Me.txtSeleccionado.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Cerrar handlers run before the base closing logic, but they receive only the form, so they
    ''' cannot cancel the close.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        RaiseEvent Cerrar(Me)
        MyBase.OnClosing(e)
    End Sub
    ''' <summary>
    ''' Filter one passes filters two and three as well, so a handler can refill the combos that
    ''' depend on it.
    ''' </summary>
    Private Sub cbFiltro1_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbFiltro1.SelectedValueChanged
        RaiseEvent FiltroUnoCambio(Me.lblFiltro1, Me.cbFiltro1, Me.lblFiltro2, Me.cbFiltro2, Me.lblFiltro3, Me.cbFiltro3)
    End Sub
    Private Sub cbFiltro2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbFiltro2.SelectedValueChanged
        RaiseEvent FiltroDosCambio(Me.lblFiltro2, Me.cbFiltro2, Me.lblFiltro3, Me.cbFiltro3)
    End Sub
    Private Sub cbFiltro3_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbFiltro3.SelectedValueChanged

    End Sub
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        RaiseEvent Seleccionar(Me.dgvBusqueda, Me)
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        RaiseEvent Busqueda(Me.dgvBusqueda, Me.cbFiltro1, Me.cbFiltro2, Me.cbFiltro3, Me.txtSugerencia)
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        RaiseEvent Cancelar(Me)
    End Sub
    ''' <summary>
    ''' Every cell click raises this, header cells included.
    ''' </summary>
    Private Sub dgvBusqueda_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBusqueda.CellClick
        RaiseEvent Seleccionado(Me.dgvBusqueda, Me.txtSeleccionado)
    End Sub


End Class
