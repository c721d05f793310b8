''' <summary>
''' The generic search dialog: it has no search of its own. The form that opens it answers its
''' events: PersonalizaForma (on load: the labels, filters and grid), FiltroUnoCambio (the first
''' filter changed), Buscar, Aceptar (the chosen row), Cancelar and Cerrar (on closing).
''' </summary>
Public Class frmBusquedaRegRep

    ''' <summary>
    ''' Every argument is ByRef, but the form passes local copies of its control references. A
    ''' handler can change the controls' contents and properties, but assigning another object to a
    ''' parameter never replaces the form's own control.
    ''' </summary>
    Public Event PersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label,
                                  ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label,
                                  ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
    Public Event FiltroUnoCambio(ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label)
    Public Event Buscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
    Public Event Aceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
    Public Event Cancelar(ByRef sender As frmBusquedaRegRep)
    Public Event Cerrar(ByRef sender As frmBusquedaRegRep)

    ''' <summary>
    ''' Stays False until the load handler has raised PersonalizaForma.
    ''' </summary>
    Private _cargada As Boolean

    Private Sub frmBusquedaRegRep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g = Grid, f1 = cbFiltro1, l1 = lblFiltro1, f2 = cbFiltro2, l2 = lblFiltro2, f3 = cbFiltro3, l3 = lblFiltro3, t = txtSugerencia, ls = lblSugerencia
        RaiseEvent PersonalizaForma(g, f1, l1, f2, l2, f3, l3, t, ls)
        _cargada = True
    End Sub

    Private Sub cbFiltro1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFiltro1.SelectedIndexChanged
        ' Changes to the first filter's selection made before loading finishes, such as while the
        ' host fills it in PersonalizaForma, are not passed to FiltroUnoCambio.
        If Not _cargada Then Exit Sub
        Dim f1 = cbFiltro1, l1 = lblFiltro1, f2 = cbFiltro2, l2 = lblFiltro2
        RaiseEvent FiltroUnoCambio(f1, l1, f2, l2)
    End Sub

    ''' <summary>
    ''' The Buscar button and the Enter key both end here. The form fills nothing itself, so the
    ''' grid shows results only if the Buscar handler loads them.
    ''' </summary>
    Public Sub EjecutaBusqueda()
        Dim f1 = cbFiltro1, f2 = cbFiltro2, f3 = cbFiltro3, t = txtSugerencia, g = Grid
        RaiseEvent Buscar(f1, f2, f3, t, g)
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        EjecutaBusqueda()
    End Sub

    Private Sub txtSugerencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSugerencia.KeyDown
        If e.KeyCode = Keys.Enter Then EjecutaBusqueda()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim g = Grid, f = Me
        RaiseEvent Aceptar(g, f)
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' RowIndex is -1 for the column header, so only a double click on a data row accepts,
        ' taking the same path as the Aceptar button.
        If e.RowIndex >= 0 Then btnAceptar_Click(sender, e)
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Dim f = Me
        ' Raising Cancelar does not close the form; closing is up to the handler.
        RaiseEvent Cancelar(f)
    End Sub

    Private Sub frmBusquedaRegRep_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dim f = Me
        ' Raised after the form closes by any route, including a handler closing it and the
        ' window's own close button.
        RaiseEvent Cerrar(f)
    End Sub

End Class
