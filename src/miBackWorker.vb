''' <summary>
''' The "working..." window that the delivery reports show while a query runs: IniciarModal opens
''' it on top of the program (a marquee bar and a caption), CancelarModal closes it. The query runs
''' on the caller's thread in between, so the window is painted before it starts.
''' </summary>
Public Class miBackWorker

    Private _forma As Form

    ''' <summary>Opens the window. Tipo 1 says "Cargando", any other "Procesando informacion".</summary>
    Public Sub IniciarModal(ByVal Tipo As Integer)
        CancelarModal()
        _forma = New Form With {
            .FormBorderStyle = FormBorderStyle.FixedDialog, .ControlBox = False, .ShowInTaskbar = False,
            .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(320, 110), .TopMost = True,
            .Text = My.Application.Info.ProductName}
        Dim lbl As New Label With {.Dock = DockStyle.Top, .Height = 34, .TextAlign = ContentAlignment.MiddleCenter,
                                   .Text = If(Tipo = 1, "Cargando...", "Procesando informacion, espere por favor...")}
        Dim barra As New ProgressBar With {.Dock = DockStyle.Top, .Height = 22, .Style = ProgressBarStyle.Marquee}
        _forma.Controls.Add(barra)
        _forma.Controls.Add(lbl)
        _forma.Cursor = Cursors.WaitCursor
        _forma.Show()
        _forma.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes the window if it is open.</summary>
    Public Sub CancelarModal()
        If _forma IsNot Nothing Then
            _forma.Close()
            _forma.Dispose()
            _forma = Nothing
        End If
    End Sub

End Class
