<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTrasladoCartaPorte
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblMovimientoTitulo = New System.Windows.Forms.Label() With {.Text = "Movimiento:", .Location = New System.Drawing.Point(12, 12), .AutoSize = True}
        Me.lblMovimiento = New System.Windows.Forms.Label() With {.Name = "lblMovimiento", .Location = New System.Drawing.Point(80, 12), .AutoSize = True, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)}
        Me.lblTipoCartaPorteTitulo = New System.Windows.Forms.Label() With {.Text = "Tipo:", .Location = New System.Drawing.Point(202, 12), .AutoSize = True}
        Me.lblTipoCartaPorte = New System.Windows.Forms.Label() With {.Name = "lblTipoCartaPorte", .Location = New System.Drawing.Point(270, 12), .AutoSize = True, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)}
        Me.lblid_clienteTitulo = New System.Windows.Forms.Label() With {.Text = "Cliente:", .Location = New System.Drawing.Point(392, 12), .AutoSize = True}
        Me.lblid_cliente = New System.Windows.Forms.Label() With {.Name = "lblid_cliente", .Location = New System.Drawing.Point(460, 12), .AutoSize = True, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)}
        Me.TxtPlacaEtiqueta = New System.Windows.Forms.Label() With {.Text = "Placa del vehículo", .Location = New System.Drawing.Point(12, 47), .AutoSize = True}
        Me.TxtPlaca = New System.Windows.Forms.TextBox() With {.Name = "TxtPlaca", .Tag = "placa del vehículo", .Location = New System.Drawing.Point(260, 44), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtConfigVehicularEtiqueta = New System.Windows.Forms.Label() With {.Text = "Configuración vehicular (C2, T3S2...)", .Location = New System.Drawing.Point(12, 75), .AutoSize = True}
        Me.TxtConfigVehicular = New System.Windows.Forms.TextBox() With {.Name = "TxtConfigVehicular", .Tag = "configuración vehicular", .Location = New System.Drawing.Point(260, 72), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtAnioEtiqueta = New System.Windows.Forms.Label() With {.Text = "Año del modelo", .Location = New System.Drawing.Point(12, 103), .AutoSize = True}
        Me.TxtAnio = New System.Windows.Forms.TextBox() With {.Name = "TxtAnio", .Tag = "año del modelo", .Location = New System.Drawing.Point(260, 100), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtPermSCTEtiqueta = New System.Windows.Forms.Label() With {.Text = "Tipo de permiso SCT (TPAF01...)", .Location = New System.Drawing.Point(12, 131), .AutoSize = True}
        Me.TxtPermSCT = New System.Windows.Forms.TextBox() With {.Name = "TxtPermSCT", .Tag = "tipo de permiso sct", .Location = New System.Drawing.Point(260, 128), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtNumPermisoEtiqueta = New System.Windows.Forms.Label() With {.Text = "Número de permiso SCT", .Location = New System.Drawing.Point(12, 159), .AutoSize = True}
        Me.TxtNumPermiso = New System.Windows.Forms.TextBox() With {.Name = "TxtNumPermiso", .Tag = "número de permiso sct", .Location = New System.Drawing.Point(260, 156), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtAseguradoraEtiqueta = New System.Windows.Forms.Label() With {.Text = "Aseguradora de responsabilidad civil", .Location = New System.Drawing.Point(12, 187), .AutoSize = True}
        Me.TxtAseguradora = New System.Windows.Forms.TextBox() With {.Name = "TxtAseguradora", .Tag = "aseguradora de responsabilidad civil", .Location = New System.Drawing.Point(260, 184), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtPolizaEtiqueta = New System.Windows.Forms.Label() With {.Text = "Póliza de responsabilidad civil", .Location = New System.Drawing.Point(12, 215), .AutoSize = True}
        Me.TxtPoliza = New System.Windows.Forms.TextBox() With {.Name = "TxtPoliza", .Tag = "póliza de responsabilidad civil", .Location = New System.Drawing.Point(260, 212), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtRfcOperadorEtiqueta = New System.Windows.Forms.Label() With {.Text = "RFC del operador", .Location = New System.Drawing.Point(12, 243), .AutoSize = True}
        Me.TxtRfcOperador = New System.Windows.Forms.TextBox() With {.Name = "TxtRfcOperador", .Tag = "rfc del operador", .Location = New System.Drawing.Point(260, 240), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtNombreOperadorEtiqueta = New System.Windows.Forms.Label() With {.Text = "Nombre del operador", .Location = New System.Drawing.Point(12, 271), .AutoSize = True}
        Me.TxtNombreOperador = New System.Windows.Forms.TextBox() With {.Name = "TxtNombreOperador", .Tag = "nombre del operador", .Location = New System.Drawing.Point(260, 268), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtLicenciaEtiqueta = New System.Windows.Forms.Label() With {.Text = "Licencia del operador", .Location = New System.Drawing.Point(12, 299), .AutoSize = True}
        Me.TxtLicencia = New System.Windows.Forms.TextBox() With {.Name = "TxtLicencia", .Tag = "licencia del operador", .Location = New System.Drawing.Point(260, 296), .Size = New System.Drawing.Size(300, 20)}
        Me.TxtDistanciaEtiqueta = New System.Windows.Forms.Label() With {.Text = "Distancia recorrida (km)", .Location = New System.Drawing.Point(12, 327), .AutoSize = True}
        Me.TxtDistancia = New System.Windows.Forms.TextBox() With {.Name = "TxtDistancia", .Tag = "distancia recorrida", .Location = New System.Drawing.Point(260, 324), .Size = New System.Drawing.Size(300, 20)}
        Me.BtnAceptar = New System.Windows.Forms.Button() With {.Name = "BtnAceptar", .Text = "Aceptar", .Location = New System.Drawing.Point(380, 360), .Size = New System.Drawing.Size(85, 28)}
        Me.BtnCancelar = New System.Windows.Forms.Button() With {.Name = "BtnCancelar", .Text = "Cancelar", .Location = New System.Drawing.Point(475, 360), .Size = New System.Drawing.Size(85, 28)}
        Me.SuspendLayout()
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMovimientoTitulo, Me.lblMovimiento, Me.lblTipoCartaPorteTitulo, Me.lblTipoCartaPorte, Me.lblid_clienteTitulo, Me.lblid_cliente, Me.TxtPlacaEtiqueta, Me.TxtPlaca, Me.TxtConfigVehicularEtiqueta, Me.TxtConfigVehicular, Me.TxtAnioEtiqueta, Me.TxtAnio, Me.TxtPermSCTEtiqueta, Me.TxtPermSCT, Me.TxtNumPermisoEtiqueta, Me.TxtNumPermiso, Me.TxtAseguradoraEtiqueta, Me.TxtAseguradora, Me.TxtPolizaEtiqueta, Me.TxtPoliza, Me.TxtRfcOperadorEtiqueta, Me.TxtRfcOperador, Me.TxtNombreOperadorEtiqueta, Me.TxtNombreOperador, Me.TxtLicenciaEtiqueta, Me.TxtLicencia, Me.TxtDistanciaEtiqueta, Me.TxtDistancia, Me.BtnAceptar, Me.BtnCancelar})
        Me.AcceptButton = Me.BtnAceptar
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(580, 402)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTrasladoCartaPorte"
        Me.Text = "CFDI de traslado con Carta Porte"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblMovimientoTitulo As System.Windows.Forms.Label
    Friend WithEvents lblMovimiento As System.Windows.Forms.Label
    Friend WithEvents lblTipoCartaPorteTitulo As System.Windows.Forms.Label
    Friend WithEvents lblTipoCartaPorte As System.Windows.Forms.Label
    Friend WithEvents lblid_clienteTitulo As System.Windows.Forms.Label
    Friend WithEvents lblid_cliente As System.Windows.Forms.Label
    Friend WithEvents TxtPlacaEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtPlaca As System.Windows.Forms.TextBox
    Friend WithEvents TxtConfigVehicularEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtConfigVehicular As System.Windows.Forms.TextBox
    Friend WithEvents TxtAnioEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtAnio As System.Windows.Forms.TextBox
    Friend WithEvents TxtPermSCTEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtPermSCT As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumPermisoEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtNumPermiso As System.Windows.Forms.TextBox
    Friend WithEvents TxtAseguradoraEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtAseguradora As System.Windows.Forms.TextBox
    Friend WithEvents TxtPolizaEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtPoliza As System.Windows.Forms.TextBox
    Friend WithEvents TxtRfcOperadorEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtRfcOperador As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreOperadorEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtNombreOperador As System.Windows.Forms.TextBox
    Friend WithEvents TxtLicenciaEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtLicencia As System.Windows.Forms.TextBox
    Friend WithEvents TxtDistanciaEtiqueta As System.Windows.Forms.Label
    Friend WithEvents TxtDistancia As System.Windows.Forms.TextBox
    Friend WithEvents BtnAceptar As System.Windows.Forms.Button
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
End Class
