''' <summary>
''' Deliveries, trips and delivery settings (issue 9): each job through the forms as the menu opens
''' them. Message boxes are answered by a timer and their texts kept in Mensajes.
''' </summary>
Public Class RepartoEntregasTests
    Implements IDisposable

    Private ReadOnly Mensajes As New List(Of String)
    Private WithEvents _reloj As New Timer With {.Interval = 50}
    Private _respuestaSi As Boolean = True

    Public Sub New()
        Programa.Principal()
        NetVariables.Glb_Id_Empresa = "EAGLE"
        NetVariables.Glb_Id_Sucursal = "MATRIZ"
        _reloj.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _reloj.Stop()
        For Each f In Programa.Principal().MdiChildren
            f.Close()
        Next
    End Sub

    ''' <summary>Closes each message box shown (Yes/OK), keeping its text.</summary>
    Private Sub _reloj_Tick(sender As Object, e As EventArgs) Handles _reloj.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name.Contains("MessageBox") Then
                ' Mono's message box draws its text itself: it is read from the form's string fields.
                Dim textos = f.GetType.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                    Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))
                Mensajes.Add(f.Text & ": " & String.Join(" ", textos))
                Dim botones = Todos(f).OfType(Of Button).ToList
                Dim b = botones.FirstOrDefault(Function(x) x.DialogResult = If(_respuestaSi, DialogResult.Yes, DialogResult.No))
                If b Is Nothing Then b = botones.FirstOrDefault(Function(x) x.DialogResult = DialogResult.OK)
                If b IsNot Nothing Then b.PerformClick() Else f.Close()
            End If
        Next
    End Sub

    Private Shared Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    Private Shared Function Boton(ByVal f As Control, ByVal nombre As String) As Button
        Return Todos(f).OfType(Of Button).First(Function(b) b.Name = nombre OrElse b.Text = nombre)
    End Function

    Private Shared Sub Selecciona(ByVal dgv As DataGridView, ByVal columna As String, ByVal valor As Object)
        For Each r As DataGridViewRow In dgv.Rows
            If r.Cells(columna).Value IsNot Nothing AndAlso r.Cells(columna).Value.ToString = valor.ToString Then
                dgv.ClearSelection()
                r.Selected = True
                dgv.CurrentCell = r.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                Return
            End If
        Next
        Throw New Exception("No hay renglón " & columna & "=" & valor.ToString)
    End Sub

    Private Shared Sub Espera()
        For i = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    <Fact>
    Public Sub ElMenuDeRepartoAbreCadaForma()
        For Each entrada In {"Entregas del día", "Nueva solicitud de optimización", "Autorización de solicitudes", "Salidas",
                             "Configuración de reparto", "Vehículos de renta", "Domicilio de almacén"}
            Dim f = Programa.AbreDesdeMenu("Reparto", entrada)
            Espera()
            Assert.NotNull(f)
            Assert.True(f.Visible, entrada)
            f.Close()
        Next
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub SolicitudSeCreaAutorizaYSusRutasSeVuelvenSalida()
        Programa.Valor("DELETE FROM regrep.SolicitudRutas")
        Programa.Valor("DELETE FROM regrep.SolicitudFacturas")
        Programa.Valor("DELETE FROM regrep.SolicitudesOptimizacion")
        Dim nueva = CType(Programa.AbreDesdeMenu("Reparto", "Nueva solicitud de optimización"), frmEntregasNueva)
        nueva.txtHoraSalida.Text = "08:30"
        nueva.btnNuevaSalida.PerformClick()
        Espera()
        Dim id = CInt(Programa.Valor("SELECT COALESCE(MAX(idSolicitud), 0) FROM regrep.SolicitudesOptimizacion WHERE sucursal = 'MATRIZ'"))
        Assert.True(id > 0, String.Join(" | ", Mensajes))
        Assert.Equal("PENDIENTE", Programa.Valor("SELECT estatus FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id).ToString)
        Assert.True(CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SolicitudFacturas WHERE idSolicitud = @p0", id)) >= 2)

        Dim aut = CType(Programa.AbreDesdeMenu("Reparto", "Autorización de solicitudes"), frmEntregasParcialAutorizacion)
        aut.btnRefrescar.PerformClick()
        Selecciona(aut.dgvListadoOptimizaciones, "DgvSolicitudesId", id)
        aut.btnAutorizar.PerformClick()
        Espera()
        Assert.Equal("AUTORIZADA", Programa.Valor("SELECT estatus FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id).ToString)

        Dim principal = CType(Programa.AbreDesdeMenu("Reparto", "Entregas del día"), frmEntregasPrincipal)
        Espera()
        principal.btnCalcularRutas.PerformClick()
        Espera()
        Assert.Equal(True, Programa.Valor("SELECT optimizada FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id))
        principal.TabControl.SelectedTab = principal.TabRutas
        Espera()
        Dim resultado = principal.TabRutas.Controls.OfType(Of frmEntregasResultado).Single
        resultado.cbOperador.SelectedValue = "901"
        Selecciona(resultado.dgvRutas, "ruta", 1)
        principal.btnCrearSalida.PerformClick()
        Espera()
        Dim salida = Programa.Valor("SELECT MAX(idSalida) FROM regrep.Salidas WHERE idSolicitud = @p0", id)
        Assert.NotNull(salida)
        Assert.NotEqual(DBNull.Value, salida)
        Assert.Equal(901, CInt(Programa.Valor("SELECT idEmpleado FROM regrep.Salidas WHERE idSalida = @p0", salida)))
        Assert.True(CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SalidasFacturas WHERE idSalida = @p0", salida)) >= 1)
        Assert.Contains(Mensajes, Function(m) m.Contains("Se creó la salida"))
    End Sub

End Class
