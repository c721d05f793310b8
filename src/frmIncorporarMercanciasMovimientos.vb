Imports calvaTix.CreacionCartaPorte

''' <summary>
''' Picks inventory movements whose lines become goods of the Carta Porte (frmMercancia's
''' Importar): filters (movement type, company, branch, folio, dates), the movements found
''' (ccp.MovimientosParaImportar), and Aceptar, which hands the checked ones to
''' FinalizarSeleccion as "movimiento;tipo".
''' </summary>
Public Class frmIncorporarMercanciasMovimientos
    Inherits Form

    ''' <summary>
    ''' The list is passed ByRef. Each entry joins a movement and its type with a semicolon, so
    ''' movement 1520 of type E arrives as "1520;E".
    ''' </summary>
    Public Event FinalizarSeleccion(ByRef movtos As List(Of String))

    ''' <summary>
    ''' Supplied by the caller, and used both to fill the filter combos and to run the search.
    ''' </summary>
    Private ReadOnly _controller As CartaPorteController
    Private ReadOnly _utils As New Utils
    Friend cbTipoMovimiento As New ComboBox With {.Name = "cbTipoMovimiento", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 180}
    Friend cbEmpresa As New ComboBox With {.Name = "cbEmpresa", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 120}
    Friend cbSucursal As New ComboBox With {.Name = "cbSucursal", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 120}
    Friend txtFolio As New TextBox With {.Name = "txtFolio", .Width = 90}
    Friend dtInicio As New DateTimePicker With {.Name = "dtInicio", .Format = DateTimePickerFormat.Short, .Width = 100}
    Friend dtFin As New DateTimePicker With {.Name = "dtFin", .Format = DateTimePickerFormat.Short, .Width = 100}
    Friend WithEvents btnBuscar As New Button With {.Name = "btnBuscar", .Text = "Buscar"}
    Friend WithEvents btnAceptar As New Button With {.Name = "btnAceptar", .Text = "Aceptar"}
    Friend WithEvents btnCancelar As New Button With {.Name = "btnCancelar", .Text = "Cancelar"}
    Friend gridMovimientos As New DataGridView With {.Name = "gridMovimientos", .Dock = DockStyle.Fill, .AllowUserToAddRows = False}

    Public Sub New(ByVal controller As CartaPorteController)
        _controller = controller
        Text = "Incorporar mercancías de movimientos"
        Size = New Size(900, 500)
        StartPosition = FormStartPosition.CenterParent
        Dim filtros As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 64}
        ' Adds each filter after its caption label, in the order given by the tuple array.
        For Each par In New (String, Control)() {("Tipo", cbTipoMovimiento), ("Empresa", cbEmpresa), ("Sucursal", cbSucursal), ("Folio", txtFolio), ("Del", dtInicio), ("Al", dtFin)}
            filtros.Controls.Add(New Label With {.Text = par.Item1, .AutoSize = True, .Margin = New Padding(3, 6, 0, 0)})
            filtros.Controls.Add(par.Item2)
        Next
        filtros.Controls.Add(btnBuscar)
        ' In a RightToLeft flow, Cancelar (added first) sits at the far right with Aceptar to its
        ' left.
        Dim botones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        botones.Controls.AddRange({btnCancelar, btnAceptar})
        Controls.Add(gridMovimientos)
        Controls.Add(botones)
        Controls.Add(filtros)
        ' The range starts one month before today, and dtFin keeps its default of the current
        ' date.
        dtInicio.Value = Date.Today.AddMonths(-1)
        Dim u = NetVariables.Glb_Usuario
        _utils.BindCombobox(cbTipoMovimiento, _controller.FiltrosUsuario(u, "-01", "-01", "-01", _controller.FILTRO_TIPO_MOVIMIENTO))
        _utils.BindCombobox(cbEmpresa, _controller.FiltrosUsuario(u, "-01", "-01", "-01", _controller.FILTRO_EMPRESA))
        ' Unlike the other two combos, the branch list is requested with the session company.
        _utils.BindCombobox(cbSucursal, _controller.FiltrosUsuario(u, "-01", NetVariables.Glb_Id_Empresa, "-01", _controller.FILTRO_SUCURSAL))
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Only the date parts of the pickers are sent. The empty string and the new empty list are
        ' the same fixed values on every search.
        Dim dt = _controller.MovimientosParaImportar(NetVariables.Glb_Usuario, _utils.ObtenValorCombobox(cbTipoMovimiento), _utils.ObtenValorCombobox(cbEmpresa),
            _utils.ObtenValorCombobox(cbSucursal), "", Trim(txtFolio.Text), dtInicio.Value.Date, dtFin.Value.Date, New List(Of String))
        ' The Boolean Incorporar column is put first when the result lacks it, and every row
        ' starts unticked. Each new search therefore clears earlier ticks.
        If Not dt.Columns.Contains("Incorporar") Then dt.Columns.Add("Incorporar", GetType(Boolean)).SetOrdinal(0)
        For Each r As DataRow In dt.Rows
            r("Incorporar") = False
        Next
        gridMovimientos.DataSource = dt
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' EndEdit commits a checkbox that is still being edited, so a tick in the current cell is
        ' counted.
        gridMovimientos.EndEdit()
        Dim movtos As New List(Of String)
        Dim dt = TryCast(gridMovimientos.DataSource, DataTable)
        If dt IsNot Nothing Then
            For Each r As DataRow In dt.Rows
                ' CBool works because btnBuscar set Incorporar on every row. The result must also
                ' contain the columns Movimiento and TipoMovimiento.
                If CBool(r("Incorporar")) Then movtos.Add(r("Movimiento").ToString & ";" & r("TipoMovimiento").ToString)
            Next
        End If
        ' If nothing is ticked, including when no search has been run, the form stays open.
        If movtos.Count = 0 Then
            MsgBox("Marque al menos un movimiento", MsgBoxStyle.Exclamation, "Incorporar movimientos")
            Exit Sub
        End If
        ' Handlers run before Close, so they receive the list while this form still exists.
        RaiseEvent FinalizarSeleccion(movtos)
        Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub

End Class
