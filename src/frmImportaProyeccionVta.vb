' Imports sales-projection parameters from the first worksheet of an Excel file, checks them on
' the server, and then loads them. The import button reads the sheet by header name into a table,
' shows it in the grid and calls ValidarInfo. ValidarInfo runs six server checks through
' OpcValidar, and only if all pass does it copy the rows into DTCarga. The flag puedeCargar is
' shared by all three steps and gates the final load button, so that button works only after a
' clean import and validation.
Option Explicit On
Imports OfficeOpenXml
Imports System.IO
Imports System.Data.SqlClient
Public Class frmImportaProyeccionVta
    Dim _modalInicio As New frm_modalCargando
    Dim _consultasNivelesInventario As New GeneralNivelesInventario
    ''' <summary>
    ''' Set True only after a sheet with every required header has been read; any failed check or
    ''' error afterwards sets it back to False.
    ''' </summary>
    Dim puedeCargar As Boolean = False
    ''' <summary>
    ''' Holds only rows that passed all six checks, and this is the table sent to the load
    ''' procedure.
    ''' </summary>
    Dim DTCarga As New DataTable
    Private Sub frmImportaProyeccionVta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Same names and types as dtExcel, so ImportRow copies each value into the matching
        ' column.
        DTCarga.Columns.Add("SUCURSAL", GetType(String))
        DTCarga.Columns.Add("SKU", GetType(String))
        DTCarga.Columns.Add("NUEVA ASIGNACION", GetType(Char))
        DTCarga.Columns.Add("ESTATUS ASIGNACION", GetType(String))
        DTCarga.Columns.Add("INV MINIMO", GetType(Decimal))
        DTCarga.Columns.Add("ESTATUS INV MIN", GetType(String))
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Me.Close()
    End Sub


    Private Sub cmdImportar_Click(sender As Object, e As EventArgs) Handles cmdImportar.Click

        PictureBoxLoading.Visible = True
        Try

            ' LicenseContext is a setting of EPPlus 5 and newer; EPPlus 4.5.3.3 (LGPL) opens packages without it.
            ' OfficeOpenXml.ExcelPackage.LicenseContext = LicenseContext.Commercial
            Using oDialogo As New OpenFileDialog
            Dim comentario As String = ""

            ' Estructura para almacenar los datos de la hoja de Excel
            Dim dtExcel As DataTable

            With oDialogo
                .Filter = "Excel Files |*.xlsx"
                .Title = "Open File"
                .ShowDialog()
            End With

            dtExcel = New DataTable()
            dtExcel.Columns.Add("SUCURSAL", GetType(String))
            dtExcel.Columns.Add("SKU", GetType(String))
            dtExcel.Columns.Add("NUEVA ASIGNACION", GetType(Char))
            dtExcel.Columns.Add("ESTATUS ASIGNACION", GetType(String))
            dtExcel.Columns.Add("INV MINIMO", GetType(Decimal))
            dtExcel.Columns.Add("ESTATUS INV MIN", GetType(String))

            ' A cancelled dialog leaves FileName empty, so nothing is cleared or read.
            If oDialogo.FileName.ToString <> "" Then
                Grid.DataSource = Nothing
                Grid.Rows.Clear()
                Grid.Columns.Clear()

                Dim file As New IO.FileInfo(oDialogo.FileName)
                Using package As New ExcelPackage(file)

                    ' Index 1 is the sheet read; any other sheets are ignored.
                    Dim sheet As ExcelWorksheet = package.Workbook.Worksheets(1)

                    Dim requiredColumns = New String() {"SUCURSAL", "SKU", "NUEVA ASIGNACION", "ESTATUS ASIGNACION", "INV MINIMO", "ESTATUS INV MIN"}

                    Dim columnIndexes As New Dictionary(Of String, Integer)
                    For columnIndex As Integer = 1 To sheet.Dimension.Columns
                        ' Headers are trimmed and upper-cased before matching, so " Sku " still
                        ' maps to the SKU column.
                        Dim columnTitle = sheet.Cells(1, columnIndex).Text.Trim().ToUpper()
                        If requiredColumns.Contains(columnTitle) Then
                            ' If a header appears twice, the later column wins without changing
                            ' the count.
                            columnIndexes(columnTitle) = columnIndex
                        End If
                    Next

                    ' Needs all six distinct headers; with five found, Count is 5 and nothing is
                    ' loaded.
                    If columnIndexes.Count = requiredColumns.Length Then
                        ' Row 1 holds the headers, so data starts at row 2.
                        For row As Integer = 2 To sheet.Dimension.Rows
                            Dim Sucursal As String = sheet.Cells(row, columnIndexes("SUCURSAL")).Text
                            Dim SKU As String = sheet.Cells(row, columnIndexes("SKU")).Text
                            ' Keeps only the first character of the cell; an empty cell gives the
                            ' default Char.
                            Dim nuevaAsignacion = sheet.Cells(row, columnIndexes("NUEVA ASIGNACION")).Text.FirstOrDefault()
                            Dim estatusAsignacion As String = sheet.Cells(row, columnIndexes("ESTATUS ASIGNACION")).Text
                            Dim invmin As Decimal = 0.00
                            ' Text that does not parse, such as "n/a", leaves INV MINIMO at 0.
                            Decimal.TryParse(sheet.Cells(row, columnIndexes("INV MINIMO")).Text, invmin)
                            Dim estatusInvmin As String = sheet.Cells(row, columnIndexes("ESTATUS INV MIN")).Text
                            dtExcel.Rows.Add(Sucursal, SKU, nuevaAsignacion, estatusAsignacion, invmin, estatusInvmin)
                        Next
                        puedeCargar = True

                    Else
                        puedeCargar = False
                        MessageBox.Show("No se encontraron todas las columnas necesarias en el archivo Excel.")
                    End If

                End Using
                ' The grid is bound even when headers are missing, and then shows an empty table.
                Grid.DataSource = dtExcel
                If puedeCargar Then
                    ValidarInfo(dtExcel)
                End If
            End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & "Error, Verifique lo siguiente:" & vbNewLine & "-> Que incluya las columnas solicitadas" & vbNewLine & "-> Que la información venga en formato de tabla", , "Error")
        End Try

        PictureBoxLoading.Visible = False
    End Sub

    Private Sub ValidarInfo(DT As DataTable)
        ' Clears rows from an earlier import so a stale set is never loaded.
        DTCarga.Rows.Clear()
        ' All six checks run even after one fails, so each failing check can show its own list.
        For i As Integer = 1 To 6
            OpcValidar(DT, i)
        Next
        If puedeCargar = False Then
            MsgBox("Se encontraron problemas en la validación de la información. Corrija estos problemas antes de cargar los datos.")
        Else
            For Each r As DataRow In DT.Rows
                DTCarga.ImportRow(r)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sends the whole table to the validation procedure with a check number from 1 to 6. The
    ''' procedure name travels in the same dictionary as the parameters. If the first cell of the
    ''' first result row parses as an integer, such as "1", the check passes. Any other value means
    ''' the result holds the offending rows, which are shown with the check number. An empty result
    ''' is also treated as a pass.
    ''' </summary>
    Private Sub OpcValidar(tableVal As DataTable, opc As Integer)
        Try

            ' Encabezado de Autorizar generica
            Dim ParamSQLEncabezado As New Dictionary(Of String, Object) From
                    {
                        {"nameProcedure", "alm.ValidarParametrosSKU"},
                        {"@Table", tableVal},
                        {"@opc", opc},
                        {"@iError", 0},
                        {"@msg", ""}
                    }

            Dim dtResult As DataTable = _consultasNivelesInventario.GetConsultaSP(ParamSQLEncabezado)
            If dtResult.Rows.Count > 0 Then
                Dim okAutoriza = dtResult.Rows(0)(0)
                Dim esNumero As Integer
                If Int32.TryParse(okAutoriza.ToString(), esNumero) Then

                Else
                    puedeCargar = False
                    Dim SKUIncorrectos As New FrmSKUIncorrectos With
                                    {
                                        .DT = dtResult,
                                        .opc = opc
                                    }
                    SKUIncorrectos.ShowDialog()
                    SKUIncorrectos.Dispose()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' A call that throws counts as a failed check, so no load is allowed.
            puedeCargar = False
            MsgBox("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends DTCarga to the load procedure with opc 1. Only an exact, case-sensitive "CORRECTO" in
    ''' the first cell counts as success, and the form then closes. Any other value, or no rows at
    ''' all, leaves the form open so the user can try again.
    ''' </summary>
    Private Sub CmdRevisar_Click(sender As Object, e As EventArgs) Handles CmdRevisar.Click
        If puedeCargar = False Then
            MsgBox("Corrija los problemas antes de hacer la carga.")
            Exit Sub
        End If
        Try
            ' Encabezado de Autorizar generica
            Dim ParamSQLEncabezado As New Dictionary(Of String, Object) From
                    {
                        {"nameProcedure", "alm.CargaParametrosSKU"},
                        {"@Table", DTCarga},
                        {"@opc", 1},
                        {"@iError", 0},
                        {"@msg", ""}
                    }

            Dim dtResult As DataTable = _consultasNivelesInventario.GetConsultaSP(ParamSQLEncabezado)
            If dtResult.Rows.Count > 0 Then
                If dtResult.Rows(0)(0).ToString = "CORRECTO" Then
                    MsgBox("Se realizo la carga correctamente.")
                    Me.Close()
                Else
                    MsgBox("Error al realizar la carga.")
                End If
            Else
                MsgBox("Error al realizar la carga.")
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub


End Class
