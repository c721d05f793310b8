<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModalBusquedaCartaPorte
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModalBusquedaCartaPorte))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFiltro1 = New System.Windows.Forms.Label()
        Me.cbFiltro1 = New System.Windows.Forms.ComboBox()
        Me.cbFiltro2 = New System.Windows.Forms.ComboBox()
        Me.cbFiltro3 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSugerencia = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.dgvBusqueda = New System.Windows.Forms.DataGridView()
        Me.lblFiltro2 = New System.Windows.Forms.Label()
        Me.lblFiltro3 = New System.Windows.Forms.Label()
        Me.txtSeleccionado = New System.Windows.Forms.TextBox()
        Me.txtSugerencia = New System.Windows.Forms.TextBox()
        Me.lblConsultaCatalogo = New System.Windows.Forms.Label()
        Me.tlpPrincipal.SuspendLayout()
        CType(Me.dgvBusqueda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.ColumnCount = 10
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.Controls.Add(Me.lblFiltro1, 8, 1)
        Me.tlpPrincipal.Controls.Add(Me.cbFiltro1, 8, 2)
        Me.tlpPrincipal.Controls.Add(Me.cbFiltro2, 8, 4)
        Me.tlpPrincipal.Controls.Add(Me.cbFiltro3, 8, 6)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 0, 8)
        Me.tlpPrincipal.Controls.Add(Me.lblSugerencia, 0, 9)
        Me.tlpPrincipal.Controls.Add(Me.btnAceptar, 7, 8)
        Me.tlpPrincipal.Controls.Add(Me.btnBuscar, 7, 9)
        Me.tlpPrincipal.Controls.Add(Me.btnCancelar, 8, 9)
        Me.tlpPrincipal.Controls.Add(Me.dgvBusqueda, 0, 1)
        Me.tlpPrincipal.Controls.Add(Me.lblFiltro2, 8, 3)
        Me.tlpPrincipal.Controls.Add(Me.lblFiltro3, 8, 5)
        Me.tlpPrincipal.Controls.Add(Me.txtSeleccionado, 2, 8)
        Me.tlpPrincipal.Controls.Add(Me.txtSugerencia, 2, 9)
        Me.tlpPrincipal.Controls.Add(Me.lblConsultaCatalogo, 0, 0)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 10
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(1200, 692)
        Me.tlpPrincipal.TabIndex = 0
        '
        'lblFiltro1
        '
        Me.lblFiltro1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblFiltro1, 2)
        Me.lblFiltro1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFiltro1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltro1.Location = New System.Drawing.Point(964, 69)
        Me.lblFiltro1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFiltro1.Name = "lblFiltro1"
        Me.lblFiltro1.Size = New System.Drawing.Size(232, 69)
        Me.lblFiltro1.TabIndex = 0
        Me.lblFiltro1.Text = "lblFiltro1"
        Me.lblFiltro1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cbFiltro1
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbFiltro1, 2)
        Me.cbFiltro1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFiltro1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltro1.FormattingEnabled = True
        Me.cbFiltro1.Location = New System.Drawing.Point(964, 143)
        Me.cbFiltro1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbFiltro1.Name = "cbFiltro1"
        Me.cbFiltro1.Size = New System.Drawing.Size(232, 28)
        Me.cbFiltro1.TabIndex = 1
        '
        'cbFiltro2
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbFiltro2, 2)
        Me.cbFiltro2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFiltro2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltro2.FormattingEnabled = True
        Me.cbFiltro2.Location = New System.Drawing.Point(964, 281)
        Me.cbFiltro2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbFiltro2.Name = "cbFiltro2"
        Me.cbFiltro2.Size = New System.Drawing.Size(232, 28)
        Me.cbFiltro2.TabIndex = 2
        '
        'cbFiltro3
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbFiltro3, 2)
        Me.cbFiltro3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFiltro3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltro3.FormattingEnabled = True
        Me.cbFiltro3.Location = New System.Drawing.Point(964, 419)
        Me.cbFiltro3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbFiltro3.Name = "cbFiltro3"
        Me.cbFiltro3.Size = New System.Drawing.Size(232, 28)
        Me.cbFiltro3.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 552)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 69)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Seleccionado:"
        '
        'lblSugerencia
        '
        Me.lblSugerencia.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblSugerencia, 2)
        Me.lblSugerencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSugerencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSugerencia.Location = New System.Drawing.Point(4, 621)
        Me.lblSugerencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSugerencia.Name = "lblSugerencia"
        Me.lblSugerencia.Size = New System.Drawing.Size(232, 71)
        Me.lblSugerencia.TabIndex = 5
        Me.lblSugerencia.Text = "Sugerencia:"
        '
        'btnAceptar
        '
        Me.btnAceptar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.Image = CType(resources.GetObject("btnAceptar.Image"), System.Drawing.Image)
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAceptar.Location = New System.Drawing.Point(844, 557)
        Me.btnAceptar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(112, 59)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBuscar.Location = New System.Drawing.Point(844, 626)
        Me.btnBuscar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(112, 61)
        Me.btnBuscar.TabIndex = 7
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancelar.Location = New System.Drawing.Point(964, 626)
        Me.btnCancelar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(112, 61)
        Me.btnCancelar.TabIndex = 8
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'dgvBusqueda
        '
        Me.dgvBusqueda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlpPrincipal.SetColumnSpan(Me.dgvBusqueda, 8)
        Me.dgvBusqueda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBusqueda.Location = New System.Drawing.Point(4, 74)
        Me.dgvBusqueda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvBusqueda.Name = "dgvBusqueda"
        Me.dgvBusqueda.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvBusqueda, 7)
        Me.dgvBusqueda.Size = New System.Drawing.Size(952, 473)
        Me.dgvBusqueda.TabIndex = 9
        '
        'lblFiltro2
        '
        Me.lblFiltro2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblFiltro2, 2)
        Me.lblFiltro2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFiltro2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltro2.Location = New System.Drawing.Point(964, 207)
        Me.lblFiltro2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFiltro2.Name = "lblFiltro2"
        Me.lblFiltro2.Size = New System.Drawing.Size(232, 69)
        Me.lblFiltro2.TabIndex = 10
        Me.lblFiltro2.Text = "lblFiltro2"
        Me.lblFiltro2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblFiltro3
        '
        Me.lblFiltro3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblFiltro3, 2)
        Me.lblFiltro3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFiltro3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltro3.Location = New System.Drawing.Point(964, 345)
        Me.lblFiltro3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFiltro3.Name = "lblFiltro3"
        Me.lblFiltro3.Size = New System.Drawing.Size(232, 69)
        Me.lblFiltro3.TabIndex = 11
        Me.lblFiltro3.Text = "lblFiltro3"
        Me.lblFiltro3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtSeleccionado
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtSeleccionado, 5)
        Me.txtSeleccionado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSeleccionado.Enabled = False
        Me.txtSeleccionado.Location = New System.Drawing.Point(244, 557)
        Me.txtSeleccionado.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSeleccionado.Name = "txtSeleccionado"
        Me.txtSeleccionado.Size = New System.Drawing.Size(592, 26)
        Me.txtSeleccionado.TabIndex = 12
        '
        'txtSugerencia
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtSugerencia, 5)
        Me.txtSugerencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSugerencia.Location = New System.Drawing.Point(244, 626)
        Me.txtSugerencia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSugerencia.Name = "txtSugerencia"
        Me.txtSugerencia.Size = New System.Drawing.Size(592, 26)
        Me.txtSugerencia.TabIndex = 13
        '
        'lblConsultaCatalogo
        '
        Me.lblConsultaCatalogo.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblConsultaCatalogo, 5)
        Me.lblConsultaCatalogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblConsultaCatalogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConsultaCatalogo.Location = New System.Drawing.Point(4, 0)
        Me.lblConsultaCatalogo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConsultaCatalogo.Name = "lblConsultaCatalogo"
        Me.lblConsultaCatalogo.Size = New System.Drawing.Size(592, 69)
        Me.lblConsultaCatalogo.TabIndex = 14
        Me.lblConsultaCatalogo.Text = "Consulta de catálogo:"
        Me.lblConsultaCatalogo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmModalBusquedaCartaPorte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 692)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmModalBusquedaCartaPorte"
        Me.Text = "Catálogos"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        CType(Me.dgvBusqueda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents lblFiltro1 As Label
    Friend WithEvents cbFiltro1 As ComboBox
    Friend WithEvents cbFiltro2 As ComboBox
    Friend WithEvents cbFiltro3 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSugerencia As Label
    Friend WithEvents btnAceptar As Button
    Friend WithEvents btnBuscar As Button
    Friend WithEvents btnCancelar As Button
    Friend WithEvents dgvBusqueda As DataGridView
    Friend WithEvents lblFiltro2 As Label
    Friend WithEvents lblFiltro3 As Label
    Friend WithEvents txtSeleccionado As TextBox
    Friend WithEvents txtSugerencia As TextBox
    Friend WithEvents lblConsultaCatalogo As Label
End Class
