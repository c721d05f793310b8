<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCapturaKm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapturaKm))
        Me.pnlTipoEntrega = New System.Windows.Forms.Panel()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Km = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.txtId_Vehiculo = New System.Windows.Forms.TextBox()
        Me.lblVehiculo = New System.Windows.Forms.Label()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.pnlTipoEntrega.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTipoEntrega
        '
        Me.pnlTipoEntrega.BackColor = System.Drawing.Color.White
        Me.pnlTipoEntrega.Controls.Add(Me.txtTipo)
        Me.pnlTipoEntrega.Controls.Add(Me.CmdAceptar)
        Me.pnlTipoEntrega.Controls.Add(Me.Label1)
        Me.pnlTipoEntrega.Controls.Add(Me.txt_Km)
        Me.pnlTipoEntrega.Controls.Add(Me.lblTitle)
        Me.pnlTipoEntrega.Controls.Add(Me.txtMovimiento)
        Me.pnlTipoEntrega.Controls.Add(Me.txtId_Vehiculo)
        Me.pnlTipoEntrega.Controls.Add(Me.lblVehiculo)
        Me.pnlTipoEntrega.Controls.Add(Me.CmdCancela)
        Me.pnlTipoEntrega.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTipoEntrega.Location = New System.Drawing.Point(0, 0)
        Me.pnlTipoEntrega.Name = "pnlTipoEntrega"
        Me.pnlTipoEntrega.Size = New System.Drawing.Size(449, 201)
        Me.pnlTipoEntrega.TabIndex = 570
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipo.Enabled = False
        Me.txtTipo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTipo.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtTipo.Location = New System.Drawing.Point(281, 57)
        Me.txtTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.ReadOnly = True
        Me.txtTipo.Size = New System.Drawing.Size(164, 19)
        Me.txtTipo.TabIndex = 619
        Me.txtTipo.TabStop = False
        Me.txtTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTipo.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(316, 84)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(120, 55)
        Me.CmdAceptar.TabIndex = 567
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label1.Location = New System.Drawing.Point(77, 125)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(87, 17)
        Me.Label1.TabIndex = 618
        Me.Label1.Text = "Kilometraje"
        '
        'txt_Km
        '
        Me.txt_Km.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Km.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Km.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.txt_Km.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txt_Km.Location = New System.Drawing.Point(47, 146)
        Me.txt_Km.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Km.Name = "txt_Km"
        Me.txt_Km.Size = New System.Drawing.Size(164, 32)
        Me.txt_Km.TabIndex = 617
        Me.txt_Km.TabStop = False
        Me.txt_Km.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.White
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTitle.Location = New System.Drawing.Point(5, -1)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(440, 42)
        Me.lblTitle.TabIndex = 616
        Me.lblTitle.Text = "Kilometraje de Vehiculo al Salir de Almacén"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimiento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMovimiento.Enabled = False
        Me.txtMovimiento.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMovimiento.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtMovimiento.Location = New System.Drawing.Point(286, 99)
        Me.txtMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.ReadOnly = True
        Me.txtMovimiento.Size = New System.Drawing.Size(164, 19)
        Me.txtMovimiento.TabIndex = 615
        Me.txtMovimiento.TabStop = False
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovimiento.Visible = False
        '
        'txtId_Vehiculo
        '
        Me.txtId_Vehiculo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtId_Vehiculo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtId_Vehiculo.Enabled = False
        Me.txtId_Vehiculo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtId_Vehiculo.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtId_Vehiculo.Location = New System.Drawing.Point(386, 93)
        Me.txtId_Vehiculo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtId_Vehiculo.Name = "txtId_Vehiculo"
        Me.txtId_Vehiculo.ReadOnly = True
        Me.txtId_Vehiculo.Size = New System.Drawing.Size(64, 25)
        Me.txtId_Vehiculo.TabIndex = 613
        Me.txtId_Vehiculo.TabStop = False
        Me.txtId_Vehiculo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_Vehiculo.Visible = False
        '
        'lblVehiculo
        '
        Me.lblVehiculo.BackColor = System.Drawing.Color.Transparent
        Me.lblVehiculo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVehiculo.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehiculo.ForeColor = System.Drawing.Color.Black
        Me.lblVehiculo.Location = New System.Drawing.Point(6, 68)
        Me.lblVehiculo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVehiculo.Name = "lblVehiculo"
        Me.lblVehiculo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVehiculo.Size = New System.Drawing.Size(302, 50)
        Me.lblVehiculo.TabIndex = 614
        Me.lblVehiculo.Text = "Descripcion de Vehiculo"
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.Black
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(316, 152)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(120, 36)
        Me.CmdCancela.TabIndex = 568
        Me.CmdCancela.Text = "Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'frmCapturaKm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(449, 201)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlTipoEntrega)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCapturaKm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pnlTipoEntrega.ResumeLayout(False)
        Me.pnlTipoEntrega.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTipoEntrega As Panel
    Public WithEvents lblTitle As Label
    Friend WithEvents txtMovimiento As TextBox
    Friend WithEvents txtId_Vehiculo As TextBox
    Public WithEvents lblVehiculo As Label
    Private WithEvents CmdCancela As Button
    Private WithEvents CmdAceptar As Button
    Friend WithEvents txt_Km As TextBox
    Public WithEvents Label1 As Label
    Friend WithEvents txtTipo As TextBox
End Class
