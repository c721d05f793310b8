''' <summary>
''' The report viewer: the forms load a report (ReportDocument), give it its data and formulas,
''' and set it as Visor.ReportSource.
''' </summary>
Public Class FrmReporte

End Class
