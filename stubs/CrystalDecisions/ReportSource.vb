' A plain stand-in for the Crystal Reports runtime (CrystalDecisions.ReportSource), which is not
' rebuilt: the namespace the program imports; nothing of it is called.
Namespace CrystalDecisions.ReportSource

    ''' <summary>Something a viewer can show (the stand-in's viewer takes a ReportDocument).</summary>
    Public Interface IReportSource
    End Interface

End Namespace
