Imports System.Xml
Imports System.Text
Imports System.IO

Partial Public Class CFDI_x4


    ''' <summary>
    ''' Método que permite agregar en Nomina una Jubilacion, pensión o retiro
    ''' </summary>
    ''' <param name="IngresoAcumulable">Ingreso Acumulable</param>
    ''' <param name="IngresoNoAcumulable">Ingreso No Acumulable</param>
    ''' <example>
    ''' Cfdi.TotalNomina &amp;= " TotalGravado: " &amp; 50 &amp;
    '''     " TotalExento: " &amp; 50 &amp; vbNewLine
    ''' Cfdi.AgregaJubilacionPensionRetiroNomina(100, 0, 50, 50, 0)
    ''' </example>
    Public Sub AgregaJubilacionPensionRetiroNomina(TotalUnaExhibicion As Double, TotalParcialidad As Double, IngresoAcumulable As Double, IngresoNoAcumulable As Double, MontoDiario As Double)

        ' A single payment wins over installments. If both totals are positive, TotalParcialidad
        ' and MontoDiario are ignored. If neither is positive, the node is removed.
        If TotalUnaExhibicion > 0 Then
            With cPercepcionesNomina
                .JubilacionPensionRetiro = New NominaPercepcionesJubilacionPensionRetiro
                .JubilacionPensionRetiro.IngresoAcumulable = Format(IngresoAcumulable, "0.00")
                .JubilacionPensionRetiro.IngresoNoAcumulable = Format(IngresoNoAcumulable, "0.00")
                ' The Specified flags decide whether XmlSerializer writes the optional attribute.
                ' Setting a flag to False omits the attribute whatever the value.
                .JubilacionPensionRetiro.MontoDiario = Nothing
                .JubilacionPensionRetiro.MontoDiarioSpecified = False
                .JubilacionPensionRetiro.TotalParcialidad = Nothing
                .JubilacionPensionRetiro.TotalParcialidadSpecified = False
                .JubilacionPensionRetiro.TotalUnaExhibicion = Format(TotalUnaExhibicion, "0.00")
                .JubilacionPensionRetiro.TotalUnaExhibicionSpecified = True
            End With
            ' The total is kept as the raw Double and is not formatted. It feeds TotalPercepciones
            ' when the record is built.
            cPercepcionesNomina.TotalJubilacionPensionRetiro = TotalUnaExhibicion
            cPercepcionesNomina.TotalJubilacionPensionRetiroSpecified = True
        Else

            If TotalParcialidad > 0 Then
                With cPercepcionesNomina
                    .JubilacionPensionRetiro = New NominaPercepcionesJubilacionPensionRetiro
                    .JubilacionPensionRetiro.IngresoAcumulable = Format(IngresoAcumulable, "0.00")
                    .JubilacionPensionRetiro.IngresoNoAcumulable = Format(IngresoNoAcumulable, "0.00")
                    .JubilacionPensionRetiro.MontoDiario = Format(MontoDiario, "0.00")
                    .JubilacionPensionRetiro.MontoDiarioSpecified = True
                    .JubilacionPensionRetiro.TotalParcialidad = Format(TotalParcialidad, "0.00")
                    .JubilacionPensionRetiro.TotalParcialidadSpecified = True
                    .JubilacionPensionRetiro.TotalUnaExhibicion = Nothing
                    .JubilacionPensionRetiro.TotalUnaExhibicionSpecified = False
                End With
                cPercepcionesNomina.TotalJubilacionPensionRetiro = TotalParcialidad
                cPercepcionesNomina.TotalJubilacionPensionRetiroSpecified = True
            Else
                cPercepcionesNomina.JubilacionPensionRetiro = Nothing
                cPercepcionesNomina.TotalJubilacionPensionRetiro = 0
                cPercepcionesNomina.TotalJubilacionPensionRetiroSpecified = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Método que permite agregar en Nomina un SeparacionIndemnizacion
    ''' </summary>
    ''' <param name="UltimoSueldoMensOrd">Ultimo sueldo ordinario</param>
    ''' <param name="IngresoAcumulable">Ingreso Acumulable</param>
    ''' <param name="IngresoNoAcumulable">Ingreso No Acumulable</param>
    ''' <example>
    ''' Cfdi.TotalNomina &amp;= " TotalGravado: " &amp; 50 &amp;
    '''     " TotalExento: " &amp; 50 &amp; vbNewLine
    ''' Cfdi.AgregaSeparacionIndemnizacionNomina(100, 10, 1000, 50, 50)
    ''' </example>
    Public Sub AgregaSeparacionIndemnizacionNomina(TotalPagado As Double, NumAñosServicio As Integer, UltimoSueldoMensOrd As Double, IngresoAcumulable As Double, IngresoNoAcumulable As Double)

        If TotalPagado > 0 Then
            With cPercepcionesNomina
                .SeparacionIndemnizacion = New NominaPercepcionesSeparacionIndemnizacion
                .SeparacionIndemnizacion.NumAñosServicio = NumAñosServicio
                .SeparacionIndemnizacion.TotalPagado = Format(TotalPagado, "0.00")
                .SeparacionIndemnizacion.UltimoSueldoMensOrd = Format(UltimoSueldoMensOrd, "0.00")
                .SeparacionIndemnizacion.IngresoAcumulable = Format(IngresoAcumulable, "0.00")
                .SeparacionIndemnizacion.IngresoNoAcumulable = Format(IngresoNoAcumulable, "0.00")
            End With
            ' The total is stored unformatted for use in TotalPercepciones. If TotalPagado is not
            ' positive, the previously stored total is cleared.
            cPercepcionesNomina.TotalSeparacionIndemnizacion = TotalPagado
            cPercepcionesNomina.TotalSeparacionIndemnizacionSpecified = True
        Else
            cPercepcionesNomina.SeparacionIndemnizacion = Nothing
            cPercepcionesNomina.TotalSeparacionIndemnizacion = 0
            cPercepcionesNomina.TotalSeparacionIndemnizacionSpecified = False
        End If
    End Sub

    ''' <summary>
    ''' Método que permite agregar en Nomina una Deducción
    ''' </summary>
    ''' <param name="Clave">Clave de la deducción</param>
    ''' <param name="Concepto">Concepto de la deducción</param>
    ''' <param name="Importe">Importe de la deducción</param>
    ''' <param name="TipoDeduccion">Tipo de la deducción</param>
    ''' <example>
    ''' Cfdi.TotalNomina &amp;= " TotalDeducciones: " &amp; 20 &amp; vbNewLine
    ''' Cfdi.AgregaDeduccionesNomina("001", "ISR", 20, "002")
    ''' </example>
    Public Sub AgregaDeduccionesNomina(Clave As String, Concepto As String, Importe As Double, TipoDeduccion As String)
        ' The amount text is produced by FormatCurrency with two decimals, while the running
        ' totals below use the raw Double.
        deduccion.Add(New NominaDeduccionesDeduccion With {.Clave = Clave,
                      .Concepto = Concepto,
                      .Importe = FormatCurrency(Importe, 2),
                      .TipoDeduccion = TipoDeduccion})
        ' The array is rebuilt from the whole list after every addition, so the node always holds
        ' every deduction added since the last record.
        cDeduccionesNomina.Deduccion = deduccion.ToArray

        With cDeduccionesNomina
            ' Only type "002" counts as withheld tax. Every other type adds to
            ' TotalOtrasDeducciones. Totals accumulate until the record is built.
            If TipoDeduccion = "002" Then
                .TotalImpuestosRetenidos += Importe

                cDeduccionesNomina.TotalImpuestosRetenidosSpecified = True
            Else
                .TotalOtrasDeducciones += Importe
                cDeduccionesNomina.TotalOtrasDeduccionesSpecified = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Método que permite agregar en Nomina una Incapacidad
    ''' </summary>
    ''' <param name="DiasIncapacidad">Días de incapacidad</param>
    ''' <param name="ImporteMonetario">Importe de la incapacidad</param>
    ''' <param name="TipoIncapacidad">Tipo de la incapacidad</param>
    Public Sub AgregaIncapacidadesNomina(DiasIncapacidad As Integer, ImporteMonetario As Double, TipoIncapacidad As String)
        ' The amount attribute is emitted only when the amount is above zero. The type text is
        ' converted to a c_TipoIncapacidad code.
        Incapacidades.Add(New NominaIncapacidad With {.DiasIncapacidad = DiasIncapacidad,
                          .ImporteMonetario = FormatCurrency(ImporteMonetario, 2),
                          .ImporteMonetarioSpecified = IIf(ImporteMonetario > 0, True, False),
                          .TipoIncapacidad = DevuelveCodigoDeListaEnumerable(Of c_TipoIncapacidad)(TipoIncapacidad)})

    End Sub

    ''' <summary>
    ''' Método que permite Generar Nomina en el addenda del Cfdi
    ''' </summary>
    ''' <param name="TipoNomina"> O o E, "O" Nómina ordinaria
    '''  "E" Nómina extraordinaria</param>
    ''' <param name="FechaPago">Fecha final del pago</param>
    ''' <param name="FechaInicialPago">Fecha inicial del pago</param>
    ''' <param name="FechaFinalPago">Fecha final del pago</param>
    ''' <param name="NumDiasPagados">Número de dias pagados</param>
    ''' <example>
    ''' Cfdi.NominaV2("O", New DateTime(2018, 5, 31), 
    '''  New DateTime(2018, 5, 1), New DateTime(2018, 5, 31), 30)
    ''' </example>
    Public Sub NominaV2(TipoNomina As String, FechaPago As DateTime, FechaInicialPago As DateTime, FechaFinalPago As DateTime, NumDiasPagados As Double)
        ' This builds one payroll record from the state gathered by the Agrega methods. It stores
        ' the record in NodoNominas and then resets that state for the next employee.
        cNomina = New Nomina
        With cNomina

            ' The version is fixed at "1.2", matching the nomina12 namespace used in
            ' serialization.
            .Version = "1.2"
            ' Enum.Parse is case-sensitive and throws ArgumentException when the text is not a
            ' member name of c_TipoNomina.
            .TipoNomina = [Enum].Parse(GetType(c_TipoNomina), TipoNomina)
            .FechaPago = FechaPago
            .FechaInicialPago = FechaInicialPago
            .FechaFinalPago = FechaFinalPago
            .NumDiasPagados = NumDiasPagados

            'Aquí se supone que la suma de las percepciones grabadas y las exentas debe coincidir con el subtotal del CFDI y que henos agregado conceptos (en la parte cID) que corresponden a repartir las percepciones entre conceptos
            If cPercepcionesNomina.TotalJubilacionPensionRetiro + cPercepcionesNomina.TotalSeparacionIndemnizacion + cPercepcionesNomina.TotalSueldos > 0 Then
                .TotalPercepciones = cPercepcionesNomina.TotalJubilacionPensionRetiro + cPercepcionesNomina.TotalSeparacionIndemnizacion + cPercepcionesNomina.TotalSueldos
                .TotalPercepcionesSpecified = True
            Else
                .TotalPercepcionesSpecified = False
            End If

            'Aquí se supone que si agregas alguna deducción, también agregas el concepto correspondiente que afecta el CFDI
            If cDeduccionesNomina.TotalOtrasDeducciones + cDeduccionesNomina.TotalImpuestosRetenidos > 0 Then
                .TotalDeducciones = cDeduccionesNomina.TotalOtrasDeducciones + cDeduccionesNomina.TotalImpuestosRetenidos
                .TotalDeduccionesSpecified = True
            Else
                .TotalDeduccionesSpecified = False
            End If

            'Emisor
            .Emisor = cEmisorNomina
            'Receptor de la nómina
            .Receptor = cReceptorNomina
            'Percepciones
            If cPercepcionesNomina.Percepcion Is Nothing Then
                .Percepciones = Nothing
            Else
                .Percepciones = cPercepcionesNomina
            End If
            'Otros pagos
            If OtrosPagos.Count > 0 Then
                ' TotalOtrosPagos is the sum of every Importe in the list.
                .TotalOtrosPagos = OtrosPagos.Sum(Function(n) n.Importe)
                .TotalOtrosPagosSpecified = True
                .OtrosPagos = OtrosPagos.ToArray
            Else
                .TotalOtrosPagos = Nothing
                .TotalOtrosPagosSpecified = False
                .OtrosPagos = Nothing
            End If
            'Deducciones
            If cDeduccionesNomina.Deduccion IsNot Nothing Then
                If cDeduccionesNomina.Deduccion.Count > 0 Then
                    .Deducciones = cDeduccionesNomina
                Else
                    .Deducciones = Nothing
                End If
            Else
                .Deducciones = Nothing
            End If
            'Incapacidades

            If Incapacidades.Count > 0 Then
                .Incapacidades = Incapacidades.ToArray
            Else
                .Incapacidades = Nothing
            End If
        End With
        ' NodoNominas collects one record per call. The objects assigned above now belong to that
        ' record, so they are replaced with new instances below. Changing them in place would
        ' alter the stored record.
        NodoNominas.Add(cNomina)
        Percepcion.Clear()
        Percepcion = Nothing
        Percepcion = New List(Of NominaPercepcionesPercepcion)
        deduccion.Clear()
        deduccion = Nothing
        deduccion = New List(Of NominaDeduccionesDeduccion)
        OtrosPagos.Clear()
        OtrosPagos = Nothing
        OtrosPagos = New List(Of NominaOtroPago)
        Incapacidades.Clear()
        Incapacidades = Nothing
        Incapacidades = New List(Of NominaIncapacidad)
        cNomina = Nothing
        cEmisorNomina = Nothing
        cReceptorNomina = Nothing
        cNominaEmisorEntidadSNCF = Nothing
        cPercepcionesNomina = Nothing
        cDeduccionesNomina = Nothing
        cEmisorNomina = New NominaEmisor
        cReceptorNomina = New NominaReceptor
        cNominaEmisorEntidadSNCF = New NominaEmisorEntidadSNCF
        cPercepcionesNomina = New NominaPercepciones
        cDeduccionesNomina = New NominaDeducciones
    End Sub

    ''' <summary>
    ''' Método que permite Generar Nomina en el addenda del Cfdi
    ''' </summary>
    ''' <param name="TipoNomina"> O o E, "O" Nómina ordinaria
    '''  "E" Nómina extraordinaria</param>
    ''' <param name="FechaPago">Fecha final del pago</param>
    ''' <param name="FechaInicialPago">Fecha inicial del pago</param>
    ''' <param name="FechaFinalPago">Fecha final del pago</param>
    ''' <param name="NumDiasPagados">Número de dias pagados</param>
    ''' <example>
    ''' Cfdi.NominaV3("O", New DateTime(2018, 5, 31), 
    '''  New DateTime(2018, 5, 1), New DateTime(2018, 5, 31), 30)
    ''' </example>
    Public Sub NominaV3(TipoNomina As String, FechaPago As DateTime, FechaInicialPago As DateTime, FechaFinalPago As DateTime, NumDiasPagados As Double)
        ' This method does the same work as NominaV2, step for step.
        cNomina = New Nomina
        With cNomina

            .Version = "1.2"
            .TipoNomina = [Enum].Parse(GetType(c_TipoNomina), TipoNomina)
            .FechaPago = FechaPago
            .FechaInicialPago = FechaInicialPago
            .FechaFinalPago = FechaFinalPago
            .NumDiasPagados = NumDiasPagados


            'Aquí se supone que la suma de las percepciones grabadas y las exentas debe coincidir con el subtotal del CFDI y que henos agregado conceptos (en la parte cID) que corresponden a repartir las percepciones entre conceptos
            If cPercepcionesNomina.TotalJubilacionPensionRetiro + cPercepcionesNomina.TotalSeparacionIndemnizacion + cPercepcionesNomina.TotalSueldos > 0 Then
                .TotalPercepciones = cPercepcionesNomina.TotalJubilacionPensionRetiro + cPercepcionesNomina.TotalSeparacionIndemnizacion + cPercepcionesNomina.TotalSueldos
                .TotalPercepcionesSpecified = True
            Else
                .TotalPercepcionesSpecified = False
            End If

            'Aquí se supone que si agregas alguna deducción, también agregas el concepto correspondiente que afecta el CFDI
            If cDeduccionesNomina.TotalOtrasDeducciones + cDeduccionesNomina.TotalImpuestosRetenidos > 0 Then
                .TotalDeducciones = cDeduccionesNomina.TotalOtrasDeducciones + cDeduccionesNomina.TotalImpuestosRetenidos
                .TotalDeduccionesSpecified = True
            Else
                .TotalDeduccionesSpecified = False
            End If

            'Emisor
            .Emisor = cEmisorNomina
            'Receptor de la nómina
            .Receptor = cReceptorNomina
            'Percepciones
            If cPercepcionesNomina.Percepcion Is Nothing Then
                .Percepciones = Nothing
            Else
                .Percepciones = cPercepcionesNomina
            End If
            'Otros pagos
            If OtrosPagos.Count > 0 Then
                .TotalOtrosPagos = OtrosPagos.Sum(Function(n) n.Importe)
                .TotalOtrosPagosSpecified = True
                .OtrosPagos = OtrosPagos.ToArray
            Else
                .TotalOtrosPagos = Nothing
                .TotalOtrosPagosSpecified = False
                .OtrosPagos = Nothing
            End If
            'Deducciones
            If cDeduccionesNomina.Deduccion IsNot Nothing Then
                If cDeduccionesNomina.Deduccion.Count > 0 Then
                    .Deducciones = cDeduccionesNomina
                Else
                    .Deducciones = Nothing
                End If
            Else
                .Deducciones = Nothing
            End If
            'Incapacidades

            If Incapacidades.Count > 0 Then
                .Incapacidades = Incapacidades.ToArray
            Else
                .Incapacidades = Nothing
            End If
        End With
        NodoNominas.Add(cNomina)
        Percepcion.Clear()
        Percepcion = Nothing
        Percepcion = New List(Of NominaPercepcionesPercepcion)
        deduccion.Clear()
        deduccion = Nothing
        deduccion = New List(Of NominaDeduccionesDeduccion)
        OtrosPagos.Clear()
        OtrosPagos = Nothing
        OtrosPagos = New List(Of NominaOtroPago)
        Incapacidades.Clear()
        Incapacidades = Nothing
        Incapacidades = New List(Of NominaIncapacidad)
        cNomina = Nothing
        cEmisorNomina = Nothing
        cReceptorNomina = Nothing
        cNominaEmisorEntidadSNCF = Nothing
        cPercepcionesNomina = Nothing
        cDeduccionesNomina = Nothing
        cEmisorNomina = New NominaEmisor
        cReceptorNomina = New NominaReceptor
        cNominaEmisorEntidadSNCF = New NominaEmisorEntidadSNCF
        cPercepcionesNomina = New NominaPercepciones
        cDeduccionesNomina = New NominaDeducciones
    End Sub

    ''' <summary>
    ''' Método que permite Generar Nomina en el addenda del Cfdi
    ''' </summary>
    ''' <param name="TipoNomina"> O o E, "O" Nómina ordinaria
    '''  "E" Nómina extraordinaria</param>
    ''' <param name="FechaPago">Fecha final del pago</param>
    ''' <param name="FechaInicialPago">Fecha inicial del pago</param>
    ''' <param name="FechaFinalPago">Fecha final del pago</param>
    ''' <param name="NumDiasPagados">Número de dias pagados</param>
    ''' <param name="Emisor">Información del emisor</param>
    ''' <param name="Receptor">Información del receptor</param>
    ''' <param name="Percepciones">Percepciones</param>
    ''' <param name="OtrosPagos">Otros pagos</param>
    ''' <param name="Deducciones">Deducciones</param>
    ''' <param name="Incapacidades">Incapacidades</param>
    ''' <example>
    ''' Cfdi.Nomina(c_TipoNomina.O, New DateTime(2018, 5, 31), 
    '''  New DateTime(2018, 5, 1), New DateTime(2018, 5, 31), 30, cEmisorNomina,
    ''' cReceptorNomina, cPercepcionesNomina, OtrosPagos, cDeduccionesNomina, Incapacidades)
    ''' </example>
    Public Sub Nomina(TipoNomina As c_TipoNomina, FechaPago As DateTime, FechaInicialPago As DateTime, FechaFinalPago As DateTime, NumDiasPagados As Double, Emisor As NominaEmisor, Receptor As NominaReceptor, Percepciones As NominaPercepciones, OtrosPagos As List(Of NominaOtroPago), Deducciones As NominaDeducciones, Incapacidades As List(Of NominaIncapacidad))
        ' The caller supplies every part of the record. Percepciones, Deducciones, its Deduccion
        ' array, OtrosPagos and Incapacidades must all be non-null here.
        cNomina = New Nomina
        With cNomina

            .Version = "1.2"
            .TipoNomina = TipoNomina
            .FechaPago = FechaPago
            .FechaInicialPago = FechaInicialPago
            .FechaFinalPago = FechaFinalPago
            ' Fractional day counts are rounded to three decimals, so 10.12345 becomes 10.123.
            ' Whole numbers pass through unchanged.
            If NumDiasPagados - Int(NumDiasPagados) > 0 Then
                .NumDiasPagados = Format(NumDiasPagados, "0.000")
            Else
                .NumDiasPagados = NumDiasPagados
            End If


            'Aquí se supone que la suma de las percepciones grabadas y las exentas debe coincidir con el subtotal del CFDI y que henos agregado conceptos (en la parte cID) que corresponden a repartir las percepciones entre conceptos
            If Percepciones.TotalJubilacionPensionRetiro + Percepciones.TotalSeparacionIndemnizacion + Percepciones.TotalSueldos > 0 Then
                .TotalPercepciones = Percepciones.TotalJubilacionPensionRetiro + Percepciones.TotalSeparacionIndemnizacion + Percepciones.TotalSueldos
                .TotalPercepcionesSpecified = True
            Else
                .TotalPercepcionesSpecified = False
            End If

            'Aquí se supone que si agregas alguna deducción, también agregas el concepto correspondiente que afecta el CFDI
            If Deducciones.TotalOtrasDeducciones + Deducciones.TotalImpuestosRetenidos > 0 Then
                .TotalDeducciones = Deducciones.TotalOtrasDeducciones + Deducciones.TotalImpuestosRetenidos
                .TotalDeduccionesSpecified = True
            Else
                .TotalDeduccionesSpecified = False
            End If

            'Emisor

            .Emisor = Emisor
            'Receptor de la nómina
            .Receptor = Receptor
            'Percepciones
            .Percepciones = Percepciones
            'Otros pagos
            If OtrosPagos.Count > 0 Then
                ' When the amounts sum to zero, the items are still written but TotalOtrosPagos is
                ' omitted.
                If OtrosPagos.Sum(Function(n) n.Importe) > 0 Then
                    .TotalOtrosPagos = OtrosPagos.Sum(Function(n) n.Importe)
                    .TotalOtrosPagosSpecified = True
                Else
                    .TotalOtrosPagosSpecified = False
                End If
                .OtrosPagos = OtrosPagos.ToArray
            Else
                .TotalOtrosPagos = Nothing
                .TotalOtrosPagosSpecified = False
                .OtrosPagos = Nothing
            End If
            'Deducciones
            If Deducciones.Deduccion.Count > 0 Then
                .Deducciones = Deducciones
            Else
                .Deducciones = Nothing
            End If
            'Incapacidades
            If Incapacidades.Count > 0 Then
                .Incapacidades = Incapacidades.ToArray
            Else
                .Incapacidades = Nothing
            End If

        End With

        NodoNominas.Add(cNomina)
        Percepcion.Clear()
        Percepcion = Nothing
        Percepcion = New List(Of NominaPercepcionesPercepcion)
        deduccion.Clear()
        deduccion = Nothing
        deduccion = New List(Of NominaDeduccionesDeduccion)
        ' Here OtrosPagos and Incapacidades are the parameters, which shadow the fields. The
        ' caller's lists are emptied, and the OtrosPagos and Incapacidades fields keep whatever
        ' they held. The stored record is unaffected because it already holds copies made with
        ' ToArray.
        OtrosPagos.Clear()
        OtrosPagos = Nothing
        OtrosPagos = New List(Of NominaOtroPago)
        Incapacidades.Clear()
        Incapacidades = Nothing
        Incapacidades = New List(Of NominaIncapacidad)
        cNomina = Nothing
        cEmisorNomina = Nothing
        cReceptorNomina = Nothing
        cNominaEmisorEntidadSNCF = Nothing
        cPercepcionesNomina = Nothing
        cDeduccionesNomina = Nothing
        cEmisorNomina = New NominaEmisor
        cReceptorNomina = New NominaReceptor
        cNominaEmisorEntidadSNCF = New NominaEmisorEntidadSNCF
        cPercepcionesNomina = New NominaPercepciones
        cDeduccionesNomina = New NominaDeducciones
    End Sub

    ''' <summary>
    ''' This rewrites the invoice file in place, appending the nomina12 namespace and schema pair to
    ''' the root's schemaLocation. The root must already have that attribute, or atributo is
    ''' Nothing. Each call appends the pair again.
    ''' </summary>
    Private Sub AgregaSchemaLocationNomina12(cfdi As String)

        Dim xml As XDocument = XDocument.Load(cfdi)
        Dim atributo As System.Xml.Linq.XAttribute = xml.Root.Attributes.FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))
        Dim valor As String = "http://www.sat.gob.mx/nomina12 http://www.sat.gob.mx/sitio_internet/cfd/nomina/nomina12.xsd"
        atributo.SetValue(atributo.Value & " " & valor)
        xml.Save(cfdi)

    End Sub
    ''' <summary>
    ''' The result is returned as an Object that holds an XmlElement array: the payroll element,
    ''' followed by the leyendas element when mTieneLeyenda is set.
    ''' </summary>
    Private Function AgregaNodoNomina12(nom As Nomina) As Object
        Dim doc As New XmlDocument
        Dim ArregloNodos As List(Of XmlElement)

        ' If serialization or loading fails, the exception is passed on to the caller.
        Try
            Dim archivo As String = SerializarNomina12(nom)
            doc.Load(archivo)
            If System.IO.File.Exists(archivo) Then
                System.IO.File.Delete(archivo)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' This removes the nomina12 declaration attribute that the serializer wrote. The element
        ' still carries its namespace through its qualified name.
        doc.GetElementsByTagName("nomina12:Nomina")(0).Attributes.RemoveNamedItem("xmlns:nomina12")
        ArregloNodos = New List(Of XmlElement)
        ArregloNodos.Add(doc.DocumentElement)
        If mTieneLeyenda = True Then
            ArregloNodos.Add(DevuelveNodoLeyendas())
        End If


        Return ArregloNodos.ToArray
    End Function

    ''' <summary>
    ''' This works like AgregaNodoNomina12 but returns only the payroll element, without leyendas.
    ''' </summary>
    Private Function DevuelveNodoNominas(nom As Nomina) As XmlElement

        Dim doc As New XmlDocument
        Try
            Dim archivo As String = SerializarNomina12(nom)
            doc.Load(archivo)
            If System.IO.File.Exists(archivo) Then
                System.IO.File.Delete(archivo)
            End If
        Catch ex As Exception
            Dim MensajeError As String = ex.Message
            Throw
        End Try

        doc.GetElementsByTagName("nomina12:Nomina")(0).Attributes.RemoveNamedItem("xmlns:nomina12")
        Return doc.DocumentElement
    End Function

    ''' <summary>
    ''' This serializes the record to a temporary file and returns that file's path. The callers
    ''' load the file and then delete it.
    ''' </summary>
    Private Function SerializarNomina12(nomina As Nomina) As String

        Dim directorio As String = System.Environment.CurrentDirectory
        ' GetTempFileName creates an empty file. That file is deleted here so the writer creates
        ' it anew.
        Dim nombretemp As String = IO.Path.GetTempFileName

        If IO.File.Exists(nombretemp) = True Then
            IO.File.Delete(nombretemp)
        End If

        Dim writer As New XmlTextWriter(nombretemp, Encoding.UTF8)
        Dim namespces As New System.Xml.Serialization.XmlSerializerNamespaces
        Dim serializer As System.Xml.Serialization.XmlSerializer = Nothing

        ' The "nomina12" prefix makes the root come out as nomina12:Nomina. The lookups by that
        ' qualified name depend on it, so changing the prefix breaks them.
        namespces.Add("nomina12", "http://www.sat.gob.mx/nomina12")

        serializer = New System.Xml.Serialization.XmlSerializer(GetType(Nomina))
        SerializaEnTemporal(serializer, writer, nomina, namespces, nombretemp)

        ' The writer must be closed before the file is returned. Otherwise the content may not be
        ' flushed and the file stays open when the callers load it.
        writer.Close()
        serializer = Nothing
        writer = Nothing
        namespces = Nothing
        Return nombretemp
    End Function

End Class
