' A plain stand-in for the Crystal Reports runtime (CrystalDecisions.Windows.Forms), which is not
' rebuilt. The viewer does not lay the report out: it shows plainly the report's name, the texts
' of its formulas, its parameter values and the rows of each of its data sources, so that the
' user sees what the program computed.
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private _fuente As Object
        Public ReadOnly LblReporte As New Label With {.Dock = DockStyle.Top, .Height = 24, .Font = New Font(FontFamily.GenericSansSerif, 10, FontStyle.Bold)}
        Public ReadOnly TxtFormulas As New TextBox With {.Dock = DockStyle.Top, .Height = 110, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
        Public ReadOnly Tabs As New TabControl With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(Tabs)
            Controls.Add(TxtFormulas)
            Controls.Add(LblReporte)
        End Sub

        ''' <summary>The report shown (a ReportDocument).</summary>
        Public Property ReportSource As Object
            Get
                Return _fuente
            End Get
            Set(value As Object)
                _fuente = value
                Muestra()
            End Set
        End Property

        Public Overrides Sub Refresh()
            Muestra()
            MyBase.Refresh()
        End Sub

        Private Sub Muestra()
            Tabs.TabPages.Clear()
            TxtFormulas.Text = ""
            LblReporte.Text = ""
            Dim Rpt = TryCast(_fuente, ReportDocument)
            If Rpt Is Nothing Then
                If _fuente IsNot Nothing Then LblReporte.Text = _fuente.ToString
                Exit Sub
            End If
            LblReporte.Text = "Reporte: " & Rpt.Name
            Dim Lineas As New List(Of String)
            For Each f In Rpt.DataDefinition.FormulaFields
                Lineas.Add(f.Name & " = " & f.Text)
            Next
            For Each p In Rpt.ParameterValues
                Lineas.Add("{?" & p.Key & "} = " & If(p.Value Is Nothing, "", p.Value.ToString))
            Next
            TxtFormulas.Text = String.Join(vbCrLf, Lineas)
            For Each t In Rpt.Tablas()
                Dim Pagina As New TabPage(If(t.TableName = "", "Datos", t.TableName) & " (" & t.Rows.Count & ")")
                Dim Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                   .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}
                Grid.DataSource = t
                Pagina.Controls.Add(Grid)
                Tabs.TabPages.Add(Pagina)
            Next
        End Sub

    End Class

End Namespace
