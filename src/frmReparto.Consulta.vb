' Builds the delivery-cost report on this form at five levels, chosen by opcion: zone totals,
' branch totals, per-trip detail for a branch, one trip's invoices, and one movement's items.
' ConsultaInfo copies the region, zone and branch list-box selections into filter tables, checks
' the date range and calls the data layer while a modal busy indicator is shown. It then passes
' the returned DataSet to BindInformacion for the grid and summary labels, and to RealizaGrafico
' for the chart. The filter list boxes cascade: selecting regions reloads the zones, and selecting
' zones reloads the branches. Before each query, the changed selection is rewritten into the
' shared dtRegiones or dtZonas table.
Partial Public Class frmReparto
    Inherits System.Windows.Forms.Form


#Region "Declaración de variables"


#End Region

#Region "Funciones"

    ''' <summary>
    ''' Se consulta la información necesaria
    ''' </summary>
    ''' <param name="opcion">Selecciona el tipo de consulta a realizar</param>
    Private Sub ConsultaInfo(opcion As Integer, ByRef zonaEspecifica As String, ByRef sucursalEspecifica As String, ByRef salidaEspecifica As String, ByVal movimientoEspecifico As Integer)

        ' The level is stored on the form before the dates are checked, so the field changes even
        ' when the date check below stops the query.
        Me.opcion = opcion

        'Inicalizar las tablas que se usarán para filtrar
        InicializaTabla(dtRegiones)
        ' Each filter table is cleared and refilled from its list box's current selection, so the
        ' query always uses the selection as it stands now.
        InfoATabla(lbRegion, dtRegiones)

        InicializaTabla(dtZonas)
        InfoATabla(lbZona, dtZonas)

        InicializaTabla(dtSucursales)
        InfoATabla(lbSucursal, dtSucursales)

        'Fecha de inicio y fin
        Dim FInicio As DateTime = dtFechaInicio.Value
        Dim FFin As DateTime = dtFechaFin.Value

        'Validar datos
        If FFin < FInicio Then

            ' Equal dates pass; only an end date before the start date stops the query. This exit
            ' comes before the busy indicator starts, so there is nothing to cancel.
            MsgBox("Error: Verifique las fechas", vbExclamation, "Error (Reporte reparto)")
            Exit Sub

        End If

        ' Binding and charting run only when the data call returns without throwing, because the
        ' Catch path exits the method.
        Dim ds As DataSet = Nothing

        'Consultar la info
        miBackWorker.IniciarModal(2)

        Try

            ' The specific zone, branch, trip and movement arguments narrow the query for the
            ' deeper levels. Together with opcion, they decide which tables come back in the
            ' DataSet.
            ds = _conexiones.ReporteCostosCorregido(FInicio, FFin, opcion, dtZonas, dtSucursales, zonaEspecifica, sucursalEspecifica, salidaEspecifica,
                                                    movimientoEspecifico)

        Catch ex As Exception

            ' The busy indicator is closed before the message box opens, so the modal does not
            ' stay over the error.
            miBackWorker.CancelarModal()
            MsgBox("Error: " & ex.Message, vbExclamation, "Error (Reporte reparto)")
            Exit Sub

        End Try

        ' Finally closes the busy indicator even if binding or charting throws. The exception
        ' itself is not caught here, so it still reaches the caller.
        Try

            'Realiza el bind de la info en la grid
            BindInformacion(opcion, ds)

            'Realiza el grafico con la info
            RealizaGrafico(opcion, ds)

        Finally

            miBackWorker.CancelarModal()

        End Try


    End Sub

    ''' <summary>
    ''' For each level, points the grid's designed columns at DataTable column names and applies N2
    ''' formatting. It then sets up the grid, binds the table and fills the summary labels from
    ''' aggregates that DataTable.Compute works out over the same table.
    ''' </summary>
    Private Sub BindInformacion(opcion As Integer, ByRef ds As DataSet)

        'Vaciar la información que se tiene en la grid
        Select Case opcion

            Case 1

                ' Detaching the previous table first means the grid is not bound while its column
                ' mappings are being changed.
                dgvZonas.DataSource = Nothing
                dgvZonas.Columns("DgvZonasRepartoIdZona").DataPropertyName = "Id_Zona"
                dgvZonas.Columns("DgvZonasRepartoZona").DataPropertyName = "Zona"
                dgvZonas.Columns("DgvZonasRepartoTotalUnidades").DataPropertyName = "unidadesRepartidas"
                dgvZonas.Columns("DgvZonasRepartoTotalUnidades").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasRepartoCosto").DataPropertyName = "costoTotal"
                dgvZonas.Columns("DgvZonasRepartoCosto").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasRepartoCostoPorUnidad").DataPropertyName = "costoPorUnidad"
                dgvZonas.Columns("DgvZonasRepartoCostoPorUnidad").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasDistanciaRecorrida").DataPropertyName = "kmRecorridos"
                dgvZonas.Columns("DgvZonasDistanciaRecorrida").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasUnidadesEagle").DataPropertyName = "unidadesEagle"
                dgvZonas.Columns("DgvZonasUnidadesEagle").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasUnidadesLincoln").DataPropertyName = "unidadesLincoln"
                dgvZonas.Columns("DgvZonasUnidadesLincoln").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasCostoPorKm").DataPropertyName = "costoPorKm"
                dgvZonas.Columns("DgvZonasCostoPorKm").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasCostoSueldo").DataPropertyName = "costoSueldoSalida"
                dgvZonas.Columns("DgvZonasCostoSueldo").DefaultCellStyle.Format = "N2"
                dgvZonas.Columns("DgvZonasCostoGasolina").DataPropertyName = "costoAproximadoGasolina"
                dgvZonas.Columns("DgvZonasCostoGasolina").DefaultCellStyle.Format = "N2"

                ' ConfiguraGrid turns off AutoGenerateColumns. This has to happen before
                ' DataSource is set, or every DataTable column would be added next to the designed
                ' ones.
                ConfiguraGrid(dgvZonas)

                dgvZonas.DataSource = ds.Tables(0)

                ' Aggregates are computed only when rows exist, because SUM, MIN and MAX over no
                ' rows return DBNull, which the parsing below cannot read. With no rows, every
                ' label shows the no-information text instead.
                If ds.Tables(0).Rows.Count > 0 Then


                    ' Compute returns Object. Double.Parse accepts it here only through Visual
                    ' Basic's implicit conversion to String, which Option Strict Off allows.
                    Dim totalUnidades As Double = Double.Parse(ds.Tables(0).Compute("SUM(unidadesRepartidas)", ""))
                    Dim totalCosto As Double = Double.Parse(ds.Tables(0).Compute("SUM(costoTotal)", ""))
                    Dim costoMin As Double = Double.Parse(ds.Tables(0).Compute("MIN(costoPorUnidad)", "").ToString())
                    Dim costoMax As Double = Double.Parse(ds.Tables(0).Compute("MAX(costoPorUnidad)", ""))
                    Dim totalkilometros As Double = Double.Parse(ds.Tables(0).Compute("SUM(kmRecorridos)", ""))
                    ' Cost per km is total cost over total kilometres, not an average of each
                    ' row's costoPorKm. For example, 5000 over 250 km gives 20. The outer
                    ' Double.Parse turns the quotient into text and back.
                    Dim costoPorKm As Double = Double.Parse(Double.Parse(ds.Tables(0).Compute("SUM(costoTotal)", "")) / Double.Parse(ds.Tables(0).Compute("SUM(kmRecorridos)", "")))

                    lblZonaEntregaTotal.Text = totalUnidades.ToString("N2")
                    ' The per-unit figure is weighted: total cost divided by total units. For
                    ' example, 5000 over 400 units shows 12.50, which can differ from the mean of
                    ' the rows' costoPorUnidad values.
                    lblZonaEntregaTotalCosto.Text = String.Format("${0} por unidad", (totalCosto / totalUnidades).ToString("N2"))
                    ' The minimum is concatenated into a Select filter to find the matching row.
                    ' If several zones tie, the first row returned supplies the name.
                    lblZonaMenosCostosa.Text = ds.Tables(0).Select("costoPorUnidad = " & ds.Tables(0).Compute("MIN(costoPorUnidad)", ""))(0)("Zona").ToString()
                    lblZonaMenosCostosaCosto.Text = String.Format("${0} por unidad", costoMin.ToString("N2"))
                    ' Uses the same lookup as the cheapest zone, but with the MAX value.
                    lblZonaMasCostosa.Text = ds.Tables(0).Select("costoPorUnidad = " & ds.Tables(0).Compute("MAX(costoPorUnidad)", ""))(0)("Zona").ToString()
                    lblZonaMasCostosaCosto.Text = String.Format("${0} por unidad", costoMax.ToString("N2"))
                    lblZonaTotalKilometros.Text = String.Format("{0} km ", totalkilometros.ToString("N2"))
                    lblZonaCostoPorKilometro.Text = String.Format("${0} por km", costoPorKm.ToString("N2"))

                Else

                    lblZonaEntregaTotal.Text = "Sin información"
                    lblZonaEntregaTotalCosto.Text = "Sin información"
                    lblZonaMenosCostosa.Text = "Sin información"
                    lblZonaMenosCostosaCosto.Text = "Sin información"
                    lblZonaMasCostosa.Text = "Sin información"
                    lblZonaMasCostosaCosto.Text = "Sin información"
                    lblZonaTotalKilometros.Text = "Sin información"
                    lblZonaCostoPorKilometro.Text = "Sin información"

                End If


            ' Same layout and summary arithmetic as the zone view, but each row is a branch and
            ' names come from the "sucursal" column.
            Case Tipo.Zona

                dgvSucursales.DataSource = Nothing
                dgvSucursales.Columns("DgvEntregasSucSucursal").DataPropertyName = "sucursal"
                dgvSucursales.Columns("DgvEntregasSucTotalUnidades").DataPropertyName = "unidadesRepartidas"
                dgvSucursales.Columns("DgvEntregasSucTotalUnidades").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvEntregasSucCosto").DataPropertyName = "costoTotal"
                dgvSucursales.Columns("DgvEntregasSucCosto").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvEntregasSucCostoPorUnidad").DataPropertyName = "costoPorUnidad"
                dgvSucursales.Columns("DgvEntregasSucCostoPorUnidad").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvSucTotalDistancia").DataPropertyName = "kmRecorridos"
                dgvSucursales.Columns("DgvSucTotalDistancia").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvEntregasSucEagle").DataPropertyName = "unidadesEagle"
                dgvSucursales.Columns("DgvEntregasSucEagle").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvEntregasSucLincoln").DataPropertyName = "unidadesLincoln"
                dgvSucursales.Columns("DgvEntregasSucLincoln").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvSucCostoPorKm").DataPropertyName = "costoPorKm"
                dgvSucursales.Columns("DgvSucCostoPorKm").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvSucCostoSueldo").DataPropertyName = "costoSueldoSalida"
                dgvSucursales.Columns("DgvSucCostoSueldo").DefaultCellStyle.Format = "N2"
                dgvSucursales.Columns("DgvSucCostoGasolina").DataPropertyName = "costoAproximadoGasolina"
                dgvSucursales.Columns("DgvSucCostoGasolina").DefaultCellStyle.Format = "N2"

                ConfiguraGrid(dgvSucursales)

                dgvSucursales.DataSource = ds.Tables(0)

                If ds.Tables(0).Rows.Count > 0 Then


                    Dim totalUnidades As Double = Double.Parse(ds.Tables(0).Compute("SUM(unidadesRepartidas)", ""))
                    Dim totalCosto As Double = Double.Parse(ds.Tables(0).Compute("SUM(costoTotal)", ""))
                    Dim costoMin As Double = Double.Parse(ds.Tables(0).Compute("MIN(costoPorUnidad)", "").ToString())
                    Dim costoMax As Double = Double.Parse(ds.Tables(0).Compute("MAX(costoPorUnidad)", ""))
                    Dim totalkilometros As Double = Double.Parse(ds.Tables(0).Compute("SUM(kmRecorridos)", ""))
                    Dim costoPorKm As Double = Double.Parse(Double.Parse(ds.Tables(0).Compute("SUM(costoTotal)", "")) / Double.Parse(ds.Tables(0).Compute("SUM(kmRecorridos)", "")))


                    lblSucursalEntregaTotal.Text = totalUnidades.ToString("N2")
                    lblSucursalEntregaTotalCosto.Text = String.Format("${0} por unidad", (totalCosto / totalUnidades).ToString("N2"))
                    ' The cheapest and dearest branches are found the same way as the zones, by
                    ' matching the MIN or MAX costoPorUnidad in a Select filter.
                    lblSucursalMenosCostosa.Text = ds.Tables(0).Select("costoPorUnidad = " & ds.Tables(0).Compute("MIN(costoPorUnidad)", ""))(0)("sucursal").ToString()
                    lblSucursalMenosCostosaCosto.Text = String.Format("${0} por unidad", costoMin.ToString("N2"))
                    lblSucursalMasCostosa.Text = ds.Tables(0).Select("costoPorUnidad = " & ds.Tables(0).Compute("MAX(costoPorUnidad)", ""))(0)("sucursal").ToString()
                    lblSucursalMasCostosaCosto.Text = String.Format("${0} por unidad", costoMax.ToString("N2"))
                    lblSucursalTotalRecorridos.Text = String.Format("{0} km ", totalkilometros.ToString("N2"))
                    lblSucursalCostoPorKilometro.Text = String.Format("${0} por km", costoPorKm.ToString("N2"))

                Else

                    lblSucursalEntregaTotal.Text = "Sin información"
                    lblSucursalEntregaTotalCosto.Text = "Sin información"
                    lblSucursalMenosCostosa.Text = "Sin información"
                    lblSucursalMenosCostosaCosto.Text = "Sin información"
                    lblSucursalMasCostosa.Text = "Sin información"
                    lblSucursalMasCostosaCosto.Text = "Sin información"
                    lblSucursalTotalRecorridos.Text = "Sin información"
                    lblSucursalCostoPorKilometro.Text = "Sin información"

                End If


            ' Per-trip rows for the chosen branch. Cost totals here read the costosTotales column,
            ' not the costoTotal column used by the two summary levels.
            Case Tipo.Sucursal

                dgvDetalleSucursal.Columns("DgvDetalleIdSalida").DataPropertyName = "idSalida"
                dgvDetalleSucursal.Columns("DgvDetalleIdZona").DataPropertyName = "Id_Zona"
                dgvDetalleSucursal.Columns("DgvDetalleZona").DataPropertyName = "Zona"
                dgvDetalleSucursal.Columns("DgvDetalleNombreSucursal").DataPropertyName = "sucursal"
                dgvDetalleSucursal.Columns("DgvDetalleFechaSalida").DataPropertyName = "fechaSalida"
                dgvDetalleSucursal.Columns("DgvDetalleHoraSalida").DataPropertyName = "horaSalida"
                dgvDetalleSucursal.Columns("DgvDetalleFechaLlegada").DataPropertyName = "fechaLlegada"
                dgvDetalleSucursal.Columns("DgvDetalleHoraLlegada").DataPropertyName = "horaLlegada"
                dgvDetalleSucursal.Columns("DgvDetalleUnidadesEagle").DataPropertyName = "unidadesEagle"
                dgvDetalleSucursal.Columns("DgvDetalleUnidadesEagle").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleUnidadesLincoln").DataPropertyName = "unidadesLincoln"
                dgvDetalleSucursal.Columns("DgvDetalleUnidadesLincoln").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleKmPrevio").DataPropertyName = "kmPrevio"
                dgvDetalleSucursal.Columns("DgvDetalleKmPrevio").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleKmRegreso").DataPropertyName = "kmRegreso"
                dgvDetalleSucursal.Columns("DgvDetalleKmRegreso").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleDistancia").DataPropertyName = "kmRecorridos"
                dgvDetalleSucursal.Columns("DgvDetalleDistancia").DefaultCellStyle.Format = "N2"

                dgvDetalleSucursal.Columns("DgvDetallePlacas").DataPropertyName = "placasVehiculo"
                dgvDetalleSucursal.Columns("DgvDetalleRendimientoKmLitros").DataPropertyName = "RendimientoKmLitros"
                dgvDetalleSucursal.Columns("DgvDetalleDineroLitro").DataPropertyName = "RendimientoDineroLitros"
                dgvDetalleSucursal.Columns("DgvDetalleRepartidor").DataPropertyName = "Nombre"
                dgvDetalleSucursal.Columns("DgvDetalleSueldo").DataPropertyName = "Sueldo"
                dgvDetalleSucursal.Columns("DgvDetalleCostoSueldoSalida").DataPropertyName = "costoSueldoSalida"
                dgvDetalleSucursal.Columns("DgvDetalleCostoSueldoSalida").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleOtrosGastos").DataPropertyName = "costoOtrosGastos"
                dgvDetalleSucursal.Columns("DgvDetalleOtrosGastos").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleCostoTotal").DataPropertyName = "costosTotales"
                dgvDetalleSucursal.Columns("DgvDetalleCostoTotal").DefaultCellStyle.Format = "N2"
                dgvDetalleSucursal.Columns("DgvDetalleAproxGasolina").DataPropertyName = "costoAproximadoGasolina"
                dgvDetalleSucursal.Columns("DgvDetalleAproxGasolina").DefaultCellStyle.Format = "N2"

                ConfiguraGrid(dgvDetalleSucursal)

                dgvDetalleSucursal.DataSource = ds.Tables(0)

                ' The empty check reads the grid's row count. ConfiguraGrid disables the new-row
                ' placeholder, so this count equals the bound table's row count.
                If dgvDetalleSucursal.Rows.Count > 0 Then

                    ' CDbl converts the Compute results directly, without going through text.
                    ' totalKmRecorridos and totalkilometros hold the same sum, and only the first
                    ' is displayed.
                    Dim totalUnidades As Double = CDbl(ds.Tables(0).Compute("SUM(unidadesRepartidas)", ""))
                    Dim totalKmRecorridos As Double = CDbl(ds.Tables(0).Compute("SUM(kmRecorridos)", ""))
                    Dim totalCosto As Double = CDbl(ds.Tables(0).Compute("SUM(costosTotales)", ""))

                    Dim costoMin As Double = Double.Parse(ds.Tables(0).Compute("MIN(costoPorUnidad)", "").ToString())
                    Dim costoMax As Double = Double.Parse(ds.Tables(0).Compute("MAX(costoPorUnidad)", ""))
                    Dim totalkilometros As Double = Double.Parse(ds.Tables(0).Compute("SUM(kmRecorridos)", ""))
                    ' Cost per km for the branch's trips is total cost over total kilometres. For
                    ' example, 3000 over 150 km gives 20.
                    Dim costoPorKm As Double = Double.Parse(Double.Parse(ds.Tables(0).Compute("SUM(costosTotales)", "")) / Double.Parse(ds.Tables(0).Compute("SUM(kmRecorridos)", "")))

                    LblTotalReparto.Text = String.Format("{0} unidades", totalUnidades.ToString("N2"))
                    lblTotalRepartoCosto.Text = String.Format("${0} por unidad", (totalCosto / totalUnidades).ToString("N2"))
                    ' The cheapest and dearest trips are identified by their fechaHoraSalida value
                    ' rather than by a name.
                    lblViajeMasEconomico.Text = ds.Tables(0).Select("costoPorUnidad = " & ds.Tables(0).Compute("MIN(costoPorUnidad)", ""))(0)("fechaHoraSalida").ToString()
                    lblViajeMasEconomicoCosto.Text = String.Format("${0} por unidad", costoMin.ToString("N2"))
                    lblViajeMasCostoso.Text = ds.Tables(0).Select("costoPorUnidad = " & ds.Tables(0).Compute("MAX(costoPorUnidad)", ""))(0)("fechaHoraSalida").ToString()
                    lblViajeMasCostosoCosto.Text = String.Format("${0} por unidad", costoMax.ToString("N2"))
                    lblHistoricoSucursalTotalRecorridos.Text = String.Format("{0} km recorridos", totalKmRecorridos.ToString("N2"))
                    lblHistoricoSucursalCostoPorKilometro.Text = String.Format("${0} por km", costoPorKm.ToString("N2"))

                Else

                    LblTotalReparto.Text = "Sin información"
                    lblTotalRepartoCosto.Text = "Sin información"
                    lblViajeMasEconomico.Text = "Sin información"
                    lblViajeMasEconomicoCosto.Text = "Sin información"
                    lblViajeMasCostoso.Text = "Sin información"
                    lblViajeMasCostosoCosto.Text = "Sin información"
                    lblHistoricoSucursalTotalRecorridos.Text = "Sin información"
                    lblHistoricoSucursalCostoPorKilometro.Text = "Sin información"

                End If

            ' One trip: the invoices come from the second table, and the header labels from the
            ' first row of the first table, which must therefore hold at least one row.
            Case Tipo.Salida



                dgvFacturas.Columns("DgvFacturasIdSalida").DataPropertyName = "idSalida"
                dgvFacturas.Columns("DgvFacturasRenglonMovto").DataPropertyName = "idMovimiento"
                dgvFacturas.Columns("DgvFacturasEmpresa").DataPropertyName = "idEmpresa"
                dgvFacturas.Columns("DgvFacturasMovimiento").DataPropertyName = "movimiento"
                dgvFacturas.Columns("DgvFacturasFechaHoraFacturacion").DataPropertyName = "fechaHoraFacturacion"
                dgvFacturas.Columns("DgvFacturasConcepto").DataPropertyName = "concepto"
                dgvFacturas.Columns("DgvFacturasPrecio").DataPropertyName = "precio"
                dgvFacturas.Columns("DgvFacturasPrecio").DefaultCellStyle.Format = "N2"
                dgvFacturas.Columns("DgvFacturasVendedor").DataPropertyName = "vendedor"
                dgvFacturas.Columns("DgvFacturasCliente").DataPropertyName = "cliente"
                dgvFacturas.Columns("DgvFacturasDomicilio").DataPropertyName = "domicilio"

                ConfiguraGrid(dgvFacturas)

                ' Unlike the summary levels, the grid binds Tables(1); Tables(0) holds only the
                ' trip header.
                dgvFacturas.DataSource = ds.Tables(1)

                Dim dr As DataRow = ds.Tables(0).Rows(0)

                ' Dates are parsed from the row value and shown as day/month/year. The hour fields
                ' are assigned as they arrive.
                lblFechaSalida.Text = DateTime.Parse(dr("fechaSalida")).ToString("dd/MM/yyyy")
                lblHoraSalida.Text = dr("horaSalida")
                lblFechaLlegada.Text = DateTime.Parse(dr("fechaLlegada")).ToString("dd/MM/yyyy")
                lblHoraLlegada.Text = dr("horaLlegada")
                lblVehiculo.Text = dr("modelo")
                lblRepartidor.Text = dr("Nombre")
                ' The odometer values are parsed and shown with two decimals.
                lblKmAntes.Text = Double.Parse(dr("kmFinal")).ToString("N2")
                lblKmPost.Text = Double.Parse(dr("kmPrevio")).ToString("N2")

            ' One movement: the item grid binds the second table, and the branch, movement, seller
            ' and customer labels come from the first row of the first table.
            Case Tipo.Movimiento


                dgvArticulos.Columns("DgvArticulosEmpresa").DataPropertyName = "idEmpresa"
                dgvArticulos.Columns("DgvArticulosRenglon").DataPropertyName = "renglon"
                dgvArticulos.Columns("DgvArticulosSKU").DataPropertyName = "articulo"
                dgvArticulos.Columns("DgvArticulosArticulo").DataPropertyName = "concepto"
                dgvArticulos.Columns("DgvArticulosUnidad").DataPropertyName = "unidad"
                dgvArticulos.Columns("DgvArticulosCantidadProgramada").DataPropertyName = "cantidadProgramada"
                dgvArticulos.Columns("DgvArticulosCantidadProgramada").DefaultCellStyle.Format = "N2"
                dgvArticulos.Columns("DgvArticulosCantidadTotal").DataPropertyName = "cantidadTotal"
                dgvArticulos.Columns("DgvArticulosCantidadTotal").DefaultCellStyle.Format = "N2"
                dgvArticulos.Columns("DgvArticulosUnidadOperacion").DataPropertyName = "factorConversion"
                dgvArticulos.Columns("DgvArticulosUnidadOperacion").DefaultCellStyle.Format = "N2"
                dgvArticulos.Columns("DgvArticulosTotalUnidades").DataPropertyName = "totalUnidades"
                dgvArticulos.Columns("DgvArticulosTotalUnidades").DefaultCellStyle.Format = "N2"

                dgvArticulos.DataSource = ds.Tables(1)

                Dim dr As DataRow = ds.Tables(0).Rows(0)

                lblDetalleSalidaSucursal.Text = dr("sucursal")
                lblDetalleMovimiento.Text = dr("movimiento")
                lblDetalleVendedor.Text = dr("vendedor")
                lblDetalleCliente.Text = dr("cliente")
                ' The two totals are summed over the item rows: programmed quantity and total
                ' quantity.
                lblDetalleTUEnt.Text = Double.Parse(ds.Tables(1).Compute("SUM(cantidadProgramada)", "")).ToString("N2")
                lblDetalleTU.Text = Double.Parse(ds.Tables(1).Compute("SUM(cantidadTotal)", "")).ToString("N2")

        End Select

    End Sub

    ''' <summary>
    ''' Charts the first table for the three aggregate levels. Zones and branches get one point per
    ''' row, name against costoTotal. A branch's trips get four summed cost bars. Other levels leave
    ''' every chart untouched.
    ''' </summary>
    Private Sub RealizaGrafico(opcion As Integer, ByRef ds As DataSet)

        Dim dt As DataTable = Nothing

        dt = ds.Tables(0)

        If opcion = 1 Then

            ' The series is cleared and re-added on each query, so points from an earlier run do
            ' not pile up in the same series.
            GraficaZonas.Series.Clear()
            GraficaZonas.Series.Add("Costo")

            For i As Integer = 0 To dt.Rows.Count - 1

                GraficaZonas.Series("Costo").Points.AddXY(dt.Rows(i)("Zona"), dt.Rows(i)("costoTotal"))

            Next


        ElseIf opcion = Tipo.Zona Then

            GraficaSucursal.Series.Clear()
            GraficaSucursal.Series.Add("Costo")

            For i As Integer = 0 To dt.Rows.Count - 1

                ' The X value is the branch name from each row and the Y value its costoTotal, in
                ' the row order the query returned.
                GraficaSucursal.Series("Costo").Points.AddXY(dt.Rows(i)("sucursal"), dt.Rows(i)("costoTotal"))

            Next

        ElseIf opcion = Tipo.Sucursal Then

            ' An empty table clears the chart and exits, because Compute over no rows returns
            ' DBNull, which cannot be assigned to a Double.
            If dt.Rows.Count = 0 Then
                GraficaDetalle.Series.Clear()
                Exit Sub
            End If

            Dim totalGasolina As Double = dt.Compute("SUM(costoAproximadoGasolina)", "")
            Dim totalSueldos As Double = dt.Compute("SUM(costoSueldoSalida)", "")
            Dim totalOtros As Double = dt.Compute("SUM(costoOtrosGastos)", "")
            ' The Total bar is the summed costosTotales column, read directly rather than added up
            ' from the three bars before it.
            Dim totalGeneral As Double = dt.Compute("SUM(costosTotales)", "")

            GraficaDetalle.Series.Clear()
            GraficaDetalle.Series.Add("Costo")
            GraficaDetalle.Series("Costo").Points.AddXY("Gasolina", totalGasolina)
            GraficaDetalle.Series("Costo").Points.AddXY("Sueldos", totalSueldos)
            GraficaDetalle.Series("Costo").Points.AddXY("Otros gastos", totalOtros)
            GraficaDetalle.Series("Costo").Points.AddXY("Total", totalGeneral)

        End If

    End Sub

    ''' <summary>
    ''' Shared grid setup: only designed columns are shown, and there is no new-row placeholder or
    ''' row header. Selection is a single full row, and the columns fill the grid width.
    ''' </summary>
    Private Sub ConfiguraGrid(ByRef dgv As DataGridView)

        dgv.AutoGenerateColumns = False
        dgv.AllowUserToAddRows = False
        dgv.RowHeadersVisible = False
        dgv.MultiSelect = False
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Checking selects every region, and unchecking clears the selection. Both change the list
    ''' box's selection and so can start the zone reload below.
    ''' </summary>
    Private Sub ChkRegiones_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRegiones.CheckedChanged

        If ChkRegiones.Checked Then SeleccionarTodo(lbRegion) Else lbRegion.ClearSelected()

    End Sub

    ''' <summary>
    ''' Same toggle for zones. A change in the zone selection can reload the branch list.
    ''' </summary>
    Private Sub ChkZonas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkZonas.CheckedChanged

        If ChkZonas.Checked Then SeleccionarTodo(lbZona) Else lbZona.ClearSelected()

    End Sub

    ''' <summary>
    ''' Same toggle for branches. Branches have no dependent list, so this only affects the next
    ''' query's filter.
    ''' </summary>
    Private Sub ChkSucursales_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSucursales.CheckedChanged

        If ChkSucursales.Checked Then SeleccionarTodo(lbSucursal) Else lbSucursal.ClearSelected()

    End Sub

#End Region

#Region "Cambios de Indices"

    ''' <summary>
    ''' Loads the region list from the first table of the filter query, using whatever dtRegiones
    ''' and dtZonas currently hold.
    ''' </summary>
    Private Sub CargaRegiones()

        Dim ds As DataSet = Conexiones.RegistroRepartoCargaFiltros(Glb_Id_Empresa, dtRegiones, dtZonas)

        BindListBox(lbRegion, ds.Tables(0))

    End Sub

    ''' <summary>
    ''' Rebuilds dtRegiones from the new selection before querying, so the zone list returned in the
    ''' second table matches the selected regions. The branch list is not refreshed here.
    ''' </summary>
    Private Sub lbRegion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbRegion.SelectedIndexChanged

        InicializaTabla(dtRegiones)

        InfoATabla(lbRegion, dtRegiones)

        Dim ds As DataSet = Conexiones.RegistroRepartoCargaFiltros(Glb_Id_Empresa, dtRegiones, dtZonas)

        BindListBox(lbZona, ds.Tables(1))


    End Sub

    ''' <summary>
    ''' Rebuilds dtZonas, then loads branches from the third table. The region filter is whatever
    ''' dtRegiones held after the last region change.
    ''' </summary>
    Private Sub lbZona_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbZona.SelectedIndexChanged

        InicializaTabla(dtZonas)

        InfoATabla(lbZona, dtZonas)

        Dim ds As DataSet = Conexiones.RegistroRepartoCargaFiltros(Glb_Id_Empresa, dtRegiones, dtZonas)

        BindListBox(lbSucursal, ds.Tables(2))

    End Sub

#End Region

End Class
