Imports calvaTix.CreacionCartaPorte

''' <summary>
''' Transport tab of a Carta Porte (frmPrincipalCartaPorte): the truck (picked from the vehicle
''' catalogue or typed), its SCT permit, insurers, trailers and weight. Guarda validates with the
''' TRANSPORTE parameters and saves (ccp.TransporteGuarda).
''' </summary>
Public Class frmTransporte
    Inherits Form

    ''' <summary>
    ''' The Carta Porte controller supplies the saved truck, the vehicle catalogue, the TRANSPORTE
    ''' validator, the hazardous-goods total and the save.
    ''' </summary>
    Private ReadOnly _controller As CartaPorteController
    Private ReadOnly _catalogos As New CatalogosController
    ''' <summary>
    ''' This is the object that ObtenerDatosVehiculo returned; Guarda writes the fields back into it
    ''' and passes the same object to VehiculoGuarda.
    ''' </summary>
    Private _transporte As Transporte
    Private ReadOnly _panel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}

    Friend WithEvents cbVehiculo As New ComboBox With {.Name = "cbVehiculo", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 320}
    Friend cbTipoPermiso As New ComboBox With {.Name = "cbTipoPermiso", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 320}
    Friend txtNumPermiso As New TextBox With {.Name = "txtNumPermiso", .Width = 320}
    Friend cbConfigVehicular As New ComboBox With {.Name = "cbConfigVehicular", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 320}
    Friend txtPlaca As New TextBox With {.Name = "txtPlaca", .Width = 320}
    Friend txtAnio As New TextBox With {.Name = "txtAnio", .Width = 320}
    Friend txtAseguradora As New TextBox With {.Name = "txtAseguradora", .Width = 320}
    Friend txtPoliza As New TextBox With {.Name = "txtPoliza", .Width = 320}
    Friend txtPrima As New TextBox With {.Name = "txtPrima", .Width = 320}
    Friend txtAseguradoraMA As New TextBox With {.Name = "txtAseguradoraMA", .Width = 320}
    Friend txtPolizaMA As New TextBox With {.Name = "txtPolizaMA", .Width = 320}
    Friend txtAseguradoraCarga As New TextBox With {.Name = "txtAseguradoraCarga", .Width = 320}
    Friend txtPolizaCarga As New TextBox With {.Name = "txtPolizaCarga", .Width = 320}
    ''' <summary>
    ''' The count of trailers runs from 0 to 2 and maps to TieneRemolque1 and TieneRemolque2 in
    ''' Muestra and Guarda.
    ''' </summary>
    Friend nupRemolques As New NumericUpDown With {.Name = "nupRemolques", .Minimum = 0, .Maximum = 2, .Width = 60}
    Friend txtSubtipoRem1 As New TextBox With {.Name = "txtSubtipoRem1", .Width = 320}
    Friend txtPlacaRem1 As New TextBox With {.Name = "txtPlacaRem1", .Width = 320}
    Friend txtPropRem1 As New TextBox With {.Name = "txtPropRem1", .Width = 320}
    Friend txtSubtipoRem2 As New TextBox With {.Name = "txtSubtipoRem2", .Width = 320}
    Friend txtPlacaRem2 As New TextBox With {.Name = "txtPlacaRem2", .Width = 320}
    Friend txtPropRem2 As New TextBox With {.Name = "txtPropRem2", .Width = 320}
    Friend txtPeso As New TextBox With {.Name = "txtPeso", .Width = 320}
    Friend chkLogisticaInversa As New CheckBox With {.Name = "chkLogisticaInversa", .Text = "Logística inversa", .AutoSize = True}

    Public Sub New(ByVal controller As CartaPorteController)
        _controller = controller
        Text = "Transporte"
        Size = New Size(900, 650)
        Controls.Add(_panel)
        ' Each pair adds a label and then its control; with two columns the panel fills rows left
        ' to right, so labels land in column 0 and controls in column 1. The last pair has an
        ' empty label because the checkbox carries its own text.
        For Each par In New (String, Control)() {("Vehículo del catálogo", cbVehiculo), ("Tipo de permiso SCT", cbTipoPermiso), ("Número de permiso SCT", txtNumPermiso),
            ("Configuración vehicular", cbConfigVehicular), ("Placa", txtPlaca), ("Año del modelo", txtAnio), ("Aseguradora resp. civil", txtAseguradora),
            ("Póliza resp. civil", txtPoliza), ("Prima del seguro", txtPrima), ("Aseguradora medio ambiente", txtAseguradoraMA), ("Póliza medio ambiente", txtPolizaMA),
            ("Aseguradora de la carga", txtAseguradoraCarga), ("Póliza de la carga", txtPolizaCarga), ("Remolques", nupRemolques),
            ("Subtipo remolque 1", txtSubtipoRem1), ("Placa remolque 1", txtPlacaRem1), ("Propietario remolque 1", txtPropRem1),
            ("Subtipo remolque 2", txtSubtipoRem2), ("Placa remolque 2", txtPlacaRem2), ("Propietario remolque 2", txtPropRem2),
            ("Peso vehicular (t)", txtPeso), ("", chkLogisticaInversa)}
            _panel.Controls.Add(New Label With {.Text = par.Item1, .AutoSize = True, .Anchor = AnchorStyles.Left})
            _panel.Controls.Add(par.Item2)
        Next
        Dim u As New Utils
        ' Both SAT combos are bound before Muestra runs, so the SelectedValue assignments there
        ' can find the saved codes.
        u.BindCombobox(cbTipoPermiso, _catalogos.CatalogoSat(_catalogos.CATALOGO_SAT_DESCRIPCION_TIPO_PERMISO, ""))
        u.BindCombobox(cbConfigVehicular, _catalogos.CatalogoSat(_catalogos.CATALOGO_SAT_DESCRIPCION_CONFIG_VEHICULAR, ""))
        Dim vehiculos = _controller.VehiculosCatalogo(NetVariables.Glb_Usuario, NetVariables.Glb_Id_Empresa, "", "")
        cbVehiculo.DisplayMember = "Descripcion"
        ' The plate is the value member, and SelectionChangeCommitted copies the row's fields.
        cbVehiculo.ValueMember = "Placa"
        cbVehiculo.DataSource = vehiculos
        ' No vehicle is shown as chosen, and nothing is copied into the fields; only a user's pick
        ' raises SelectionChangeCommitted, so binding here does not.
        cbVehiculo.SelectedIndex = -1
        ' This call comes last because it needs the controls created and both SAT combos bound.
        Muestra(_controller.ObtenerDatosVehiculo())
    End Sub

    Private Sub Muestra(ByVal t As Transporte)
        _transporte = t
        If t.PermSct IsNot Nothing Then cbTipoPermiso.SelectedValue = t.PermSct
        txtNumPermiso.Text = t.NumPermisoSct
        If t.ConfigVehicular IsNot Nothing Then cbConfigVehicular.SelectedValue = t.ConfigVehicular
        txtPlaca.Text = t.Placa
        txtAnio.Text = t.AnioModelo
        txtAseguradora.Text = t.Aseguradora
        txtPoliza.Text = t.Poliza
        ' A Nothing plate is taken to mean no saved truck, so the premium and the weight are left
        ' blank instead of showing their numeric value, such as 0.
        txtPrima.Text = If(t.Placa Is Nothing, "", t.PrimaSeguro.ToString)
        txtAseguradoraMA.Text = t.AseguradoraMedAmbiente
        txtPolizaMA.Text = t.PolizaMedAmbiente
        txtAseguradoraCarga.Text = t.AseguradoraCarga
        txtPolizaCarga.Text = t.PolizaCarga
        ' TieneRemolque2 alone gives 2, even when TieneRemolque1 is false.
        nupRemolques.Value = If(t.TieneRemolque2, 2, If(t.TieneRemolque1, 1, 0))
        txtSubtipoRem1.Text = t.SubTipoRem1
        txtPlacaRem1.Text = t.Placa1
        txtPropRem1.Text = t.PropiedadRemolque1
        txtSubtipoRem2.Text = t.SubTipoRem2
        txtPlacaRem2.Text = t.Placa2
        txtPropRem2.Text = t.PropiedadRemolque2
        txtPeso.Text = If(t.Placa Is Nothing, "", t.PesoVehicular.ToString)
        chkLogisticaInversa.Checked = t.LogisticaInversa
    End Sub

    ''' <summary>A catalogue vehicle fills the truck's plate, year, configuration, insurer and weight.</summary>
    Private Sub cbVehiculo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbVehiculo.SelectionChangeCommitted
        ' The cast relies on the catalogue rows arriving as DataRowView, that is, on
        ' VehiculosCatalogo giving a DataTable.
        Dim r = CType(cbVehiculo.SelectedItem, DataRowView)
        If r Is Nothing Then Exit Sub
        txtPlaca.Text = r("Placa").ToString
        txtAnio.Text = r("AnioModelo").ToString
        ' Only the truck's own fields are filled; the permit, the environmental and cargo insurers
        ' and the trailers keep what they held.
        cbConfigVehicular.SelectedValue = r("ConfigVehicular").ToString
        txtAseguradora.Text = r("Aseguradora").ToString
        txtPoliza.Text = r("Poliza").ToString
        txtPeso.Text = r("PesoVehicular").ToString
    End Sub

    Private Function Valor(ByVal cb As ComboBox) As String
        ' An empty combo (SelectedIndex -1) yields "" rather than Nothing, for both the validator
        ' and the saved object.
        Return If(cb.SelectedValue Is Nothing, "", cb.SelectedValue.ToString)
    End Function

    ''' <summary>Validates the tab and saves it.</summary>
    Public Sub Guarda()
        ' The Identificadores keys name the entries that the TRANSPORTE validator reads.
        Dim k As New Identificadores.Transporte
        ' The hazardous-goods total comes from the controller, not from this tab. The cargo
        ' insurer, its policy and logística inversa are not in the dictionary, so the validator
        ' never sees them.
        Dim d As New Dictionary(Of String, String) From {
            {k.TipoPermSCT, Valor(cbTipoPermiso)}, {k.NumPermSCT, Trim(txtNumPermiso.Text)}, {k.ConfVehicular, Valor(cbConfigVehicular)},
            {k.AnioModelo, Trim(txtAnio.Text)}, {k.Placa, Trim(txtPlaca.Text)}, {k.Aseguradora, Trim(txtAseguradora.Text)}, {k.Poliza, Trim(txtPoliza.Text)},
            {k.Prima, Trim(txtPrima.Text)}, {k.CantidadMaterialPeligroso, _controller.ObtenerTotalMercanciasPeligrosas().ToString},
            {k.AseguradoraMedioAmbiente, Trim(txtAseguradoraMA.Text)}, {k.PolizaMedioAmbiente, Trim(txtPolizaMA.Text)},
            {k.NoRemolques, nupRemolques.Value.ToString}, {k.PropRemolque1, Trim(txtPropRem1.Text)}, {k.PropRemolque2, Trim(txtPropRem2.Text)},
            {k.SubtipoRemolque1, Trim(txtSubtipoRem1.Text)}, {k.SubtipoRemolque2, Trim(txtSubtipoRem2.Text)},
            {k.PlacaRemolque1, Trim(txtPlacaRem1.Text)}, {k.PlacaRemolque2, Trim(txtPlacaRem2.Text)}, {k.PesoVehicular, Trim(txtPeso.Text)}}
        Dim sb As New System.Text.StringBuilder
        ' On failure the collected messages are shown and the method returns before _transporte is
        ' touched, so the object keeps its earlier values.
        If Not _controller.ObtenValidador("TRANSPORTE").Validar(d, sb) Then
            MsgBox("Se encontraron los siguientes errores al validar: " & Environment.NewLine & sb.ToString(), MsgBoxStyle.Exclamation, "Error (Validar datos)")
            Exit Sub
        End If
        With _transporte
            .PermSct = Valor(cbTipoPermiso)
            .NumPermisoSct = Trim(txtNumPermiso.Text)
            .ConfigVehicular = Valor(cbConfigVehicular)
            .Placa = Trim(txtPlaca.Text)
            .AnioModelo = Trim(txtAnio.Text)
            .Aseguradora = Trim(txtAseguradora.Text)
            .Poliza = Trim(txtPoliza.Text)
            ' CDec parses with the current culture and throws on text it cannot read, so this step
            ' depends on the validator having accepted the premium as a number.
            .PrimaSeguro = CDec(txtPrima.Text)
            .AseguradoraMedAmbiente = Trim(txtAseguradoraMA.Text)
            .PolizaMedAmbiente = Trim(txtPolizaMA.Text)
            .AseguradoraCarga = Trim(txtAseguradoraCarga.Text)
            .PolizaCarga = Trim(txtPolizaCarga.Text)
            ' A count of 2 sets both flags and 1 sets only the first. The trailer-2 text is stored
            ' whatever the count.
            .TieneRemolque1 = nupRemolques.Value >= 1
            .TieneRemolque2 = nupRemolques.Value = 2
            .SubTipoRem1 = Trim(txtSubtipoRem1.Text)
            .Placa1 = Trim(txtPlacaRem1.Text)
            .PropiedadRemolque1 = Trim(txtPropRem1.Text)
            .SubTipoRem2 = Trim(txtSubtipoRem2.Text)
            .Placa2 = Trim(txtPlacaRem2.Text)
            .PropiedadRemolque2 = Trim(txtPropRem2.Text)
            .PesoVehicular = CDec(txtPeso.Text)
            .LogisticaInversa = chkLogisticaInversa.Checked
        End With
        Dim msg As String = ""
        ' VehiculoGuarda fills msg in both cases; the icon and the title follow ok.
        Dim ok = _controller.VehiculoGuarda(_transporte, msg)
        MsgBox(msg, If(ok, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), If(ok, "Éxito (Guarda transporte)", "Error (Guarda transporte)"))
    End Sub

End Class
