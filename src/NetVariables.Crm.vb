Partial Module NetVariables

    ' Grid position of the row a dialog acts on (CRM board, workshop orders).
    Public Fila As Integer
    Public Columna As Integer

    ' CRM: the activity or task ("encargo") chosen on the board, and the case's status.
    Public idAct As String = ""
    Public idEnc As String = ""
    Public EstatusCaso As String = ""

    ' Set by CambiaEstatusActividadCRM so the board repaints the row.
    Public RefrescaEstatusActividadNew As Boolean
    Public EstatusActividadNew As String = ""

    ' Comment counts of an activity (Act) or task (Enc): total, read and not read.
    Public ComActTot As Integer
    Public ComActLeidos As Integer
    Public ComActNOLeidos As Integer
    Public ComEncTot As Integer
    Public ComEncLeidos As Integer
    Public ComEncNOLeidos As Integer

End Module
