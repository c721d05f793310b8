''' <summary>
''' Lets the user pick one of three supply options, MTO, MTS or MTS (L), for a single SKU and save
''' it. On load it shows the SKU and description and colors red the button matching the incoming
''' Suministro value. Each button click recolors the buttons and passes its option string to
''' AplicarCambio. AplicarCambio hands the SKU, the option and a checkbox-driven flag to
''' GetConsultaSP under the procedure name alm.AsignarSuministroxSKU, then closes the dialog.
''' </summary>
Public Class FrmForzarSuministro

    ''' <summary>
    ''' The caller must set these three fields before showing the form, because Load reads them only
    ''' once.
    ''' </summary>
    Public Descripcion As String
    Public Suministro As String
    Public SKU As String
    Private _consultasGestionCompras As New consultasGeneralesGestionCompras
    Private Sub FrmForzarSuministro_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label1.Text = SKU + "    " + Descripcion
        ' Suministro must match one of these three strings exactly, including case and the space
        ' in "MTS (L)". Any other value leaves every button black.
        Select Case Suministro
            Case "MTO"
                Button1.ForeColor = Color.Red
                Button2.ForeColor = Color.Black
                Button3.ForeColor = Color.Black
            Case "MTS"
                Button1.ForeColor = Color.Black

                Button2.ForeColor = Color.Red
                Button3.ForeColor = Color.Black
            Case "MTS (L)"
                Button1.ForeColor = Color.Black
                Button2.ForeColor = Color.Black
                Button3.ForeColor = Color.Red
        End Select

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Colors change before the save, so if the save throws, the newly clicked button stays red
        ' while the dialog remains open.
        Button1.ForeColor = Color.Red
        Button2.ForeColor = Color.Black
        Button3.ForeColor = Color.Black
        ' The option strings passed here must stay identical to the Load cases, or reopening the
        ' dialog will not highlight the current option.
        AplicarCambio("MTO")


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button1.ForeColor = Color.Black
        Button2.ForeColor = Color.Red
        Button3.ForeColor = Color.Black
        AplicarCambio("MTS")


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button1.ForeColor = Color.Black
        Button2.ForeColor = Color.Black
        Button3.ForeColor = Color.Red
        AplicarCambio("MTS (L)")


    End Sub

    Private Sub AplicarCambio(opc As String)
        Try
            Dim dtTemp As DataTable, _params As Dictionary(Of String, Object)
            ' The procedure name travels in the same dictionary as the parameters, under the key
            ' nameProcedure; ChkEntregados checked sends @Fijo 1, unchecked sends 0.
            _params = New Dictionary(Of String, Object) From {
                            {"nameProcedure", "alm.AsignarSuministroxSKU"},
                            {"@SKU", SKU},
                            {"@Suministros", opc},
                            {"@Fijo", IIf(ChkEntregados.Checked, 1, 0)},
                            {"@iError", 0},
                            {"@msg", ""}
                        }
            dtTemp = _consultasGestionCompras.GetConsultaSP(_params)

            ' Reached only when GetConsultaSP does not throw; on an exception the Catch shows the
            ' message and the dialog stays open so the user can retry.
            Me.Close()

        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

End Class
