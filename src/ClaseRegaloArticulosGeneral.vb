''' <summary>Runs the gift-item stored procedures: the same work as consultasGenericas_transito's GetConsultaSP.</summary>
Public Class ClaseRegaloArticulosGeneral
    Inherits consultasGenericas_transito
End Class
