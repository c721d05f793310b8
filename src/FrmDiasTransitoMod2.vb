' Edits the day count for one SKU: the caller sets opcMod, SKU, Descripcion and Dias before
' showing the form, Load copies them into the controls, and Accept sends opcMod, SKU and the
' chosen days to the stored procedure alm.AsignacionTiemposSKU, then closes.
Imports System.Data.OleDb
Public Class FrmDiasTransitoMod2

    Public opcMod As Integer

    Private _consultasGestionCompras As New consultasGeneralesGestionCompras

    Public SKU As String
    Public Descripcion As String
    Public Dias As Integer
    Private Sub FrmDiasTransitoMod2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Dias value outside the spinner's Minimum to Maximum range throws
        ' ArgumentOutOfRangeException here.
        NumericUpDown1.Value = Dias
        Label2.Text = SKU & "    " & Descripcion
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Me.Close()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Try
            Dim data_datos As DataTable
            Dim dicc1 As New Dictionary(Of String, Object)
            dicc1.Add("nameProcedure", "alm.AsignacionTiemposSKU")
            dicc1.Add("@opc", opcMod)
            dicc1.Add("@SKU", SKU)
            dicc1.Add("@Dias", Convert.ToInt32(NumericUpDown1.Value))
            dicc1.Add("@iError", 0)
            dicc1.Add("@msg", "")
            data_datos = _consultasGestionCompras.GetConsultaSP(dicc1)
            Me.Close()

        Catch ex As Exception
            ' A failed call only shows the message, and the form still closes below.
            MsgBox("Error: " & ex.Message)
        End Try
        Me.Close()
    End Sub
End Class
