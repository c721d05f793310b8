<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmServiceModalDetalle
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmServiceModalDetalle))
        Me.ExportarTodos = New System.Windows.Forms.Button()
        Me.dgv_Cabecera = New System.Windows.Forms.DataGridView()
        Me.PictureBoxLoading = New System.Windows.Forms.PictureBox()
        CType(Me.dgv_Cabecera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExportarTodos
        '
        Me.ExportarTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportarTodos.BackColor = System.Drawing.Color.Transparent
        Me.ExportarTodos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ExportarTodos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ExportarTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExportarTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ExportarTodos.ForeColor = System.Drawing.Color.MediumBlue
        Me.ExportarTodos.Image = CType(resources.GetObject("ExportarTodos.Image"), System.Drawing.Image)
        Me.ExportarTodos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExportarTodos.Location = New System.Drawing.Point(1009, 605)
        Me.ExportarTodos.Margin = New System.Windows.Forms.Padding(2)
        Me.ExportarTodos.Name = "ExportarTodos"
        Me.ExportarTodos.Size = New System.Drawing.Size(110, 53)
        Me.ExportarTodos.TabIndex = 714
        Me.ExportarTodos.Text = "      Exportar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ExportarTodos.UseVisualStyleBackColor = False
        '
        'dgv_Cabecera
        '
        Me.dgv_Cabecera.AllowUserToAddRows = False
        Me.dgv_Cabecera.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Cabecera.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_Cabecera.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Cabecera.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Cabecera.GridColor = System.Drawing.Color.White
        Me.dgv_Cabecera.Location = New System.Drawing.Point(8, 8)
        Me.dgv_Cabecera.Name = "dgv_Cabecera"
        Me.dgv_Cabecera.ReadOnly = True
        Me.dgv_Cabecera.RowHeadersVisible = False
        Me.dgv_Cabecera.RowHeadersWidth = 51
        Me.dgv_Cabecera.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Cabecera.ShowEditingIcon = False
        Me.dgv_Cabecera.Size = New System.Drawing.Size(1110, 592)
        Me.dgv_Cabecera.TabIndex = 715
        '
        'PictureBoxLoading
        '
        Me.PictureBoxLoading.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxLoading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxLoading.Image = My.Resources.Resources.Cargando
        Me.PictureBoxLoading.Location = New System.Drawing.Point(8, 606)
        Me.PictureBoxLoading.Name = "PictureBoxLoading"
        Me.PictureBoxLoading.Size = New System.Drawing.Size(114, 52)
        Me.PictureBoxLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxLoading.TabIndex = 718
        Me.PictureBoxLoading.TabStop = False
        Me.PictureBoxLoading.Visible = False
        '
        'FrmServiceModalDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1130, 669)
        Me.Controls.Add(Me.PictureBoxLoading)
        Me.Controls.Add(Me.dgv_Cabecera)
        Me.Controls.Add(Me.ExportarTodos)
        Me.Name = "FrmServiceModalDetalle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DETALLE"
        CType(Me.dgv_Cabecera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExportarTodos As System.Windows.Forms.Button
    Friend WithEvents dgv_Cabecera As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBoxLoading As System.Windows.Forms.PictureBox
End Class
