' Recomputes stock balances for a company, optionally narrowed to one store and one article, as of
' the end of a chosen month. Cmd_Recalcular_Click checks the year and month, then calls
' Calcula_Existencias. That function reads each matching Existencias row, sums the posted
' inventory movements up to the cut-off, and passes the total to Actualiza_Existencias, which
' overwrites Existencia and Disponible. Both functions share the class-level Sql string and
' rebuild it from scratch before each use. Load and the company LostFocus handler fill the company
' and store lists that the query filters read.
Imports System.Data.SqlClient
Public Class frmReprocesoExistencias

    Dim Sql As String
    Dim CveSucursal As String
    ''' <summary>
    ''' Holds the balance last computed by Calcula_Existencias before it is passed on for writing.
    ''' </summary>
    Dim Existencia As Decimal

    ''' <summary>
    ''' Returns True only after every selected row has been updated. It returns False when no rows
    ''' match, when any single update fails, or when a runtime error occurs, and each of these paths
    ''' shows its own message first.
    ''' </summary>
    Private Function Calcula_Existencias() As Boolean

        On Error GoTo Err_Render

        Dim I As Integer = 0
        Dim FFin As String
        Dim PeridoFin As String
        Dim APeridoFin As String
        Dim CveTienda As String = ""

        Dim Cmd As SqlCommand
        Dim Reg As SqlDataReader

        Dim Cmd01 As SqlCommand
        Dim Reg01 As SqlDataReader

        Calcula_Existencias = False

        ' SelectedIndex 0 is January, so the index plus one is the month number. A thirteenth
        ' entry rolls over to month 1 of the next year, for example index 12 with year 2024
        ' becomes 1 of 2025.
        PeridoFin = CStr(Msk_Periodo.SelectedIndex + 1)
        APeridoFin = Msk_Ejercicio.Text
        If PeridoFin = 13 Then
            PeridoFin = CStr(1)
            APeridoFin = CStr(APeridoFin + 1)
        End If

        FFin = String.Format("{0:0000}", APeridoFin) & "/" & String.Format("{0:00}", PeridoFin) & "/" & CStr(pubUltDiaMes(CDate(APeridoFin & "/" & PeridoFin & "/" & "01")))

        PeridoFin = CStr(Val(NumMesTexto(Msk_Periodo.Text)) - 1)
        If PeridoFin = 0 Then
            APeridoFin = "Ant"
        Else
            APeridoFin = LCase(pubMesCorto(CInt(Val(PeridoFin))))
        End If

        Sql = ""
        Sql = Sql & " Select  E.Id_Empresa,     "
        Sql = Sql & " E.Tienda, A.Articulo      "
        Sql = Sql & " From Existencias E, Articulos A  "
        Sql = Sql & " Where A.Articulo = E.Articulo     "
        Sql = Sql & " And E.Id_Empresa = @Id_Empresa"
        If UCase(Trim(Cbo_Id_Sucursal.Text)) <> "" And UCase(Trim(Cbo_Id_Sucursal.Text)) <> "TODOS" And UCase(Trim(Cbo_Id_Sucursal.Text)) <> "TODAS" Then
            CveTienda = pubTraerClaveSucursal(Trim(Cbo_Id_Sucursal.Text))
            Sql = Sql & " And Tienda  = @Tienda"
        End If
        If Trim(Txt_Articulo.Text) <> "" Then
            Sql = Sql & " And E.Articulo    = @Articulo     "
        End If
        Sql = Sql & " Order By E.Articulo Asc   "

        Barra.Value = 0
        Cmd = New SqlCommand(Sql, Glb_cnnServer)
        ' All three parameters are added even when their clauses were left out of the text, which
        ' then simply does not reference them.
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Cbo_id_Empresa.Text))
        Cmd.Parameters.AddWithValue("@Tienda", CveTienda)
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Txt_Articulo.Text))
        Reg = Cmd.ExecuteReader

        ' An empty selection returns False with nothing written.
        If Not Reg.HasRows Then
            Reg.Close()
            Reg = Nothing
            Cmd = Nothing
            MsgBox("No se encontraron registros bajo los parámetros especificados (Costos).", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        Do While Reg.Read

            Txt_Registro.Text = "Artículo: " & Reg.Item("Articulo")
            Txt_Registro.Refresh()

            ' The balance is Entrada minus Salida summed over movements with status 'Actualizad'
            ' for this company, branch and article, dated before the cut-off. Coalesce turns "no
            ' movements" into 0, so one row always comes back.
            Sql = " Select CoalEsce (Sum(Entrada - Salida),0) As Existencia "
            Sql = Sql & " From  MovtosInvent MI, MovtosInventDet MID        "
            Sql = Sql & " Where MI.id_empresa   = MID.id_empresa            "
            Sql = Sql & " And MI.Movimiento     = MID.movimiento                "
            Sql = Sql & " And MI.Id_empresa     = @Id_Empresa"
            Sql = Sql & " And MI.Id_sucursal    = @Id_Sucursal"
            Sql = Sql & " And MI.Fecha < @Fecha                          "
            Sql = Sql & " And MI.Estatus       = 'Actualizad'                      "
            Sql = Sql & " And MID.Articulo     = @Articulo    "

            Cmd01 = New SqlCommand(Sql, Glb_cnnServer)
            Cmd01.Parameters.AddWithValue("@Id_Empresa", Trim(Cbo_id_Empresa.Text))
            ' Existencias keys rows by store code, while MovtosInvent filters on Id_sucursal, so
            ' the code is converted through pubTraerIdSucursal.
            Cmd01.Parameters.AddWithValue("@Id_Sucursal", pubTraerIdSucursal(CStr(Reg.Item("Id_Empresa")), CStr(Reg.Item("Tienda"))))
            ' The cut-off is midnight after the month's last day, so all of that day counts.
            Cmd01.Parameters.AddWithValue("@Fecha", Format(CDate(FFin).AddDays(1), "yyyy/MM/dd"))
            Cmd01.Parameters.AddWithValue("@Articulo", Trim(CStr(Reg.Item("Articulo"))))
            ' A second reader opens while Reg is still open on the same connection, so
            ' Glb_cnnServer must allow multiple active result sets.
            Reg01 = Cmd01.ExecuteReader

            If Reg01.HasRows Then
                Reg01.Read()
                Existencia = Valor(Reg01.Item("Existencia"))
            Else
                Existencia = 0
            End If
            Reg01.Close()
            Reg01 = Nothing
            Cmd01 = Nothing

            ' The first failed update ends the whole run, and rows already updated keep their new
            ' values.
            If Not Actualiza_Existencias(Reg.Item("Articulo"), Reg.Item("Id_Empresa"), Reg.Item("Tienda"), Existencia) Then
                Reg.Close()
                Reg = Nothing
                Exit Function
            End If

            I = I + 1

            ' Raising Maximum along with Value keeps Value from ever exceeding it, however many
            ' rows there are.
            Barra.Maximum = Barra.Maximum + 1
            Barra.Value = Barra.Value + 1

        Loop

        Barra.Value = Barra.Maximum

        Reg.Close()
        Reg = Nothing
        ' The 1 converts to True for the Boolean result.
        Return 1

        Exit Function

Err_Render:
        Calcula_Existencias = False
        ' Closing whichever readers are still open leaves the shared connection usable for the
        ' next run.
        If Reg01 IsNot Nothing AndAlso Not Reg01.IsClosed Then Reg01.Close()
        If Reg IsNot Nothing AndAlso Not Reg.IsClosed Then Reg.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al calcular existencias")

    End Function

    ''' <summary>
    ''' Writes the given balance into both Existencia and Disponible for the one company, store and
    ''' article row. It returns True only when the table helper reports at least one changed row.
    ''' </summary>
    Private Function Actualiza_Existencias(ByVal Articulo As String, ByVal Id_Empresa As String, ByVal CveSucursal As String, ByVal Existencia As Decimal) As Boolean

        On Error GoTo Err_Render

        Actualiza_Existencias = False

        ' pubRevisaExistenciasOFI runs first, and a False result stops the update before anything
        ' is written.
        If Not pubRevisaExistenciasOFI(Articulo, CveSucursal, Id_Empresa, True, Nothing) Then
            MsgBox("Error al actualizar existencias", MsgBoxStyle.Information, "Existencias")
            Exit Function
        End If

        Sql = ""
        ' Sql holds the assignment list and Donde holds the condition for Modifica_TablaOFI. The
        ' values are embedded as quoted literals, which is why the text keys pass through
        ' LiteralSql.
        Sql = Sql & " Existencia  = '" & CStr(Existencia) & "',   "
        Sql = Sql & " Disponible  = '" & CStr(Existencia) & "'    "

        Dim Donde As String
        Donde = ""
        Donde = Donde & " Id_Empresa   = '" & LiteralSql(Trim(Id_Empresa)) & "'   "
        Donde = Donde & " And Tienda   = '" & LiteralSql(Trim(CveSucursal)) & "'  "
        Donde = Donde & " And Articulo = '" & LiteralSql(Trim(Articulo)) & "'     "

        ' A count of zero, for example when no Existencias row matches the three keys, is treated
        ' as a failure.
        If Modifica_TablaOFI("Existencias", Sql, Donde, Nothing, False) <= 0 Then
            MsgBox("Error al actualizar la tabla de existencias", MsgBoxStyle.Critical, "MovtosInvent")
            Exit Function
        End If
        Return 1
        Exit Function
Err_Render:
        Actualiza_Existencias = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al actualizar existencias")
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text stays inside its quotes, so ab'c becomes ab''c.
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function LiteralSql(ByVal Texto As String) As String
        If Texto Is Nothing Then Return ""
        Return Texto.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Refills the store list for the company just entered. The user's default store is applied
    ''' only when no store is shown, so an existing choice is kept.
    ''' </summary>
    Private Sub Cbo_id_Empresa_LostFocus(sender As Object, e As EventArgs) Handles Cbo_id_Empresa.LostFocus
        pubRellenarCboSucursales(Cbo_Id_Sucursal, Trim(Cbo_id_Empresa.Text), {Glb_GrupoUsuario, False, ""})
        If Cbo_Id_Sucursal.Items.Count >= 1 Then
            If Cbo_Id_Sucursal.Text = "" Then
                Cbo_Id_Sucursal.Text = Glb_Id_Sucursal
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a numeric year and a month before recalculating. When TxtAccion holds CERRAR, a
    ''' successful run closes the form without the completion message.
    ''' </summary>
    Private Sub Cmd_Recalcular_Click(sender As Object, e As EventArgs) Handles Cmd_Recalcular.Click
        On Error GoTo Err_Precio
        Barra.Value = 0
        If Trim(Msk_Ejercicio.Text) = "" Or Not IsNumeric(Msk_Ejercicio.Text) Then
            MsgBox("Debes selecionar el ejercicio para El recalculo de existencias", MsgBoxStyle.Exclamation, "Selecciona el Ejercicio")
            Exit Sub
        End If
        If Trim(Msk_Periodo.Text) = "" Then
            MsgBox("Debes Selecionar el Periodo (MES) para el recalculo de existencias", MsgBoxStyle.Exclamation, "Selecciona el Periodo")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If Not Calcula_Existencias() Then
            Me.Cursor = Cursors.Default
            MsgBox("Error al recalcular existencias.", MsgBoxStyle.Information, "Existencias")
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        ' The flag is set only after Calcula_Existencias has succeeded.
        ActualizoExistencias = True
        If TxtAccion.Text = "CERRAR" Then
            ' TxtAccion is cleared before closing, so the form does not stay in close-after-run
            ' mode.
            TxtAccion.Text = ""
            Me.Close()
        Else
            MsgBox("El Proceso de Regeneración de Existencias Se Termino Correctamente", MsgBoxStyle.Information, "Proceso Terminado")
        End If
        Exit Sub
Err_Precio:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error en el proceso de regeneración de Existencias")
    End Sub

    Private Sub Cmd_Salir_Click(sender As Object, e As EventArgs) Handles Cmd_Salir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the company and store lists only when no company was preset. A preset company sends
    ''' focus straight to the recalculate button.
    ''' </summary>
    Private Sub frmReprocesoExistencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Trim(Cbo_id_Empresa.Text) = "" Then
            pubRellenarCboEmpresas(Cbo_id_Empresa, False)
            pubRellenarCboSucursales(Cbo_Id_Sucursal, Trim(Cbo_id_Empresa.Text), {Glb_GrupoUsuario, True})
            If Cbo_id_Empresa.Items.Count > 1 Then
                Cbo_id_Empresa.Text = Glb_Id_Empresa
            End If
            ' The store list is filled a second time because the company may have just changed to
            ' the user's default.
            pubRellenarCboSucursales(Cbo_Id_Sucursal, Trim(Cbo_id_Empresa.Text), {Glb_GrupoUsuario, True})
            If Cbo_Id_Sucursal.Items.Count > 1 Then
                Cbo_Id_Sucursal.Text = Glb_Id_Sucursal
            End If
        Else
            Cmd_Recalcular.Focus()
        End If
        ' Offers the current year and the three before it, with the current year and current month
        ' preselected.
        Msk_Ejercicio.Items.Add(Year(Date.Today))
        Msk_Ejercicio.Items.Add(Year(Date.Today) - 1)
        Msk_Ejercicio.Items.Add(Year(Date.Today) - 2)
        Msk_Ejercicio.Items.Add(Year(Date.Today) - 3)
        Msk_Ejercicio.SelectedIndex = 0
        Msk_Periodo.SelectedIndex = Month(Date.Today) - 1
        If Trim(TxtAccion.Text) = "CERRAR" Then
            Cmd_Recalcular.Focus()
        End If
    End Sub

    Private Sub Txt_Articulo_LostFocus(sender As Object, e As EventArgs) Handles Txt_Articulo.LostFocus
        ' With Resume Next, a failed lookup leaves the previously shown name in place.
        On Error Resume Next
        If Len(Txt_Articulo.Text) > 0 Then
            Txt_NombreArticulo.Text = TraeArticulo(Trim(Txt_Articulo.Text), "")
        Else
            Txt_NombreArticulo.Text = ""
        End If
    End Sub

    Private Sub Cmd_BuscaArt_Click(sender As Object, e As EventArgs) Handles Cmd_BuscaArt.Click
        On Error Resume Next
        ' The dialog passes its selection back through Glb_Articulo, which is read once the dialog
        ' closes.
        frmSelArticulo.ShowDialog()
        Txt_Articulo.Text = Glb_Articulo
        Txt_NombreArticulo.Text = TraeArticulo(Txt_Articulo.Text, "")
    End Sub

    Private Sub Cmd_Recalcular_GotFocus(sender As Object, e As EventArgs) Handles Cmd_Recalcular.GotFocus
        ' Colours the button while it has focus as a visual cue.
        Cmd_Recalcular.BackColor = Color.LightGreen
    End Sub

    Private Sub Cmd_Recalcular_LostFocus(sender As Object, e As EventArgs) Handles Cmd_Recalcular.LostFocus
        Cmd_Recalcular.BackColor = Color.White
    End Sub

End Class
