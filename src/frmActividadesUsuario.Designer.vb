<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActividadesUsuario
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActividadesUsuario))
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabIndice = New System.Windows.Forms.TabPage()
        Me.GridEncargos = New System.Windows.Forms.DataGridView()
        Me.ColIdActEncargo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFinalizarActividad = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColComentarEncargos = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColComEncargos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColComEncLeidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColComEncargosNL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatusEncargos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSolicita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAsignadaA2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameDivisor = New System.Windows.Forms.GroupBox()
        Me.LblDivisor = New System.Windows.Forms.Label()
        Me.GridActividades = New System.Windows.Forms.DataGridView()
        Me.ColIdActividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFinalizar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColComentarActividades = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColComActividades = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColComActividadesLeidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColComAtividadesNL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatusActividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColChecaVence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaVenceAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSolicitante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAsignadaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.chkPorFechas = New System.Windows.Forms.CheckBox()
        Me.CboResponsable = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnCasosRealizados = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.BtnTodosUsuarios = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.BtnCasosCancelados = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BtnCasosFinalizados = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnCasosActivos = New System.Windows.Forms.Button()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CboPrioridadConsulta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.BtnReporteDetallado = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.SSTab.SuspendLayout()
        Me.TabIndice.SuspendLayout()
        CType(Me.GridEncargos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameDivisor.SuspendLayout()
        CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabIndice)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(874, 394)
        Me.SSTab.TabIndex = 3
        '
        'TabIndice
        '
        Me.TabIndice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabIndice.Controls.Add(Me.GridEncargos)
        Me.TabIndice.Controls.Add(Me.FrameDivisor)
        Me.TabIndice.Controls.Add(Me.GridActividades)
        Me.TabIndice.Controls.Add(Me.FrameConsultas)
        Me.TabIndice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabIndice.Location = New System.Drawing.Point(4, 22)
        Me.TabIndice.Name = "TabIndice"
        Me.TabIndice.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIndice.Size = New System.Drawing.Size(866, 368)
        Me.TabIndice.TabIndex = 0
        Me.TabIndice.Text = "Listado de Actividades A Realizar"
        '
        'GridEncargos
        '
        Me.GridEncargos.AllowUserToAddRows = False
        Me.GridEncargos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.GridEncargos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEncargos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdActEncargo, Me.ColFinalizarActividad, Me.ColComentarEncargos, Me.ColComEncargos, Me.ColComEncLeidos, Me.ColComEncargosNL, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.ColEstatusEncargos, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.ColSolicita, Me.ColAsignadaA2, Me.DataGridViewTextBoxColumn37})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridEncargos.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridEncargos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEncargos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridEncargos.Location = New System.Drawing.Point(3, 142)
        Me.GridEncargos.Name = "GridEncargos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridEncargos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridEncargos.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.GridEncargos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.RoyalBlue
        Me.GridEncargos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.GridEncargos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridEncargos.Size = New System.Drawing.Size(860, 103)
        Me.GridEncargos.TabIndex = 250
        '
        'ColIdActEncargo
        '
        Me.ColIdActEncargo.Frozen = True
        Me.ColIdActEncargo.HeaderText = "IdAct"
        Me.ColIdActEncargo.Name = "ColIdActEncargo"
        Me.ColIdActEncargo.Width = 40
        '
        'ColFinalizarActividad
        '
        Me.ColFinalizarActividad.Frozen = True
        Me.ColFinalizarActividad.HeaderText = ""
        Me.ColFinalizarActividad.Name = "ColFinalizarActividad"
        Me.ColFinalizarActividad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColFinalizarActividad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColFinalizarActividad.Width = 65
        '
        'ColComentarEncargos
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ColComentarEncargos.DefaultCellStyle = DataGridViewCellStyle28
        Me.ColComentarEncargos.Frozen = True
        Me.ColComentarEncargos.HeaderText = "Com"
        Me.ColComentarEncargos.Name = "ColComentarEncargos"
        Me.ColComentarEncargos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColComentarEncargos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColComentarEncargos.Width = 40
        '
        'ColComEncargos
        '
        Me.ColComEncargos.Frozen = True
        Me.ColComEncargos.HeaderText = "CT"
        Me.ColComEncargos.Name = "ColComEncargos"
        Me.ColComEncargos.Width = 35
        '
        'ColComEncLeidos
        '
        Me.ColComEncLeidos.Frozen = True
        Me.ColComEncLeidos.HeaderText = "CL"
        Me.ColComEncLeidos.Name = "ColComEncLeidos"
        Me.ColComEncLeidos.Width = 35
        '
        'ColComEncargosNL
        '
        Me.ColComEncargosNL.Frozen = True
        Me.ColComEncargosNL.HeaderText = "CNL"
        Me.ColComEncargosNL.Name = "ColComEncargosNL"
        Me.ColComEncargosNL.Width = 35
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.Frozen = True
        Me.DataGridViewTextBoxColumn29.HeaderText = "Prioridad"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.Width = 65
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.Frozen = True
        Me.DataGridViewTextBoxColumn26.HeaderText = "Fecha_Act"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Width = 80
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.Frozen = True
        Me.DataGridViewTextBoxColumn27.HeaderText = "Asunto de la Actividad"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 250
        '
        'ColEstatusEncargos
        '
        Me.ColEstatusEncargos.Frozen = True
        Me.ColEstatusEncargos.HeaderText = "EstatusAct"
        Me.ColEstatusEncargos.Name = "ColEstatusEncargos"
        Me.ColEstatusEncargos.Width = 80
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.Frozen = True
        Me.DataGridViewTextBoxColumn35.HeaderText = "Vence"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Width = 40
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.Frozen = True
        Me.DataGridViewTextBoxColumn36.HeaderText = "FechaVence"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Width = 70
        '
        'ColSolicita
        '
        Me.ColSolicita.Frozen = True
        Me.ColSolicita.HeaderText = "Solicita"
        Me.ColSolicita.Name = "ColSolicita"
        '
        'ColAsignadaA2
        '
        Me.ColAsignadaA2.Frozen = True
        Me.ColAsignadaA2.HeaderText = "Asignada A"
        Me.ColAsignadaA2.Name = "ColAsignadaA2"
        Me.ColAsignadaA2.Width = 200
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Fum"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Width = 110
        '
        'FrameDivisor
        '
        Me.FrameDivisor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FrameDivisor.Controls.Add(Me.LblDivisor)
        Me.FrameDivisor.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDivisor.Location = New System.Drawing.Point(3, 107)
        Me.FrameDivisor.Name = "FrameDivisor"
        Me.FrameDivisor.Size = New System.Drawing.Size(860, 35)
        Me.FrameDivisor.TabIndex = 248
        Me.FrameDivisor.TabStop = False
        '
        'LblDivisor
        '
        Me.LblDivisor.AutoSize = True
        Me.LblDivisor.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDivisor.Location = New System.Drawing.Point(4, 8)
        Me.LblDivisor.Name = "LblDivisor"
        Me.LblDivisor.Size = New System.Drawing.Size(347, 23)
        Me.LblDivisor.TabIndex = 0
        Me.LblDivisor.Text = "Tareas Asignadas a Otros Usuarios "
        '
        'GridActividades
        '
        Me.GridActividades.AllowUserToAddRows = False
        Me.GridActividades.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.GridActividades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridActividades.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdActividad, Me.ColFinalizar, Me.ColComentarActividades, Me.ColComActividades, Me.ColComActividadesLeidos, Me.ColComAtividadesNL, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn7, Me.ColEstatusActividad, Me.ColChecaVence, Me.ColFechaVenceAct, Me.ColSolicitante, Me.ColAsignadaA, Me.DataGridViewTextBoxColumn13})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridActividades.DefaultCellStyle = DataGridViewCellStyle29
        Me.GridActividades.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridActividades.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridActividades.Location = New System.Drawing.Point(3, 3)
        Me.GridActividades.Name = "GridActividades"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridActividades.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridActividades.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridActividades.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.RoyalBlue
        Me.GridActividades.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.GridActividades.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridActividades.Size = New System.Drawing.Size(860, 104)
        Me.GridActividades.TabIndex = 247
        '
        'ColIdActividad
        '
        Me.ColIdActividad.Frozen = True
        Me.ColIdActividad.HeaderText = "IdAct"
        Me.ColIdActividad.Name = "ColIdActividad"
        Me.ColIdActividad.Width = 40
        '
        'ColFinalizar
        '
        Me.ColFinalizar.Frozen = True
        Me.ColFinalizar.HeaderText = ""
        Me.ColFinalizar.Name = "ColFinalizar"
        Me.ColFinalizar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColFinalizar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColFinalizar.Width = 65
        '
        'ColComentarActividades
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ColComentarActividades.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColComentarActividades.Frozen = True
        Me.ColComentarActividades.HeaderText = "Com"
        Me.ColComentarActividades.Name = "ColComentarActividades"
        Me.ColComentarActividades.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColComentarActividades.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColComentarActividades.Width = 40
        '
        'ColComActividades
        '
        Me.ColComActividades.Frozen = True
        Me.ColComActividades.HeaderText = "CT"
        Me.ColComActividades.Name = "ColComActividades"
        Me.ColComActividades.Width = 35
        '
        'ColComActividadesLeidos
        '
        Me.ColComActividadesLeidos.Frozen = True
        Me.ColComActividadesLeidos.HeaderText = "CL"
        Me.ColComActividadesLeidos.Name = "ColComActividadesLeidos"
        Me.ColComActividadesLeidos.Width = 35
        '
        'ColComAtividadesNL
        '
        Me.ColComAtividadesNL.Frozen = True
        Me.ColComAtividadesNL.HeaderText = "CNL"
        Me.ColComAtividadesNL.Name = "ColComAtividadesNL"
        Me.ColComAtividadesNL.Width = 35
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.Frozen = True
        Me.DataGridViewTextBoxColumn11.HeaderText = "Prioridad"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 65
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "Fecha_Act"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Frozen = True
        Me.DataGridViewTextBoxColumn7.HeaderText = "Asunto de la Actividad"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 250
        '
        'ColEstatusActividad
        '
        Me.ColEstatusActividad.Frozen = True
        Me.ColEstatusActividad.HeaderText = "EstatusAct"
        Me.ColEstatusActividad.Name = "ColEstatusActividad"
        Me.ColEstatusActividad.Width = 80
        '
        'ColChecaVence
        '
        Me.ColChecaVence.Frozen = True
        Me.ColChecaVence.HeaderText = "Vence"
        Me.ColChecaVence.Name = "ColChecaVence"
        Me.ColChecaVence.Width = 40
        '
        'ColFechaVenceAct
        '
        Me.ColFechaVenceAct.Frozen = True
        Me.ColFechaVenceAct.HeaderText = "FechaVence"
        Me.ColFechaVenceAct.Name = "ColFechaVenceAct"
        Me.ColFechaVenceAct.Width = 70
        '
        'ColSolicitante
        '
        Me.ColSolicitante.Frozen = True
        Me.ColSolicitante.HeaderText = "Solicita"
        Me.ColSolicitante.Name = "ColSolicitante"
        '
        'ColAsignadaA
        '
        Me.ColAsignadaA.Frozen = True
        Me.ColAsignadaA.HeaderText = "Asignada A"
        Me.ColAsignadaA.Name = "ColAsignadaA"
        Me.ColAsignadaA.Width = 200
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Fum"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 110
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FrameConsultas.Controls.Add(Me.chkPorFechas)
        Me.FrameConsultas.Controls.Add(Me.CboResponsable)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.BtnCasosRealizados)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Controls.Add(Me.BtnTodosUsuarios)
        Me.FrameConsultas.Controls.Add(Me.Label32)
        Me.FrameConsultas.Controls.Add(Me.BtnCasosCancelados)
        Me.FrameConsultas.Controls.Add(Me.Label20)
        Me.FrameConsultas.Controls.Add(Me.BtnCasosFinalizados)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.BtnCasosActivos)
        Me.FrameConsultas.Controls.Add(Me.TxtFiltro)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.CboPrioridadConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label30)
        Me.FrameConsultas.Controls.Add(Me.BtnReporteDetallado)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 245)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(860, 120)
        Me.FrameConsultas.TabIndex = 240
        Me.FrameConsultas.TabStop = False
        '
        'chkPorFechas
        '
        Me.chkPorFechas.AutoSize = True
        Me.chkPorFechas.Location = New System.Drawing.Point(9, 73)
        Me.chkPorFechas.Name = "chkPorFechas"
        Me.chkPorFechas.Size = New System.Drawing.Size(127, 17)
        Me.chkPorFechas.TabIndex = 385
        Me.chkPorFechas.Text = "Solo con Fecha entre"
        Me.chkPorFechas.UseVisualStyleBackColor = True
        '
        'CboResponsable
        '
        Me.CboResponsable.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboResponsable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboResponsable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CboResponsable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboResponsable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboResponsable.FormattingEnabled = True
        Me.CboResponsable.Location = New System.Drawing.Point(221, 94)
        Me.CboResponsable.Name = "CboResponsable"
        Me.CboResponsable.Size = New System.Drawing.Size(171, 21)
        Me.CboResponsable.TabIndex = 384
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(201, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 383
        Me.Label6.Text = "REALIZADO"
        '
        'BtnCasosRealizados
        '
        Me.BtnCasosRealizados.BackColor = System.Drawing.Color.Teal
        Me.BtnCasosRealizados.Location = New System.Drawing.Point(179, 44)
        Me.BtnCasosRealizados.Name = "BtnCasosRealizados"
        Me.BtnCasosRealizados.Size = New System.Drawing.Size(21, 22)
        Me.BtnCasosRealizados.TabIndex = 382
        Me.BtnCasosRealizados.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(779, 65)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(75, 48)
        Me.CmdSalir.TabIndex = 381
        Me.CmdSalir.Text = "&Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'BtnTodosUsuarios
        '
        Me.BtnTodosUsuarios.BackColor = System.Drawing.Color.White
        Me.BtnTodosUsuarios.Location = New System.Drawing.Point(398, 93)
        Me.BtnTodosUsuarios.Name = "BtnTodosUsuarios"
        Me.BtnTodosUsuarios.Size = New System.Drawing.Size(21, 23)
        Me.BtnTodosUsuarios.TabIndex = 380
        Me.BtnTodosUsuarios.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(106, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(68, 13)
        Me.Label32.TabIndex = 375
        Me.Label32.Text = "CANCELADO"
        '
        'BtnCasosCancelados
        '
        Me.BtnCasosCancelados.BackColor = System.Drawing.Color.Maroon
        Me.BtnCasosCancelados.Location = New System.Drawing.Point(83, 43)
        Me.BtnCasosCancelados.Name = "BtnCasosCancelados"
        Me.BtnCasosCancelados.Size = New System.Drawing.Size(21, 22)
        Me.BtnCasosCancelados.TabIndex = 374
        Me.BtnCasosCancelados.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(297, 49)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 371
        Me.Label20.Text = "FINALIZADO"
        '
        'BtnCasosFinalizados
        '
        Me.BtnCasosFinalizados.BackColor = System.Drawing.Color.White
        Me.BtnCasosFinalizados.Location = New System.Drawing.Point(275, 44)
        Me.BtnCasosFinalizados.Name = "BtnCasosFinalizados"
        Me.BtnCasosFinalizados.Size = New System.Drawing.Size(21, 22)
        Me.BtnCasosFinalizados.TabIndex = 370
        Me.BtnCasosFinalizados.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 369
        Me.Label7.Text = "ACTIVO"
        '
        'BtnCasosActivos
        '
        Me.BtnCasosActivos.BackColor = System.Drawing.Color.LimeGreen
        Me.BtnCasosActivos.Location = New System.Drawing.Point(8, 43)
        Me.BtnCasosActivos.Name = "BtnCasosActivos"
        Me.BtnCasosActivos.Size = New System.Drawing.Size(21, 22)
        Me.BtnCasosActivos.TabIndex = 368
        Me.BtnCasosActivos.UseVisualStyleBackColor = False
        '
        'TxtFiltro
        '
        Me.TxtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltro.Location = New System.Drawing.Point(702, 38)
        Me.TxtFiltro.MaxLength = 50
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.Size = New System.Drawing.Size(152, 21)
        Me.TxtFiltro.TabIndex = 367
        Me.TxtFiltro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(622, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 366
        Me.Label5.Text = "Filtra Palabra :"
        '
        'CboPrioridadConsulta
        '
        Me.CboPrioridadConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboPrioridadConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPrioridadConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboPrioridadConsulta.FormattingEnabled = True
        Me.CboPrioridadConsulta.Items.AddRange(New Object() {"TODOS", "BAJA", "NORMAL", "ALTA"})
        Me.CboPrioridadConsulta.Location = New System.Drawing.Point(501, 92)
        Me.CboPrioridadConsulta.Name = "CboPrioridadConsulta"
        Me.CboPrioridadConsulta.Size = New System.Drawing.Size(120, 21)
        Me.CboPrioridadConsulta.TabIndex = 365
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(436, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 364
        Me.Label4.Text = "Prioridad :"
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"ACTIVO", "REALIZADO", "CANCELADO", "FINALIZADO", "TODOS"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(501, 65)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(118, 21)
        Me.CboEstatusConsulta.TabIndex = 363
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(218, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 13)
        Me.Label30.TabIndex = 360
        Me.Label30.Text = "Responsable    :"
        '
        'BtnReporteDetallado
        '
        Me.BtnReporteDetallado.BackColor = System.Drawing.Color.White
        Me.BtnReporteDetallado.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnReporteDetallado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnReporteDetallado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReporteDetallado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReporteDetallado.Image = CType(resources.GetObject("BtnReporteDetallado.Image"), System.Drawing.Image)
        Me.BtnReporteDetallado.Location = New System.Drawing.Point(702, 65)
        Me.BtnReporteDetallado.Name = "BtnReporteDetallado"
        Me.BtnReporteDetallado.Size = New System.Drawing.Size(75, 48)
        Me.BtnReporteDetallado.TabIndex = 16
        Me.BtnReporteDetallado.Text = "Reporte"
        Me.BtnReporteDetallado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporteDetallado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporteDetallado.UseVisualStyleBackColor = False
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(625, 65)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(75, 48)
        Me.CmdRefrescar.TabIndex = 13
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(9, 13)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(845, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 0
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(115, 94)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(100, 21)
        Me.DpFechaFin.TabIndex = 11
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(9, 94)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(100, 21)
        Me.DpFechaIni.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(436, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 245
        Me.Label1.Text = "Estatus   :"
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImagenes.Images.SetKeyName(0, "LlamadaSaliente.jpg")
        Me.ListaImagenes.Images.SetKeyName(1, "LlamadaEntrante.jpg")
        Me.ListaImagenes.Images.SetKeyName(2, "Telefono3.png")
        Me.ListaImagenes.Images.SetKeyName(3, "Mail.png")
        Me.ListaImagenes.Images.SetKeyName(4, "Personal.png")
        Me.ListaImagenes.Images.SetKeyName(5, "www.png")
        Me.ListaImagenes.Images.SetKeyName(6, "Windows.png")
        Me.ListaImagenes.Images.SetKeyName(7, "NOTE03.ICO")
        Me.ListaImagenes.Images.SetKeyName(8, "ReporteTrabajos.ico")
        '
        'frmActividadesUsuario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 392)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmActividadesUsuario"
        Me.Text = "Revision de Actividades de Usuario de Sistema de Control CRM"
        Me.SSTab.ResumeLayout(False)
        Me.TabIndice.ResumeLayout(False)
        CType(Me.GridEncargos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameDivisor.ResumeLayout(False)
        Me.FrameDivisor.PerformLayout()
        CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabIndice As System.Windows.Forms.TabPage
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents BtnCasosCancelados As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BtnCasosFinalizados As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnCasosActivos As System.Windows.Forms.Button
    Friend WithEvents TxtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboPrioridadConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CboEstatusConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Private WithEvents BtnReporteDetallado As System.Windows.Forms.Button
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents GridActividades As System.Windows.Forms.DataGridView
    Friend WithEvents BtnTodosUsuarios As System.Windows.Forms.Button
    Friend WithEvents GridEncargos As System.Windows.Forms.DataGridView
    Friend WithEvents FrameDivisor As System.Windows.Forms.GroupBox
    Friend WithEvents LblDivisor As System.Windows.Forms.Label
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnCasosRealizados As System.Windows.Forms.Button
    Friend WithEvents CboResponsable As System.Windows.Forms.ComboBox
    Friend WithEvents chkPorFechas As System.Windows.Forms.CheckBox
    Friend WithEvents ColIdActividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFinalizar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColComentarActividades As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColComActividades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColComActividadesLeidos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColComAtividadesNL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatusActividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColChecaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFechaVenceAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSolicitante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAsignadaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIdActEncargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFinalizarActividad As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColComentarEncargos As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColComEncargos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColComEncLeidos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColComEncargosNL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatusEncargos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSolicita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAsignadaA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
