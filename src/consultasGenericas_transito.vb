' Runs a stored procedure described by a dictionary and returns its result set as a DataTable,
' copying any output values back into the same dictionary. The dictionary's first entry holds the
' procedure name, and every later entry is a parameter name and value whose SQL type GetSqlDbType
' infers. A separate routine copies a DataGridView into a new Excel workbook, keeping cell
' colours, and leaves it open for the user.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Public Class consultasGenericas_transito

    Public Function GetConsultaSP(ByVal params As Dictionary(Of String, Object)) As DataTable
        ' Any failure shows a message and ends the function without a Return, so the caller gets
        ' Nothing instead of a table.
        On Error GoTo errHandler
        Conexiones.Glb_cnnServer.Dispose()

        Dim cmd As SqlCommand
        cmd = New SqlCommand(params("nameProcedure").ToString(), Conexiones.Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        ' A timeout of 0 lets long procedures run with no time limit.
        cmd.CommandTimeout = 0

        ' The first key is skipped because it holds the procedure name, not a parameter.
        Dim paramKeys = params.Keys.Skip(1).ToArray()
        For Each param In paramKeys
            ' An entry whose value is Nothing is not sent at all, so the procedure's own default
            ' for it applies.
            If params.ContainsKey(param) AndAlso params(param) IsNot Nothing Then
                cmd.Parameters.Add(param, GetSqlDbType(params(param)))
                cmd.Parameters(param).Value = params(param)
                ' For @iError and @msg, the caller's initial value only sets the parameter type.
                cmd.Parameters(param).Direction = If(param = "@iError" Or param = "@msg", ParameterDirection.Output, ParameterDirection.Input)
                ' SqlClient refuses an output string without a size.
                If param = "@msg" Then cmd.Parameters(param).Size = 4000
            End If
        Next

        Dim Dr As SqlDataReader = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(Dr)
        Dr.Close()
        ' Output values are read only after the reader is closed, since SqlClient fills them in at
        ' that point.
        For Each param In paramKeys
            If cmd.Parameters.Contains(param) AndAlso cmd.Parameters(param).Direction = ParameterDirection.Output Then
                params(param) = cmd.Parameters(param).Value
            End If
        Next
        cmd.Dispose()
        cmd = Nothing
        Return dt

errHandler:
        MsgBox("Error en la consulta (GetConsultaSP). " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Application.ProductName)
        If Dr IsNot Nothing Then Dr.Close()
        If cmd IsNot Nothing Then cmd.Dispose()

    End Function
    ''' <summary>
    ''' Any type not listed, such as Long, Decimal or Boolean, is sent as NVarChar. For example, 5
    ''' maps to Int, but 5L maps to NVarChar.
    ''' </summary>
    Private Function GetSqlDbType(ByVal value As Object) As SqlDbType
        If TypeOf value Is Integer Then
            Return SqlDbType.Int
        ElseIf TypeOf value Is String Then
            Return SqlDbType.NVarChar
        ElseIf TypeOf value Is Date Then
            Return SqlDbType.DateTime
        ElseIf TypeOf value Is DataTable Then
            Return SqlDbType.Structured
        Else
            Return SqlDbType.NVarChar
        End If
    End Function

    Public Sub ExportarGridAExcelconColores(ByVal Grid As DataGridView)
        Dim xlApp As New Excel.Application
        Dim xlLibro As Excel.Workbook = xlApp.Workbooks.Add
        Dim xlHoja1 As Excel.Worksheet = xlLibro.Sheets(1)
        Dim columnaActual As Integer
        Dim cont As Integer


        'Usaremos un ciclo for para recorres el DataGridView
        columnaActual = 1
        ' Hidden columns are skipped, so columnaActual packs the visible ones into adjacent Excel
        ' columns starting at column 1.
        For cont = 0 To Grid.Columns.Count - 1
            If Grid.Columns(cont).Visible = True Then
                xlHoja1.Cells(1, columnaActual).Value = Grid.Columns(cont).HeaderText
                columnaActual = columnaActual + 1
            End If
        Next

        'Ahora se realiza el mismo procedimiento para llenar la hoja con las filas del DataGridView
        For Fila = 0 To Grid.Rows.Count - 1
            ' Data starts on sheet row 2 (Fila + 2) because row 1 holds the headers.
            columnaActual = 1
            For Col = 0 To Grid.Columns.Count - 1
                If Grid.Columns(Col).Visible = True Then
                    xlHoja1.Cells(Fila + 2, columnaActual).Value = Grid.Rows(Fila).Cells(Col).Value

                    ' Aplicar color de fondo si está definido
                    Dim backColor = Grid.Rows(Fila).Cells(Col).Style.BackColor
                    ' Color.Empty means the cell has no style colour of its own, so Excel keeps
                    ' its default.
                    If backColor <> System.Drawing.Color.Empty Then
                        xlHoja1.Cells(Fila + 2, columnaActual).Interior.Color = RGB(backColor.R, backColor.G, backColor.B)
                    End If

                    ' Aplicar color de letra si está definido
                    Dim foreColor = Grid.Rows(Fila).Cells(Col).Style.ForeColor
                    If foreColor <> System.Drawing.Color.Empty Then
                        xlHoja1.Cells(Fila + 2, columnaActual).Font.Color = RGB(foreColor.R, foreColor.G, foreColor.B)
                    End If

                    ' After the loops, columnaActual is one past the last visible column. For
                    ' example, with 3 visible columns and 10 rows, the table covers A1 resized to
                    ' 11 by 3, which is A1:C11.
                    columnaActual = columnaActual + 1
                End If
            Next
        Next

        ' Se crea un objeto ListObject a todo el rango de datos
        Dim xRango As Excel.ListObject = xlHoja1.ListObjects.Add(Excel.XlListObjectSourceType.xlSrcRange,
        xlHoja1.Range("A1").Resize(Grid.Rows.Count + 1, columnaActual - 1), , Excel.XlYesNoGuess.xlYes)
        ' Aquí, se le da formato a la tabla y a la hoja de Excel (por ejemplo, alineación y tamaño de columnas)
        xRango.TableStyle = "TableStyleLight8"

        xlHoja1.Columns.AutoFit()

        ' The workbook is neither saved nor closed; it is left open in Excel for the user.
        xlApp.Visible = True
    End Sub

End Class
