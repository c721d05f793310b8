<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOperador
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
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.lblRfc = New System.Windows.Forms.Label()
        Me.lblNumRegIdTrib = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtRfcOperador = New System.Windows.Forms.TextBox()
        Me.txtNumRegIdTribFiscOperador = New System.Windows.Forms.TextBox()
        Me.txtNombreOperador = New System.Windows.Forms.TextBox()
        Me.txtApPaternoOperador = New System.Windows.Forms.TextBox()
        Me.txtApMaternoOperador = New System.Windows.Forms.TextBox()
        Me.cbTipoFiguraOperador = New System.Windows.Forms.ComboBox()
        Me.rbOperadorMexicano = New System.Windows.Forms.RadioButton()
        Me.rbOperadorExtranjero = New System.Windows.Forms.RadioButton()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.txtNumLicenciaOperador = New System.Windows.Forms.TextBox()
        Me.btnImportarOperador = New System.Windows.Forms.Button()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.txtNoExtOperador = New System.Windows.Forms.TextBox()
        Me.cbxNoExtSn = New System.Windows.Forms.CheckBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.txtNoIntOperador = New System.Windows.Forms.TextBox()
        Me.cbxNoIntSn = New System.Windows.Forms.CheckBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.cbPaisOperador = New System.Windows.Forms.ComboBox()
        Me.cbEstadoOperador = New System.Windows.Forms.ComboBox()
        Me.cbMunicipioOperador = New System.Windows.Forms.ComboBox()
        Me.cbLocalidadOperador = New System.Windows.Forms.ComboBox()
        Me.cbColoniaOperador = New System.Windows.Forms.ComboBox()
        Me.txtCalleOperador = New System.Windows.Forms.TextBox()
        Me.txtReferenciaOperador = New System.Windows.Forms.TextBox()
        Me.cbCP = New System.Windows.Forms.ComboBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.cbParteTransporteOperador = New System.Windows.Forms.ComboBox()
        Me.btnAnadirParteTransporte = New System.Windows.Forms.Button()
        Me.gvParteTransporteOperador = New System.Windows.Forms.DataGridView()
        Me.ParteTransporteAnadidoClm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EliminarParteTransporteClm = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pI = New System.Windows.Forms.Panel()
        Me.pD = New System.Windows.Forms.Panel()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.pnlB1 = New System.Windows.Forms.Panel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        CType(Me.gvParteTransporteOperador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.pnlB1.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(21, 8)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(168, 20)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = "Datos del operador:"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.IndianRed
        Me.Label111.Location = New System.Drawing.Point(31, 39)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(129, 20)
        Me.Label111.TabIndex = 2
        Me.Label111.Text = "Nacionalidad: *"
        '
        'lblRfc
        '
        Me.lblRfc.AutoSize = True
        Me.lblRfc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRfc.ForeColor = System.Drawing.Color.IndianRed
        Me.lblRfc.Location = New System.Drawing.Point(29, 77)
        Me.lblRfc.Name = "lblRfc"
        Me.lblRfc.Size = New System.Drawing.Size(62, 20)
        Me.lblRfc.TabIndex = 3
        Me.lblRfc.Text = "RFC: *"
        '
        'lblNumRegIdTrib
        '
        Me.lblNumRegIdTrib.AutoSize = True
        Me.lblNumRegIdTrib.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumRegIdTrib.Location = New System.Drawing.Point(555, 77)
        Me.lblNumRegIdTrib.Name = "lblNumRegIdTrib"
        Me.lblNumRegIdTrib.Size = New System.Drawing.Size(172, 20)
        Me.lblNumRegIdTrib.TabIndex = 4
        Me.lblNumRegIdTrib.Text = "Num. RegIdTribFisc:"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.IndianRed
        Me.Label114.Location = New System.Drawing.Point(31, 107)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(88, 20)
        Me.Label114.TabIndex = 5
        Me.Label114.Text = "Nombre: *"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.IndianRed
        Me.Label115.Location = New System.Drawing.Point(555, 109)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 20)
        Me.Label115.TabIndex = 6
        Me.Label115.Text = "Ap. paterno: *"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.IndianRed
        Me.Label116.Location = New System.Drawing.Point(555, 138)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(124, 20)
        Me.Label116.TabIndex = 7
        Me.Label116.Text = "Ap. materno: *"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.IndianRed
        Me.Label117.Location = New System.Drawing.Point(31, 141)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(111, 20)
        Me.Label117.TabIndex = 8
        Me.Label117.Text = "Tipo figura: *"
        '
        'txtRfcOperador
        '
        Me.txtRfcOperador.BackColor = System.Drawing.Color.White
        Me.txtRfcOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRfcOperador.Location = New System.Drawing.Point(209, 74)
        Me.txtRfcOperador.Name = "txtRfcOperador"
        Me.txtRfcOperador.Size = New System.Drawing.Size(215, 26)
        Me.txtRfcOperador.TabIndex = 3
        '
        'txtNumRegIdTribFiscOperador
        '
        Me.txtNumRegIdTribFiscOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRegIdTribFiscOperador.Location = New System.Drawing.Point(733, 71)
        Me.txtNumRegIdTribFiscOperador.Name = "txtNumRegIdTribFiscOperador"
        Me.txtNumRegIdTribFiscOperador.Size = New System.Drawing.Size(436, 26)
        Me.txtNumRegIdTribFiscOperador.TabIndex = 4
        '
        'txtNombreOperador
        '
        Me.txtNombreOperador.BackColor = System.Drawing.Color.White
        Me.txtNombreOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreOperador.Location = New System.Drawing.Point(209, 106)
        Me.txtNombreOperador.Name = "txtNombreOperador"
        Me.txtNombreOperador.Size = New System.Drawing.Size(215, 26)
        Me.txtNombreOperador.TabIndex = 5
        '
        'txtApPaternoOperador
        '
        Me.txtApPaternoOperador.BackColor = System.Drawing.Color.White
        Me.txtApPaternoOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApPaternoOperador.Location = New System.Drawing.Point(733, 103)
        Me.txtApPaternoOperador.Name = "txtApPaternoOperador"
        Me.txtApPaternoOperador.Size = New System.Drawing.Size(215, 26)
        Me.txtApPaternoOperador.TabIndex = 6
        '
        'txtApMaternoOperador
        '
        Me.txtApMaternoOperador.BackColor = System.Drawing.Color.White
        Me.txtApMaternoOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApMaternoOperador.Location = New System.Drawing.Point(733, 135)
        Me.txtApMaternoOperador.Name = "txtApMaternoOperador"
        Me.txtApMaternoOperador.Size = New System.Drawing.Size(217, 26)
        Me.txtApMaternoOperador.TabIndex = 7
        '
        'cbTipoFiguraOperador
        '
        Me.cbTipoFiguraOperador.BackColor = System.Drawing.Color.White
        Me.cbTipoFiguraOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoFiguraOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoFiguraOperador.FormattingEnabled = True
        Me.cbTipoFiguraOperador.Location = New System.Drawing.Point(209, 138)
        Me.cbTipoFiguraOperador.Name = "cbTipoFiguraOperador"
        Me.cbTipoFiguraOperador.Size = New System.Drawing.Size(215, 28)
        Me.cbTipoFiguraOperador.TabIndex = 8
        '
        'rbOperadorMexicano
        '
        Me.rbOperadorMexicano.AutoSize = True
        Me.rbOperadorMexicano.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOperadorMexicano.Location = New System.Drawing.Point(209, 35)
        Me.rbOperadorMexicano.Name = "rbOperadorMexicano"
        Me.rbOperadorMexicano.Size = New System.Drawing.Size(113, 24)
        Me.rbOperadorMexicano.TabIndex = 1
        Me.rbOperadorMexicano.TabStop = True
        Me.rbOperadorMexicano.Text = "Mexicano"
        Me.rbOperadorMexicano.UseVisualStyleBackColor = True
        '
        'rbOperadorExtranjero
        '
        Me.rbOperadorExtranjero.AutoSize = True
        Me.rbOperadorExtranjero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOperadorExtranjero.Location = New System.Drawing.Point(328, 35)
        Me.rbOperadorExtranjero.Name = "rbOperadorExtranjero"
        Me.rbOperadorExtranjero.Size = New System.Drawing.Size(126, 24)
        Me.rbOperadorExtranjero.TabIndex = 2
        Me.rbOperadorExtranjero.TabStop = True
        Me.rbOperadorExtranjero.Text = " Extranjero"
        Me.rbOperadorExtranjero.UseVisualStyleBackColor = True
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.IndianRed
        Me.Label138.Location = New System.Drawing.Point(965, 106)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(132, 20)
        Me.Label138.TabIndex = 18
        Me.Label138.Text = "Num. licencia: *"
        '
        'txtNumLicenciaOperador
        '
        Me.txtNumLicenciaOperador.BackColor = System.Drawing.Color.White
        Me.txtNumLicenciaOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLicenciaOperador.Location = New System.Drawing.Point(969, 135)
        Me.txtNumLicenciaOperador.Name = "txtNumLicenciaOperador"
        Me.txtNumLicenciaOperador.Size = New System.Drawing.Size(391, 26)
        Me.txtNumLicenciaOperador.TabIndex = 9
        '
        'btnImportarOperador
        '
        Me.btnImportarOperador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportarOperador.Location = New System.Drawing.Point(1153, 6)
        Me.btnImportarOperador.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImportarOperador.Name = "btnImportarOperador"
        Me.btnImportarOperador.Size = New System.Drawing.Size(213, 47)
        Me.btnImportarOperador.TabIndex = 19
        Me.btnImportarOperador.Text = "&Importar operador"
        Me.btnImportarOperador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportarOperador.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(6, 16)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(192, 20)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "Domicilio del operador:"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.IndianRed
        Me.Label119.Location = New System.Drawing.Point(21, 49)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(60, 20)
        Me.Label119.TabIndex = 1
        Me.Label119.Text = "País: *"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.IndianRed
        Me.Label120.Location = New System.Drawing.Point(558, 51)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(83, 20)
        Me.Label120.TabIndex = 2
        Me.Label120.Text = "Estado: *"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.IndianRed
        Me.Label121.Location = New System.Drawing.Point(21, 84)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(101, 20)
        Me.Label121.TabIndex = 3
        Me.Label121.Text = "Municipio: *"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.IndianRed
        Me.Label122.Location = New System.Drawing.Point(556, 87)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(103, 20)
        Me.Label122.TabIndex = 4
        Me.Label122.Text = "Localidad: *"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.IndianRed
        Me.Label123.Location = New System.Drawing.Point(20, 118)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(49, 20)
        Me.Label123.TabIndex = 5
        Me.Label123.Text = "CP: *"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.IndianRed
        Me.Label124.Location = New System.Drawing.Point(556, 123)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(86, 20)
        Me.Label124.TabIndex = 6
        Me.Label124.Text = "Colonia: *"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.IndianRed
        Me.Label128.Location = New System.Drawing.Point(558, 160)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(77, 20)
        Me.Label128.TabIndex = 0
        Me.Label128.Text = "No ext: *"
        '
        'txtNoExtOperador
        '
        Me.txtNoExtOperador.BackColor = System.Drawing.Color.White
        Me.txtNoExtOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoExtOperador.Location = New System.Drawing.Point(733, 157)
        Me.txtNoExtOperador.Name = "txtNoExtOperador"
        Me.txtNoExtOperador.Size = New System.Drawing.Size(129, 26)
        Me.txtNoExtOperador.TabIndex = 19
        '
        'cbxNoExtSn
        '
        Me.cbxNoExtSn.AutoSize = True
        Me.cbxNoExtSn.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxNoExtSn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxNoExtSn.Location = New System.Drawing.Point(869, 159)
        Me.cbxNoExtSn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxNoExtSn.Name = "cbxNoExtSn"
        Me.cbxNoExtSn.Size = New System.Drawing.Size(60, 24)
        Me.cbxNoExtSn.TabIndex = 20
        Me.cbxNoExtSn.Text = "SN"
        Me.cbxNoExtSn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cbxNoExtSn.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(558, 192)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(66, 20)
        Me.Label130.TabIndex = 0
        Me.Label130.Text = "No. int:"
        '
        'txtNoIntOperador
        '
        Me.txtNoIntOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoIntOperador.Location = New System.Drawing.Point(733, 189)
        Me.txtNoIntOperador.Name = "txtNoIntOperador"
        Me.txtNoIntOperador.Size = New System.Drawing.Size(130, 26)
        Me.txtNoIntOperador.TabIndex = 20
        '
        'cbxNoIntSn
        '
        Me.cbxNoIntSn.AutoSize = True
        Me.cbxNoIntSn.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxNoIntSn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxNoIntSn.Location = New System.Drawing.Point(870, 189)
        Me.cbxNoIntSn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxNoIntSn.Name = "cbxNoIntSn"
        Me.cbxNoIntSn.Size = New System.Drawing.Size(60, 24)
        Me.cbxNoIntSn.TabIndex = 21
        Me.cbxNoIntSn.Text = "SN"
        Me.cbxNoIntSn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cbxNoIntSn.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.ForeColor = System.Drawing.Color.IndianRed
        Me.Label125.Location = New System.Drawing.Point(21, 154)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(66, 20)
        Me.Label125.TabIndex = 9
        Me.Label125.Text = "Calle: *"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(24, 232)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(102, 20)
        Me.Label126.TabIndex = 10
        Me.Label126.Text = "Referencia:"
        '
        'cbPaisOperador
        '
        Me.cbPaisOperador.BackColor = System.Drawing.Color.White
        Me.cbPaisOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPaisOperador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbPaisOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPaisOperador.FormattingEnabled = True
        Me.cbPaisOperador.Location = New System.Drawing.Point(209, 49)
        Me.cbPaisOperador.Name = "cbPaisOperador"
        Me.cbPaisOperador.Size = New System.Drawing.Size(215, 28)
        Me.cbPaisOperador.TabIndex = 12
        '
        'cbEstadoOperador
        '
        Me.cbEstadoOperador.BackColor = System.Drawing.Color.White
        Me.cbEstadoOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEstadoOperador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbEstadoOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEstadoOperador.FormattingEnabled = True
        Me.cbEstadoOperador.Location = New System.Drawing.Point(733, 49)
        Me.cbEstadoOperador.Name = "cbEstadoOperador"
        Me.cbEstadoOperador.Size = New System.Drawing.Size(342, 28)
        Me.cbEstadoOperador.TabIndex = 13
        '
        'cbMunicipioOperador
        '
        Me.cbMunicipioOperador.BackColor = System.Drawing.Color.White
        Me.cbMunicipioOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMunicipioOperador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMunicipioOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMunicipioOperador.FormattingEnabled = True
        Me.cbMunicipioOperador.Location = New System.Drawing.Point(209, 84)
        Me.cbMunicipioOperador.Name = "cbMunicipioOperador"
        Me.cbMunicipioOperador.Size = New System.Drawing.Size(245, 28)
        Me.cbMunicipioOperador.TabIndex = 14
        '
        'cbLocalidadOperador
        '
        Me.cbLocalidadOperador.BackColor = System.Drawing.Color.White
        Me.cbLocalidadOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLocalidadOperador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbLocalidadOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLocalidadOperador.FormattingEnabled = True
        Me.cbLocalidadOperador.Location = New System.Drawing.Point(733, 84)
        Me.cbLocalidadOperador.Name = "cbLocalidadOperador"
        Me.cbLocalidadOperador.Size = New System.Drawing.Size(342, 28)
        Me.cbLocalidadOperador.TabIndex = 15
        '
        'cbColoniaOperador
        '
        Me.cbColoniaOperador.BackColor = System.Drawing.Color.White
        Me.cbColoniaOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColoniaOperador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbColoniaOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbColoniaOperador.FormattingEnabled = True
        Me.cbColoniaOperador.Location = New System.Drawing.Point(733, 120)
        Me.cbColoniaOperador.Name = "cbColoniaOperador"
        Me.cbColoniaOperador.Size = New System.Drawing.Size(342, 28)
        Me.cbColoniaOperador.TabIndex = 17
        '
        'txtCalleOperador
        '
        Me.txtCalleOperador.BackColor = System.Drawing.Color.White
        Me.txtCalleOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalleOperador.Location = New System.Drawing.Point(209, 154)
        Me.txtCalleOperador.Name = "txtCalleOperador"
        Me.txtCalleOperador.Size = New System.Drawing.Size(339, 26)
        Me.txtCalleOperador.TabIndex = 18
        '
        'txtReferenciaOperador
        '
        Me.txtReferenciaOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferenciaOperador.Location = New System.Drawing.Point(209, 226)
        Me.txtReferenciaOperador.Name = "txtReferenciaOperador"
        Me.txtReferenciaOperador.Size = New System.Drawing.Size(684, 26)
        Me.txtReferenciaOperador.TabIndex = 21
        '
        'cbCP
        '
        Me.cbCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCP.FormattingEnabled = True
        Me.cbCP.Location = New System.Drawing.Point(209, 120)
        Me.cbCP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbCP.Name = "cbCP"
        Me.cbCP.Size = New System.Drawing.Size(245, 28)
        Me.cbCP.TabIndex = 22
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(1, 3)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(154, 20)
        Me.Label127.TabIndex = 0
        Me.Label127.Text = "Partes transporte:"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(6, 57)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(102, 20)
        Me.Label129.TabIndex = 2
        Me.Label129.Text = "Seleccione:"
        '
        'cbParteTransporteOperador
        '
        Me.cbParteTransporteOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbParteTransporteOperador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbParteTransporteOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbParteTransporteOperador.FormattingEnabled = True
        Me.cbParteTransporteOperador.Location = New System.Drawing.Point(10, 83)
        Me.cbParteTransporteOperador.Name = "cbParteTransporteOperador"
        Me.cbParteTransporteOperador.Size = New System.Drawing.Size(496, 28)
        Me.cbParteTransporteOperador.TabIndex = 10
        '
        'btnAnadirParteTransporte
        '
        Me.btnAnadirParteTransporte.Location = New System.Drawing.Point(501, 136)
        Me.btnAnadirParteTransporte.Name = "btnAnadirParteTransporte"
        Me.btnAnadirParteTransporte.Size = New System.Drawing.Size(134, 35)
        Me.btnAnadirParteTransporte.TabIndex = 11
        Me.btnAnadirParteTransporte.Text = "Añadir"
        Me.btnAnadirParteTransporte.UseVisualStyleBackColor = True
        '
        'gvParteTransporteOperador
        '
        Me.gvParteTransporteOperador.AllowUserToAddRows = False
        Me.gvParteTransporteOperador.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvParteTransporteOperador.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ParteTransporteAnadidoClm, Me.EliminarParteTransporteClm})
        Me.gvParteTransporteOperador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvParteTransporteOperador.Location = New System.Drawing.Point(642, 0)
        Me.gvParteTransporteOperador.Name = "gvParteTransporteOperador"
        Me.gvParteTransporteOperador.RowHeadersVisible = False
        Me.gvParteTransporteOperador.RowHeadersWidth = 62
        Me.gvParteTransporteOperador.RowTemplate.Height = 28
        Me.gvParteTransporteOperador.Size = New System.Drawing.Size(727, 177)
        Me.gvParteTransporteOperador.TabIndex = 5
        Me.gvParteTransporteOperador.TabStop = False
        '
        'ParteTransporteAnadidoClm
        '
        Me.ParteTransporteAnadidoClm.HeaderText = "Parte Transporte"
        Me.ParteTransporteAnadidoClm.MinimumWidth = 8
        Me.ParteTransporteAnadidoClm.Name = "ParteTransporteAnadidoClm"
        Me.ParteTransporteAnadidoClm.Width = 150
        '
        'EliminarParteTransporteClm
        '
        Me.EliminarParteTransporteClm.HeaderText = "Eliminar"
        Me.EliminarParteTransporteClm.MinimumWidth = 8
        Me.EliminarParteTransporteClm.Name = "EliminarParteTransporteClm"
        Me.EliminarParteTransporteClm.Text = "Eliminar"
        Me.EliminarParteTransporteClm.ToolTipText = "Eliminar esta parte de transporte"
        Me.EliminarParteTransporteClm.UseColumnTextForButtonValue = True
        Me.EliminarParteTransporteClm.Width = 150
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.txtNumRegIdTribFiscOperador)
        Me.pnlHeader.Controls.Add(Me.Label109)
        Me.pnlHeader.Controls.Add(Me.rbOperadorExtranjero)
        Me.pnlHeader.Controls.Add(Me.Label111)
        Me.pnlHeader.Controls.Add(Me.btnImportarOperador)
        Me.pnlHeader.Controls.Add(Me.lblRfc)
        Me.pnlHeader.Controls.Add(Me.txtNumLicenciaOperador)
        Me.pnlHeader.Controls.Add(Me.lblNumRegIdTrib)
        Me.pnlHeader.Controls.Add(Me.Label138)
        Me.pnlHeader.Controls.Add(Me.Label114)
        Me.pnlHeader.Controls.Add(Me.rbOperadorMexicano)
        Me.pnlHeader.Controls.Add(Me.Label115)
        Me.pnlHeader.Controls.Add(Me.cbTipoFiguraOperador)
        Me.pnlHeader.Controls.Add(Me.Label116)
        Me.pnlHeader.Controls.Add(Me.txtApMaternoOperador)
        Me.pnlHeader.Controls.Add(Me.Label117)
        Me.pnlHeader.Controls.Add(Me.txtApPaternoOperador)
        Me.pnlHeader.Controls.Add(Me.txtRfcOperador)
        Me.pnlHeader.Controls.Add(Me.txtNombreOperador)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(10, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1369, 184)
        Me.pnlHeader.TabIndex = 2
        '
        'pI
        '
        Me.pI.Dock = System.Windows.Forms.DockStyle.Left
        Me.pI.Location = New System.Drawing.Point(0, 0)
        Me.pI.Name = "pI"
        Me.pI.Size = New System.Drawing.Size(10, 716)
        Me.pI.TabIndex = 3
        '
        'pD
        '
        Me.pD.Dock = System.Windows.Forms.DockStyle.Right
        Me.pD.Location = New System.Drawing.Point(1379, 0)
        Me.pD.Name = "pD"
        Me.pD.Size = New System.Drawing.Size(10, 716)
        Me.pD.TabIndex = 4
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.gvParteTransporteOperador)
        Me.pnlBody.Controls.Add(Me.pnlB1)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBody.Location = New System.Drawing.Point(10, 184)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1369, 177)
        Me.pnlBody.TabIndex = 5
        '
        'pnlB1
        '
        Me.pnlB1.Controls.Add(Me.Label127)
        Me.pnlB1.Controls.Add(Me.cbParteTransporteOperador)
        Me.pnlB1.Controls.Add(Me.Label129)
        Me.pnlB1.Controls.Add(Me.btnAnadirParteTransporte)
        Me.pnlB1.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlB1.Location = New System.Drawing.Point(0, 0)
        Me.pnlB1.Name = "pnlB1"
        Me.pnlB1.Size = New System.Drawing.Size(642, 177)
        Me.pnlB1.TabIndex = 6
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.txtNoIntOperador)
        Me.pnlFooter.Controls.Add(Me.cbxNoIntSn)
        Me.pnlFooter.Controls.Add(Me.Label130)
        Me.pnlFooter.Controls.Add(Me.Label128)
        Me.pnlFooter.Controls.Add(Me.Label118)
        Me.pnlFooter.Controls.Add(Me.txtNoExtOperador)
        Me.pnlFooter.Controls.Add(Me.cbxNoExtSn)
        Me.pnlFooter.Controls.Add(Me.Label119)
        Me.pnlFooter.Controls.Add(Me.cbCP)
        Me.pnlFooter.Controls.Add(Me.Label120)
        Me.pnlFooter.Controls.Add(Me.txtReferenciaOperador)
        Me.pnlFooter.Controls.Add(Me.Label121)
        Me.pnlFooter.Controls.Add(Me.txtCalleOperador)
        Me.pnlFooter.Controls.Add(Me.Label122)
        Me.pnlFooter.Controls.Add(Me.cbColoniaOperador)
        Me.pnlFooter.Controls.Add(Me.Label123)
        Me.pnlFooter.Controls.Add(Me.cbLocalidadOperador)
        Me.pnlFooter.Controls.Add(Me.Label124)
        Me.pnlFooter.Controls.Add(Me.cbMunicipioOperador)
        Me.pnlFooter.Controls.Add(Me.cbEstadoOperador)
        Me.pnlFooter.Controls.Add(Me.cbPaisOperador)
        Me.pnlFooter.Controls.Add(Me.Label125)
        Me.pnlFooter.Controls.Add(Me.Label126)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFooter.Location = New System.Drawing.Point(10, 361)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1369, 265)
        Me.pnlFooter.TabIndex = 6
        '
        'frmOperador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1389, 716)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pD)
        Me.Controls.Add(Me.pI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmOperador"
        Me.Text = "frmOperador"
        CType(Me.gvParteTransporteOperador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlBody.ResumeLayout(False)
        Me.pnlB1.ResumeLayout(False)
        Me.pnlB1.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label109 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents lblRfc As Label
    Friend WithEvents lblNumRegIdTrib As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label115 As Label
    Friend WithEvents Label116 As Label
    Friend WithEvents Label117 As Label
    Friend WithEvents txtRfcOperador As TextBox
    Friend WithEvents txtNumRegIdTribFiscOperador As TextBox
    Friend WithEvents txtNombreOperador As TextBox
    Friend WithEvents txtApPaternoOperador As TextBox
    Friend WithEvents txtApMaternoOperador As TextBox
    Friend WithEvents cbTipoFiguraOperador As ComboBox
    Friend WithEvents rbOperadorMexicano As RadioButton
    Friend WithEvents rbOperadorExtranjero As RadioButton
    Friend WithEvents Label138 As Label
    Friend WithEvents txtNumLicenciaOperador As TextBox
    Friend WithEvents Label118 As Label
    Friend WithEvents Label119 As Label
    Friend WithEvents Label120 As Label
    Friend WithEvents Label121 As Label
    Friend WithEvents Label122 As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents Label124 As Label
    Friend WithEvents Label128 As Label
    Friend WithEvents txtNoExtOperador As TextBox
    Friend WithEvents Label130 As Label
    Friend WithEvents txtNoIntOperador As TextBox
    Friend WithEvents Label125 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents cbPaisOperador As ComboBox
    Friend WithEvents cbEstadoOperador As ComboBox
    Friend WithEvents cbMunicipioOperador As ComboBox
    Friend WithEvents cbLocalidadOperador As ComboBox
    Friend WithEvents cbColoniaOperador As ComboBox
    Friend WithEvents txtCalleOperador As TextBox
    Friend WithEvents txtReferenciaOperador As TextBox
    Friend WithEvents Label127 As Label
    Friend WithEvents Label129 As Label
    Friend WithEvents cbParteTransporteOperador As ComboBox
    Friend WithEvents btnAnadirParteTransporte As Button
    Friend WithEvents gvParteTransporteOperador As DataGridView
    Friend WithEvents ParteTransporteAnadidoClm As DataGridViewTextBoxColumn
    Friend WithEvents EliminarParteTransporteClm As DataGridViewButtonColumn
    Friend WithEvents btnImportarOperador As Button
    Friend WithEvents cbxNoExtSn As CheckBox
    Friend WithEvents cbxNoIntSn As CheckBox
    Friend WithEvents cbCP As ComboBox
    Friend WithEvents pnlHeader As Panel
    Friend WithEvents pI As Panel
    Friend WithEvents pD As Panel
    Friend WithEvents pnlBody As Panel
    Friend WithEvents pnlB1 As Panel
    Friend WithEvents pnlFooter As Panel
End Class
