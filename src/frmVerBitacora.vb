Public Class frmVerBitacora
    ''' <summary>
    ''' Each name must match a column defined on Grid. Columns with an unknown name gives Nothing,
    ''' so the property access fails, and Load has no error handler around this call.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("Cold_Registro").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColHoraIni").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColHoraFin").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFumActividad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColServicio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    Private Function EstableceSql(Optional ByVal FolioCaso As String = "") As String
        Dim StrSql As String = ""

        StrSql = StrSql & " Select FolioCaso,                     "
        StrSql = StrSql & " FechaCreacion,                        "
        StrSql = StrSql & " Casos.id_Cliente,                     "
        StrSql = StrSql & " C.nombre As NomCliente,               "
        StrSql = StrSql & " TipoCaso,                             "
        StrSql = StrSql & " TituloCaso,                           "
        StrSql = StrSql & " EstatusCaso,                          "
        StrSql = StrSql & " RazonEstatus,                         "
        StrSql = StrSql & " id_FolioServicio,                     "
        StrSql = StrSql & " Origen,                               "
        StrSql = StrSql & " Prioridad,                            "
        StrSql = StrSql & " Descripcion,                          "
        StrSql = StrSql & " AsignadoA,                            "
        StrSql = StrSql & " N.Nombre As Responsable,              "
        StrSql = StrSql & " Casos.Fum,                            "
        StrSql = StrSql & " Casos.id_Usuario,                     "
        StrSql = StrSql & " Casos.ChecaVence,                     "
        StrSql = StrSql & " Casos.FechaVence                      "
        StrSql = StrSql & " From Clientes C, CrmCasos Casos       "
        ' A left join keeps cases whose AsignadoA has no matching user; for those, Responsable
        ' comes back as null.
        StrSql = StrSql & " Left Join NombresUsuarioWeb N         "
        StrSql = StrSql & " On Casos.asignadoA = N.id             "
        StrSql = StrSql & " Where Casos.Id_Cliente = C.id_Cliente "
        StrSql = StrSql & " And Casos.FolioCaso = @FolioCaso"
        StrSql = StrSql & " Order By FechaCreacion Desc    "
        Return (StrSql)
    End Function
    ''' <summary>
    ''' Every table is inner-joined. A log row appears only when its Servicio equals a reception
    ''' Movimiento whose Folio is the case's id_FolioServicio, and when both its employee and its
    ''' user rows exist.
    ''' </summary>
    Private Function EstableceSqlBitacora(ByVal FolioCaso As String) As String
        Dim StrSql As String = ""
        StrSql = StrSql & " Select            "
        StrSql = StrSql & " C.FolioCaso,      "
        StrSql = StrSql & " B.Id_Registro,    "
        StrSql = StrSql & " B.Fecha,          "
        StrSql = StrSql & " B.Id_Empleado,    "
        ' IsNull turns a missing name part into an empty string, so one null does not make the
        ' whole concatenation null. For example, Nombre 'Ana', App null and Apm 'Ruiz' give 'Ana
        ' Ruiz'.
        StrSql = StrSql & " IsNull(E.Nombre,'') + ' ' + IsNull(E.App,'') + ' ' + IsNull(E.Apm,'') as Empleado,"
        StrSql = StrSql & " E.Nombre,         "
        StrSql = StrSql & " B.HrInicio,       "
        StrSql = StrSql & " B.HrFin,          "
        StrSql = StrSql & " B.Descripcion,    "
        StrSql = StrSql & " B.Fum,            "
        StrSql = StrSql & " B.Servicio,       "
        StrSql = StrSql & " B.id_Usuario ,    "
        StrSql = StrSql & " N.Usuario         "
        StrSql = StrSql & " From Bitacora B, Empleados E,             "
        StrSql = StrSql & " CrmCasos C, RecepcionMaquinaria RM ,      "
        StrSql = StrSql & " NombresUsuarioWeb N                       "
        StrSql = StrSql & " Where B.Id_Empleado    = E.Id_Empleado    "
        StrSql = StrSql & " And C.id_FolioServicio = RM.Folio         "
        StrSql = StrSql & " And B.Servicio		 = RM.Movimiento    "
        StrSql = StrSql & " And B.id_Usuario       = N.Id             "
        StrSql = StrSql & " And C.FolioCaso        = @FolioCaso"
        Return (StrSql)
    End Function
    ''' <summary>
    ''' The folio is read from TxtFolioCaso, which MuestraDatosCaso has just overwritten with the
    ''' trimmed value from the database. The values passed to Rows.Add must stay in the grid's
    ''' column order.
    ''' </summary>
    Private Sub MuestraBitacoraDet()
        ' Any failure jumps to L0. Rows already added before the failure stay in the grid.
        On Error GoTo L0
        Dim SqlStr As String
        SqlStr = EstableceSqlBitacora(Trim$(TxtFolioCaso.Text))
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first keeps a repeated call from duplicating rows.
        Grid.Rows.Clear()
        Dim Cont As Integer = 0
        Dim Cmd As New SqlClient.SqlCommand(SqlStr, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@FolioCaso", Trim$(TxtFolioCaso.Text))
        Dim Rs As SqlClient.SqlDataReader = Cmd.ExecuteReader
        If Rs.HasRows Then
            While Rs.Read
                ' Only Servicio is checked for DBNull. A null in any other Trim$ column fails the
                ' string conversion and control goes to L0.
                Grid.Rows.Add(Convert.ToInt32(Rs("Id_Registro")), _
                              Format(Rs("Fecha"), "dd/MM/yyyy"), _
                              Trim$(Rs("Empleado")), _
                              Rs("HrInicio"), _
                              Rs("HrFin"), _
                              Trim$(Rs("Descripcion")), _
                              Trim$(IIf(IsDBNull(Rs("Servicio")), "", Rs("Servicio"))), _
                              Format(Rs("fum"), "dd/MM/yyyy HH:mm:ss"), _
                              Trim$(Rs("Usuario")))
                Cont = Cont + 1
            End While
        End If
        Me.Cursor = Cursors.Default
        Rs.Close()
        Rs = Nothing
        Cmd = Nothing
        ' A blank row tinted LightCyan is appended after the data as an end marker. It is added
        ' even when the query returns no rows.
        Grid.Rows.Add("")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
        Exit Sub
L0:
        ' Rs is still Nothing if the failure happened before ExecuteReader returned.
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing
        Cmd = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, , "Error (Error al Mostrar Detalle de Poliza )")
    End Sub
    ''' <summary>
    ''' Returns True only when at least one row is read. If several rows come back, each one
    ''' overwrites the controls, so the last row read wins; with the descending order, that is the
    ''' oldest FechaCreacion. An error shows a message and returns False.
    ''' </summary>
    Private Function MuestraDatosCaso(ByVal FolioCaso As String) As Boolean
        On Error GoTo L0
        Dim Cmd As SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        Dim SqlStr As String
        SqlStr = EstableceSql(Trim(FolioCaso))
        Cmd = New SqlClient.SqlCommand(SqlStr, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@FolioCaso", Trim(FolioCaso))
        Rs = Cmd.ExecuteReader
        Dim Cont As Integer = 0
        ' Setting False before reading means a folio with no rows returns False to Load.
        MuestraDatosCaso = False
        If Rs.HasRows Then
            While Rs.Read
                Cont = Cont + 1
                ' Only the day is kept; the time is removed.
                DpFechaCreacion.Value = CDate(Rs("FechaCreacion")).Date
                TxtFolioCaso.Text = Trim$(Rs("FolioCaso"))
                TxtTituloCaso.Text = Trim$(Rs("TituloCaso"))
                TxtDescripcion.Text = Trim$(Rs("Descripcion"))
                TxtIdCliente.Text = Trim$(Rs("Id_Cliente"))
                TxtNombreCliente.Text = Trim$(Rs("NomCliente"))
                TxtAsignadoA.Text = Trim$(IIf(IsDBNull(Rs("AsignadoA")), "", Rs("AsignadoA")))
                ' When Responsable is null, the text box keeps whatever value it already had.
                If Not IsDBNull(Rs("Responsable")) Then
                    TxtNombreAsignadoA.Text = Trim$(Rs("Responsable"))
                End If
                CmbEstatus.Text = Trim$(Rs("EstatusCaso"))
                ' When FechaVence is null, the picker keeps its current value.
                If Not IsDBNull(Rs("FechaVence")) Then
                    DpFechaVence.Value = CDate(Rs("FechaVence")).Date
                End If
                TxtUsuario.Text = Trim$(Rs("Id_Usuario"))
                TxtFum.Text = Format(Rs("Fum"), "dd/MM/yyyy HH:mm:ss")
                ' Only the exact trimmed text "SI" checks the box. Any other value, such as "si"
                ' or "NO", unchecks it.
                If Trim(Rs("ChecaVence")) = "SI" Then
                    ChkVence.Checked = True
                Else
                    ChkVence.Checked = False
                End If
                CmbTipoCaso.Text = Trim(Rs("TipoCaso"))
                ' The trimmed status is also stored in EstatusCaso alongside the combo text.
                EstatusCaso = Trim$(Rs("EstatusCaso"))
            End While
            MuestraDatosCaso = True
        End If
        Rs.Close()
        Cmd = Nothing
        Rs = Nothing
        Exit Function
L0:
        If Rs IsNot Nothing Then Rs.Close()
        Cmd = Nothing
        Rs = Nothing
        MuestraDatosCaso = False
        MsgBox(Err.Description, , "Error ( TraerDatosFolioCaso )")
    End Function
    ''' <summary>
    ''' FormateaGrid runs first so the grid is styled before any rows arrive. The detail is loaded
    ''' only after MuestraDatosCaso succeeds, because it reads the folio that call wrote back.
    ''' </summary>
    Private Sub frmVerBitacora_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        If Not MuestraDatosCaso(Trim$(TxtFolioCaso.Text)) Then
            Reset()
            Me.Close()
        Else
            MuestraBitacoraDet()
        End If
    End Sub
    ''' <summary>
    ''' Puts every control back to its default. TxtUsuario gets the current global user, TxtFum gets
    ''' the current time, and EstatusCaso is cleared.
    ''' </summary>
    Private Sub Reset()
        DpFechaCreacion.Value = Date.Today
        TxtFolioCaso.Text = ""
        TxtTituloCaso.Text = ""
        TxtDescripcion.Text = ""
        TxtIdCliente.Text = ""
        TxtNombreCliente.Text = ""
        TxtAsignadoA.Text = ""
        TxtNombreAsignadoA.Text = ""
        CmbEstatus.SelectedIndex = -1
        DpFechaVence.Value = Date.Today
        TxtUsuario.Text = Trim(Glb_Usuario)
        TxtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
        ChkVence.Checked = False
        CmbTipoCaso.SelectedIndex = -1
        EstatusCaso = ""
        Grid.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Clears the controls and the grid, then closes the form.
    ''' </summary>
    Private Sub CmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub
End Class
