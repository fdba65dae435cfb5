Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.panel_salones = New System.Windows.Forms.Panel()
        Me.lblNoTienePendientes = New System.Windows.Forms.Label()
        Me.PanelConfig = New System.Windows.Forms.Panel()
        Me.btnSalirConfig = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblNomZona = New System.Windows.Forms.Label()
        Me.btnUtilizarVisor = New Global.VisorCocina.btnOnOff()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnOnOffTotal = New Global.VisorCocina.btnOnOff()
        Me.lblSegundos = New System.Windows.Forms.Label()
        Me.btnColor6 = New System.Windows.Forms.Button()
        Me.btnColor5 = New System.Windows.Forms.Button()
        Me.btnColor4 = New System.Windows.Forms.Button()
        Me.btnColor3 = New System.Windows.Forms.Button()
        Me.btnColor2 = New System.Windows.Forms.Button()
        Me.btnColor1 = New System.Windows.Forms.Button()
        Me.BtnOnOffPwd = New Global.VisorCocina.btnOnOff()
        Me.SelectorSeg = New System.Windows.Forms.TrackBar()
        Me.PanelTactilZonas = New PanelTactil2017.PanelTactil()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelGrid = New System.Windows.Forms.Panel()
        Me.bt_enviarcocina = New System.Windows.Forms.Button()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_servido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idEnvio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Primero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Segundo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblTotalServidos = New System.Windows.Forms.Label()
        Me.btnVerTodo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnVerServidos = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnVerNoServidos = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PanelPlatosHechos = New System.Windows.Forms.Panel()
        Me.lblSalon = New System.Windows.Forms.Label()
        Me.lblMinutos = New System.Windows.Forms.Label()
        Me.lblNomMesa = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grid_detalles_hechos = New System.Windows.Forms.DataGridView()
        Me.nombre_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_servido_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idEnvio_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Imprimir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Primero_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Segundo_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postre_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductoDeMenu_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProducto_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelSinVentas = New PanelTactil2017.PanelTactil()
        Me.panelVentasActivas = New PanelTactil2017.PanelTactil()
        Me.btnPedidosServidos = New System.Windows.Forms.Button()
        Me.btnMostrarSinServir = New System.Windows.Forms.Button()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.lblNumPedido = New System.Windows.Forms.Label()
        Me.lb_nombresalon = New System.Windows.Forms.Label()
        Me.lblSegActualizacion = New System.Windows.Forms.Label()
        Me.btnConfiguracion = New System.Windows.Forms.Button()
        Me.bt_salir_salones = New System.Windows.Forms.Button()
        Me.tmrActualizar = New System.Windows.Forms.Timer(Me.components)
        Me.tmrHora = New System.Windows.Forms.Timer(Me.components)
        Me.panel_salones.SuspendLayout()
        Me.PanelConfig.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectorSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrid.SuspendLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPlatosHechos.SuspendLayout()
        CType(Me.grid_detalles_hechos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'panel_salones
        '
        Me.panel_salones.BackColor = System.Drawing.Color.Transparent
        Me.panel_salones.Controls.Add(Me.lblNoTienePendientes)
        Me.panel_salones.Controls.Add(Me.PanelConfig)
        Me.panel_salones.Controls.Add(Me.PanelGrid)
        Me.panel_salones.Controls.Add(Me.PanelSinVentas)
        Me.panel_salones.Controls.Add(Me.panelVentasActivas)
        Me.panel_salones.Controls.Add(Me.btnPedidosServidos)
        Me.panel_salones.Controls.Add(Me.btnMostrarSinServir)
        Me.panel_salones.Controls.Add(Me.lblHora)
        Me.panel_salones.Controls.Add(Me.lblNumPedido)
        Me.panel_salones.Controls.Add(Me.lb_nombresalon)
        Me.panel_salones.Controls.Add(Me.lblSegActualizacion)
        Me.panel_salones.Controls.Add(Me.btnConfiguracion)
        Me.panel_salones.Controls.Add(Me.bt_salir_salones)
        Me.panel_salones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_salones.Location = New System.Drawing.Point(0, 0)
        Me.panel_salones.Name = "panel_salones"
        Me.panel_salones.Size = New System.Drawing.Size(1008, 729)
        Me.panel_salones.TabIndex = 276
        '
        'lblNoTienePendientes
        '
        Me.lblNoTienePendientes.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoTienePendientes.Location = New System.Drawing.Point(12, 326)
        Me.lblNoTienePendientes.Name = "lblNoTienePendientes"
        Me.lblNoTienePendientes.Size = New System.Drawing.Size(576, 76)
        Me.lblNoTienePendientes.TabIndex = 374
        Me.lblNoTienePendientes.Text = "Servido"
        Me.lblNoTienePendientes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoTienePendientes.Visible = False
        '
        'PanelConfig
        '
        Me.PanelConfig.Controls.Add(Me.btnSalirConfig)
        Me.PanelConfig.Controls.Add(Me.Button3)
        Me.PanelConfig.Controls.Add(Me.lblNomZona)
        Me.PanelConfig.Controls.Add(Me.btnUtilizarVisor)
        Me.PanelConfig.Controls.Add(Me.Label7)
        Me.PanelConfig.Controls.Add(Me.PictureBox4)
        Me.PanelConfig.Controls.Add(Me.Label9)
        Me.PanelConfig.Controls.Add(Me.Label8)
        Me.PanelConfig.Controls.Add(Me.Label6)
        Me.PanelConfig.Controls.Add(Me.Label5)
        Me.PanelConfig.Controls.Add(Me.Label4)
        Me.PanelConfig.Controls.Add(Me.PictureBox6)
        Me.PanelConfig.Controls.Add(Me.PictureBox5)
        Me.PanelConfig.Controls.Add(Me.PictureBox3)
        Me.PanelConfig.Controls.Add(Me.PictureBox2)
        Me.PanelConfig.Controls.Add(Me.PictureBox1)
        Me.PanelConfig.Controls.Add(Me.BtnOnOffTotal)
        Me.PanelConfig.Controls.Add(Me.lblSegundos)
        Me.PanelConfig.Controls.Add(Me.btnColor6)
        Me.PanelConfig.Controls.Add(Me.btnColor5)
        Me.PanelConfig.Controls.Add(Me.btnColor4)
        Me.PanelConfig.Controls.Add(Me.btnColor3)
        Me.PanelConfig.Controls.Add(Me.btnColor2)
        Me.PanelConfig.Controls.Add(Me.btnColor1)
        Me.PanelConfig.Controls.Add(Me.BtnOnOffPwd)
        Me.PanelConfig.Controls.Add(Me.SelectorSeg)
        Me.PanelConfig.Controls.Add(Me.PanelTactilZonas)
        Me.PanelConfig.Controls.Add(Me.Label3)
        Me.PanelConfig.Location = New System.Drawing.Point(0, 405)
        Me.PanelConfig.Name = "PanelConfig"
        Me.PanelConfig.Size = New System.Drawing.Size(580, 681)
        Me.PanelConfig.TabIndex = 370
        Me.PanelConfig.Visible = False
        '
        'btnSalirConfig
        '
        Me.btnSalirConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalirConfig.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSalirConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalirConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalirConfig.ForeColor = System.Drawing.Color.Black
        Me.btnSalirConfig.Image = CType(resources.GetObject("btnSalirConfig.Image"), System.Drawing.Image)
        Me.btnSalirConfig.Location = New System.Drawing.Point(11, 536)
        Me.btnSalirConfig.Name = "btnSalirConfig"
        Me.btnSalirConfig.Size = New System.Drawing.Size(391, 59)
        Me.btnSalirConfig.TabIndex = 237
        Me.btnSalirConfig.Text = "APAGADO"
        Me.btnSalirConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalirConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalirConfig.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(401, 536)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(147, 59)
        Me.Button3.TabIndex = 376
        Me.Button3.Text = "Salir"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lblNomZona
        '
        Me.lblNomZona.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomZona.Location = New System.Drawing.Point(354, 77)
        Me.lblNomZona.Name = "lblNomZona"
        Me.lblNomZona.Size = New System.Drawing.Size(209, 23)
        Me.lblNomZona.TabIndex = 375
        Me.lblNomZona.Text = "Label10"
        Me.lblNomZona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUtilizarVisor
        '
        Me.btnUtilizarVisor.BackColor = System.Drawing.Color.Transparent
        Me.btnUtilizarVisor.Linea = -1
        Me.btnUtilizarVisor.Location = New System.Drawing.Point(458, 468)
        Me.btnUtilizarVisor.Name = "btnUtilizarVisor"
        Me.btnUtilizarVisor.Size = New System.Drawing.Size(90, 21)
        Me.btnUtilizarVisor.TabIndex = 374
        Me.btnUtilizarVisor.Tag = "APAGADO"
        Me.btnUtilizarVisor.Valor = False
        Me.btnUtilizarVisor.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(55, 468)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(205, 23)
        Me.Label7.TabIndex = 373
        Me.Label7.Text = "Utilizar Visor"
        Me.Label7.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(10, 459)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox4.TabIndex = 372
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(60, 343)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(298, 23)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "Color Pedidos Servidos"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(60, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(289, 23)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Tiempo Actualización"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(60, 507)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(260, 23)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Pedir Password Pagar"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(60, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(338, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Mostrar tiempos ON/OFF"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(293, 45)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Color Platos Servidos"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(15, 334)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox6.TabIndex = 371
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(15, 282)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox5.TabIndex = 370
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(15, 498)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox3.TabIndex = 368
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(15, 216)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox2.TabIndex = 367
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 114)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox1.TabIndex = 366
        Me.PictureBox1.TabStop = False
        '
        'BtnOnOffTotal
        '
        Me.BtnOnOffTotal.BackColor = System.Drawing.Color.Transparent
        Me.BtnOnOffTotal.Linea = -1
        Me.BtnOnOffTotal.Location = New System.Drawing.Point(463, 225)
        Me.BtnOnOffTotal.Name = "BtnOnOffTotal"
        Me.BtnOnOffTotal.Size = New System.Drawing.Size(85, 21)
        Me.BtnOnOffTotal.TabIndex = 365
        Me.BtnOnOffTotal.Tag = "APAGADO"
        Me.BtnOnOffTotal.Valor = False
        '
        'lblSegundos
        '
        Me.lblSegundos.AutoSize = True
        Me.lblSegundos.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSegundos.Location = New System.Drawing.Point(418, 265)
        Me.lblSegundos.Name = "lblSegundos"
        Me.lblSegundos.Size = New System.Drawing.Size(85, 23)
        Me.lblSegundos.TabIndex = 364
        Me.lblSegundos.Text = "Label10"
        '
        'btnColor6
        '
        Me.btnColor6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor6.Location = New System.Drawing.Point(295, 416)
        Me.btnColor6.Name = "btnColor6"
        Me.btnColor6.Size = New System.Drawing.Size(58, 30)
        Me.btnColor6.TabIndex = 363
        Me.btnColor6.UseVisualStyleBackColor = True
        '
        'btnColor5
        '
        Me.btnColor5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor5.Location = New System.Drawing.Point(231, 416)
        Me.btnColor5.Name = "btnColor5"
        Me.btnColor5.Size = New System.Drawing.Size(58, 30)
        Me.btnColor5.TabIndex = 362
        Me.btnColor5.UseVisualStyleBackColor = True
        '
        'btnColor4
        '
        Me.btnColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor4.Location = New System.Drawing.Point(167, 416)
        Me.btnColor4.Name = "btnColor4"
        Me.btnColor4.Size = New System.Drawing.Size(58, 30)
        Me.btnColor4.TabIndex = 361
        Me.btnColor4.UseVisualStyleBackColor = True
        '
        'btnColor3
        '
        Me.btnColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor3.Location = New System.Drawing.Point(295, 380)
        Me.btnColor3.Name = "btnColor3"
        Me.btnColor3.Size = New System.Drawing.Size(58, 30)
        Me.btnColor3.TabIndex = 360
        Me.btnColor3.UseVisualStyleBackColor = True
        '
        'btnColor2
        '
        Me.btnColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor2.Location = New System.Drawing.Point(231, 380)
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Size = New System.Drawing.Size(58, 30)
        Me.btnColor2.TabIndex = 359
        Me.btnColor2.UseVisualStyleBackColor = True
        '
        'btnColor1
        '
        Me.btnColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor1.Location = New System.Drawing.Point(167, 380)
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Size = New System.Drawing.Size(58, 30)
        Me.btnColor1.TabIndex = 358
        Me.btnColor1.UseVisualStyleBackColor = True
        '
        'BtnOnOffPwd
        '
        Me.BtnOnOffPwd.BackColor = System.Drawing.Color.Transparent
        Me.BtnOnOffPwd.Linea = -1
        Me.BtnOnOffPwd.Location = New System.Drawing.Point(463, 509)
        Me.BtnOnOffPwd.Name = "BtnOnOffPwd"
        Me.BtnOnOffPwd.Size = New System.Drawing.Size(90, 21)
        Me.BtnOnOffPwd.TabIndex = 14
        Me.BtnOnOffPwd.Tag = "APAGADO"
        Me.BtnOnOffPwd.Valor = False
        Me.BtnOnOffPwd.Visible = False
        '
        'SelectorSeg
        '
        Me.SelectorSeg.Location = New System.Drawing.Point(358, 291)
        Me.SelectorSeg.Maximum = 120
        Me.SelectorSeg.Minimum = 20
        Me.SelectorSeg.Name = "SelectorSeg"
        Me.SelectorSeg.Size = New System.Drawing.Size(190, 45)
        Me.SelectorSeg.TabIndex = 12
        Me.SelectorSeg.TickFrequency = 20
        Me.SelectorSeg.Value = 20
        '
        'PanelTactilZonas
        '
        Me.PanelTactilZonas.BackColor = System.Drawing.Color.Transparent
        Me.PanelTactilZonas.ColorActivado = True
        Me.PanelTactilZonas.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.PanelTactilZonas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilZonas.ColorVisible = False
        Me.PanelTactilZonas.FlechaDerVisible = True
        Me.PanelTactilZonas.FlechaIzqVisible = True
        Me.PanelTactilZonas.Location = New System.Drawing.Point(358, 99)
        Me.PanelTactilZonas.MovimientoActivado = True
        Me.PanelTactilZonas.MovimientoVisible = False
        Me.PanelTactilZonas.Name = "PanelTactilZonas"
        Me.PanelTactilZonas.NumColumnasPanelInterno = 1
        Me.PanelTactilZonas.NumFilasPanelInterno = 1
        Me.PanelTactilZonas.Size = New System.Drawing.Size(209, 81)
        Me.PanelTactilZonas.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(574, 25)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Configuración"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelGrid
        '
        Me.PanelGrid.Controls.Add(Me.bt_enviarcocina)
        Me.PanelGrid.Controls.Add(Me.grid_Detalles)
        Me.PanelGrid.Controls.Add(Me.lblTotal)
        Me.PanelGrid.Controls.Add(Me.lblTotalServidos)
        Me.PanelGrid.Controls.Add(Me.btnVerTodo)
        Me.PanelGrid.Controls.Add(Me.Label2)
        Me.PanelGrid.Controls.Add(Me.btnVerServidos)
        Me.PanelGrid.Controls.Add(Me.Button2)
        Me.PanelGrid.Controls.Add(Me.Label1)
        Me.PanelGrid.Controls.Add(Me.btnVerNoServidos)
        Me.PanelGrid.Controls.Add(Me.Button1)
        Me.PanelGrid.Controls.Add(Me.PanelPlatosHechos)
        Me.PanelGrid.Location = New System.Drawing.Point(587, 45)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(416, 679)
        Me.PanelGrid.TabIndex = 366
        Me.PanelGrid.Visible = False
        '
        'bt_enviarcocina
        '
        Me.bt_enviarcocina.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_enviarcocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_enviarcocina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_enviarcocina.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_enviarcocina.ForeColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.Image = CType(resources.GetObject("bt_enviarcocina.Image"), System.Drawing.Image)
        Me.bt_enviarcocina.Location = New System.Drawing.Point(306, 626)
        Me.bt_enviarcocina.Name = "bt_enviarcocina"
        Me.bt_enviarcocina.Size = New System.Drawing.Size(108, 51)
        Me.bt_enviarcocina.TabIndex = 367
        Me.bt_enviarcocina.Text = "Imprimir"
        Me.bt_enviarcocina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_enviarcocina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_enviarcocina.UseVisualStyleBackColor = False
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre_item, Me.Hora_servido, Me.idEnvio, Me.unidades_item, Me.Primero, Me.Segundo, Me.Postre, Me.codigo_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.Precio, Me.Num_Factura, Me.recargo_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.codfamilia_item, Me.indice_item, Me.CodProducto, Me.orden, Me.ZonaImpresion})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(3, 3)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(410, 308)
        Me.grid_Detalles.TabIndex = 356
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "Producto"
        Me.nombre_item.FillWeight = 125.0!
        Me.nombre_item.HeaderText = "Producto"
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'Hora_servido
        '
        Me.Hora_servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora_servido.FillWeight = 30.0!
        Me.Hora_servido.HeaderText = "Hora"
        Me.Hora_servido.Name = "Hora_servido"
        Me.Hora_servido.ReadOnly = True
        Me.Hora_servido.Width = 60
        '
        'idEnvio
        '
        Me.idEnvio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.idEnvio.DataPropertyName = "idEnvio"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idEnvio.DefaultCellStyle = DataGridViewCellStyle3
        Me.idEnvio.FillWeight = 30.0!
        Me.idEnvio.HeaderText = "Num"
        Me.idEnvio.Name = "idEnvio"
        Me.idEnvio.ReadOnly = True
        Me.idEnvio.Width = 60
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item.DataPropertyName = "UdsProducto"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle4
        Me.unidades_item.FillWeight = 25.0!
        Me.unidades_item.HeaderText = "Uds"
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        Me.unidades_item.Visible = False
        '
        'Primero
        '
        Me.Primero.DataPropertyName = "UdsPrimeros"
        Me.Primero.HeaderText = "Primero"
        Me.Primero.Name = "Primero"
        Me.Primero.ReadOnly = True
        Me.Primero.Visible = False
        '
        'Segundo
        '
        Me.Segundo.DataPropertyName = "UdsSegundos"
        Me.Segundo.HeaderText = "Segundo"
        Me.Segundo.Name = "Segundo"
        Me.Segundo.ReadOnly = True
        Me.Segundo.Visible = False
        '
        'Postre
        '
        Me.Postre.DataPropertyName = "UdsPostres"
        Me.Postre.HeaderText = "Postre"
        Me.Postre.Name = "Postre"
        Me.Postre.ReadOnly = True
        Me.Postre.Visible = False
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item.DataPropertyName = "CodProducto"
        Me.codigo_item.HeaderText = "CodProducto"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item.DataPropertyName = "PrecioUnidad"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "F2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle5
        Me.precio_unit_item.FillWeight = 50.0!
        Me.precio_unit_item.HeaderText = "Precio"
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        Me.precio_unit_item.Visible = False
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item.DataPropertyName = "Descuento"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.Format = "F2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.descuento_item.FillWeight = 25.0!
        Me.descuento_item.HeaderText = "Desc"
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        Me.descuento_item.Visible = False
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item.DataPropertyName = "Empleado"
        Me.nomempleado_item.HeaderText = "Empleado"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle7.Format = "F2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle7
        Me.Precio.FillWeight = 40.0!
        Me.Precio.HeaderText = "Pvp"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Visible = False
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura.DataPropertyName = "Factura"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item.DataPropertyName = "Recargo"
        Me.recargo_item.HeaderText = "Recargo"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu.DataPropertyName = "EsDeMenu"
        Me.ProductoDeMenu.HeaderText = "ProductoDeMenu"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item.DataPropertyName = "EsMenu"
        Me.Menu_item.HeaderText = "Menu"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item.DataPropertyName = "CodMenu"
        Me.CodMenu_item.HeaderText = "CodMenu"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item.DataPropertyName = "PorcIva"
        Me.impuesto_item.HeaderText = "% Iva"
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido.DataPropertyName = "servido"
        Me.servido.HeaderText = "Estado"
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        Me.servido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.servido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item.DataPropertyName = "TipoIva"
        Me.tipoimpuesto_item.HeaderText = "Tipo Iva"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item.DataPropertyName = "Cempleado"
        Me.codempleado_item.HeaderText = "CodEmpleado"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item.DataPropertyName = "CodFamilia"
        Me.codfamilia_item.HeaderText = "CodFamilia"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item.DataPropertyName = "Indice"
        Me.indice_item.FillWeight = 10.0!
        Me.indice_item.HeaderText = "Indice"
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'CodProducto
        '
        Me.CodProducto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CodProducto.DefaultCellStyle = DataGridViewCellStyle8
        Me.CodProducto.FillWeight = 45.0!
        Me.CodProducto.HeaderText = "CodProducto"
        Me.CodProducto.Name = "CodProducto"
        Me.CodProducto.ReadOnly = True
        Me.CodProducto.Visible = False
        '
        'orden
        '
        Me.orden.DataPropertyName = "orden"
        Me.orden.HeaderText = "Orden"
        Me.orden.Name = "orden"
        Me.orden.ReadOnly = True
        Me.orden.Visible = False
        '
        'ZonaImpresion
        '
        Me.ZonaImpresion.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion.Name = "ZonaImpresion"
        Me.ZonaImpresion.ReadOnly = True
        Me.ZonaImpresion.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(193, 623)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(14, 13)
        Me.lblTotal.TabIndex = 365
        Me.lblTotal.Text = "0"
        Me.lblTotal.Visible = False
        '
        'lblTotalServidos
        '
        Me.lblTotalServidos.AutoSize = True
        Me.lblTotalServidos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalServidos.Location = New System.Drawing.Point(6, 623)
        Me.lblTotalServidos.Name = "lblTotalServidos"
        Me.lblTotalServidos.Size = New System.Drawing.Size(172, 13)
        Me.lblTotalServidos.TabIndex = 364
        Me.lblTotalServidos.Text = "Cantidad Platos Servidos:"
        Me.lblTotalServidos.Visible = False
        '
        'btnVerTodo
        '
        Me.btnVerTodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerTodo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerTodo.Location = New System.Drawing.Point(210, 3)
        Me.btnVerTodo.Name = "btnVerTodo"
        Me.btnVerTodo.Size = New System.Drawing.Size(100, 30)
        Me.btnVerTodo.TabIndex = 361
        Me.btnVerTodo.Text = "Todos"
        Me.btnVerTodo.UseVisualStyleBackColor = True
        Me.btnVerTodo.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(209, 655)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 360
        Me.Label2.Text = "Platos Anteriores"
        '
        'btnVerServidos
        '
        Me.btnVerServidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerServidos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerServidos.Location = New System.Drawing.Point(107, 3)
        Me.btnVerServidos.Name = "btnVerServidos"
        Me.btnVerServidos.Size = New System.Drawing.Size(100, 30)
        Me.btnVerServidos.TabIndex = 363
        Me.btnVerServidos.Text = "Servidos"
        Me.btnVerServidos.UseVisualStyleBackColor = True
        Me.btnVerServidos.Visible = False
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(168, 653)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(39, 19)
        Me.Button2.TabIndex = 359
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 657)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 358
        Me.Label1.Text = "Platos Siguientes"
        '
        'btnVerNoServidos
        '
        Me.btnVerNoServidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerNoServidos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerNoServidos.Location = New System.Drawing.Point(4, 3)
        Me.btnVerNoServidos.Name = "btnVerNoServidos"
        Me.btnVerNoServidos.Size = New System.Drawing.Size(100, 30)
        Me.btnVerNoServidos.TabIndex = 362
        Me.btnVerNoServidos.Text = "Pendientes"
        Me.btnVerNoServidos.UseVisualStyleBackColor = True
        Me.btnVerNoServidos.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(9, 653)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 19)
        Me.Button1.TabIndex = 357
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PanelPlatosHechos
        '
        Me.PanelPlatosHechos.Controls.Add(Me.lblSalon)
        Me.PanelPlatosHechos.Controls.Add(Me.lblMinutos)
        Me.PanelPlatosHechos.Controls.Add(Me.lblNomMesa)
        Me.PanelPlatosHechos.Controls.Add(Me.Label10)
        Me.PanelPlatosHechos.Controls.Add(Me.grid_detalles_hechos)
        Me.PanelPlatosHechos.Location = New System.Drawing.Point(4, 312)
        Me.PanelPlatosHechos.Name = "PanelPlatosHechos"
        Me.PanelPlatosHechos.Size = New System.Drawing.Size(410, 308)
        Me.PanelPlatosHechos.TabIndex = 366
        '
        'lblSalon
        '
        Me.lblSalon.AutoSize = True
        Me.lblSalon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalon.Location = New System.Drawing.Point(327, 3)
        Me.lblSalon.Name = "lblSalon"
        Me.lblSalon.Size = New System.Drawing.Size(68, 23)
        Me.lblSalon.TabIndex = 375
        Me.lblSalon.Text = "Label4"
        Me.lblSalon.Visible = False
        '
        'lblMinutos
        '
        Me.lblMinutos.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinutos.Location = New System.Drawing.Point(209, 273)
        Me.lblMinutos.Name = "lblMinutos"
        Me.lblMinutos.Size = New System.Drawing.Size(196, 23)
        Me.lblMinutos.TabIndex = 367
        Me.lblMinutos.Text = "Pasados"
        '
        'lblNomMesa
        '
        Me.lblNomMesa.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomMesa.Location = New System.Drawing.Point(5, 273)
        Me.lblNomMesa.Name = "lblNomMesa"
        Me.lblNomMesa.Size = New System.Drawing.Size(198, 23)
        Me.lblNomMesa.TabIndex = 366
        Me.lblNomMesa.Text = "Mesa"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(409, 25)
        Me.Label10.TabIndex = 358
        Me.Label10.Text = "Ultimo plato servido"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grid_detalles_hechos
        '
        Me.grid_detalles_hechos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_detalles_hechos.AllowUserToAddRows = False
        Me.grid_detalles_hechos.AllowUserToDeleteRows = False
        Me.grid_detalles_hechos.AllowUserToResizeColumns = False
        Me.grid_detalles_hechos.AllowUserToResizeRows = False
        Me.grid_detalles_hechos.BackgroundColor = System.Drawing.Color.White
        Me.grid_detalles_hechos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_detalles_hechos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_detalles_hechos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_detalles_hechos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre_item_2, Me.Hora_servido_2, Me.idEnvio_2, Me.Imprimir, Me.unidades_item_2, Me.Primero_2, Me.Segundo_2, Me.Postre_2, Me.codigo_item_2, Me.precio_unit_item_2, Me.descuento_item_2, Me.nomempleado_item_2, Me.precio_2, Me.Num_Factura_2, Me.recargo_item_2, Me.ProductoDeMenu_2, Me.Menu_item_2, Me.CodMenu_item_2, Me.impuesto_item_2, Me.servido_2, Me.tipoimpuesto_item_2, Me.codempleado_item_2, Me.codfamilia_item_2, Me.indice_item_2, Me.CodProducto_2, Me.orden_2, Me.ZonaImpresion_2})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_detalles_hechos.DefaultCellStyle = DataGridViewCellStyle10
        Me.grid_detalles_hechos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_detalles_hechos.Location = New System.Drawing.Point(0, 30)
        Me.grid_detalles_hechos.MultiSelect = False
        Me.grid_detalles_hechos.Name = "grid_detalles_hechos"
        Me.grid_detalles_hechos.ReadOnly = True
        Me.grid_detalles_hechos.RowHeadersVisible = False
        Me.grid_detalles_hechos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_detalles_hechos.Size = New System.Drawing.Size(410, 235)
        Me.grid_detalles_hechos.TabIndex = 357
        '
        'nombre_item_2
        '
        Me.nombre_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item_2.DataPropertyName = "Producto"
        Me.nombre_item_2.FillWeight = 125.0!
        Me.nombre_item_2.HeaderText = "Producto"
        Me.nombre_item_2.Name = "nombre_item_2"
        Me.nombre_item_2.ReadOnly = True
        '
        'Hora_servido_2
        '
        Me.Hora_servido_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora_servido_2.FillWeight = 30.0!
        Me.Hora_servido_2.HeaderText = "Hora"
        Me.Hora_servido_2.Name = "Hora_servido_2"
        Me.Hora_servido_2.ReadOnly = True
        Me.Hora_servido_2.Width = 60
        '
        'idEnvio_2
        '
        Me.idEnvio_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.idEnvio_2.DataPropertyName = "idEnvio"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idEnvio_2.DefaultCellStyle = DataGridViewCellStyle11
        Me.idEnvio_2.FillWeight = 30.0!
        Me.idEnvio_2.HeaderText = "Num"
        Me.idEnvio_2.Name = "idEnvio_2"
        Me.idEnvio_2.ReadOnly = True
        Me.idEnvio_2.Width = 60
        '
        'Imprimir
        '
        Me.Imprimir.DataPropertyName = "Imprimir"
        Me.Imprimir.HeaderText = "Imprimir"
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ReadOnly = True
        '
        'unidades_item_2
        '
        Me.unidades_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item_2.DataPropertyName = "UdsProducto"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.unidades_item_2.DefaultCellStyle = DataGridViewCellStyle12
        Me.unidades_item_2.FillWeight = 25.0!
        Me.unidades_item_2.HeaderText = "Uds"
        Me.unidades_item_2.Name = "unidades_item_2"
        Me.unidades_item_2.ReadOnly = True
        Me.unidades_item_2.Visible = False
        '
        'Primero_2
        '
        Me.Primero_2.DataPropertyName = "UdsPrimeros"
        Me.Primero_2.HeaderText = "Primero"
        Me.Primero_2.Name = "Primero_2"
        Me.Primero_2.ReadOnly = True
        Me.Primero_2.Visible = False
        '
        'Segundo_2
        '
        Me.Segundo_2.DataPropertyName = "UdsSegundos"
        Me.Segundo_2.HeaderText = "Segundo"
        Me.Segundo_2.Name = "Segundo_2"
        Me.Segundo_2.ReadOnly = True
        Me.Segundo_2.Visible = False
        '
        'Postre_2
        '
        Me.Postre_2.DataPropertyName = "UdsPostres"
        Me.Postre_2.HeaderText = "Postre"
        Me.Postre_2.Name = "Postre_2"
        Me.Postre_2.ReadOnly = True
        Me.Postre_2.Visible = False
        '
        'codigo_item_2
        '
        Me.codigo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item_2.DataPropertyName = "CodProducto"
        Me.codigo_item_2.HeaderText = "CodProducto"
        Me.codigo_item_2.Name = "codigo_item_2"
        Me.codigo_item_2.ReadOnly = True
        Me.codigo_item_2.Visible = False
        '
        'precio_unit_item_2
        '
        Me.precio_unit_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item_2.DataPropertyName = "PrecioUnidad"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle13.Format = "F2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.precio_unit_item_2.DefaultCellStyle = DataGridViewCellStyle13
        Me.precio_unit_item_2.FillWeight = 50.0!
        Me.precio_unit_item_2.HeaderText = "Precio"
        Me.precio_unit_item_2.Name = "precio_unit_item_2"
        Me.precio_unit_item_2.ReadOnly = True
        Me.precio_unit_item_2.Visible = False
        '
        'descuento_item_2
        '
        Me.descuento_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item_2.DataPropertyName = "Descuento"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle14.Format = "F2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.descuento_item_2.DefaultCellStyle = DataGridViewCellStyle14
        Me.descuento_item_2.FillWeight = 25.0!
        Me.descuento_item_2.HeaderText = "Desc"
        Me.descuento_item_2.Name = "descuento_item_2"
        Me.descuento_item_2.ReadOnly = True
        Me.descuento_item_2.Visible = False
        '
        'nomempleado_item_2
        '
        Me.nomempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item_2.DataPropertyName = "Empleado"
        Me.nomempleado_item_2.HeaderText = "Empleado"
        Me.nomempleado_item_2.Name = "nomempleado_item_2"
        Me.nomempleado_item_2.ReadOnly = True
        Me.nomempleado_item_2.Visible = False
        '
        'precio_2
        '
        Me.precio_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_2.DataPropertyName = "Precio"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle15.Format = "F2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.precio_2.DefaultCellStyle = DataGridViewCellStyle15
        Me.precio_2.FillWeight = 40.0!
        Me.precio_2.HeaderText = "Pvp"
        Me.precio_2.Name = "precio_2"
        Me.precio_2.ReadOnly = True
        Me.precio_2.Visible = False
        '
        'Num_Factura_2
        '
        Me.Num_Factura_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura_2.DataPropertyName = "Factura"
        Me.Num_Factura_2.HeaderText = "Num_Factura"
        Me.Num_Factura_2.Name = "Num_Factura_2"
        Me.Num_Factura_2.ReadOnly = True
        Me.Num_Factura_2.Visible = False
        '
        'recargo_item_2
        '
        Me.recargo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item_2.DataPropertyName = "Recargo"
        Me.recargo_item_2.HeaderText = "Recargo"
        Me.recargo_item_2.Name = "recargo_item_2"
        Me.recargo_item_2.ReadOnly = True
        Me.recargo_item_2.Visible = False
        '
        'ProductoDeMenu_2
        '
        Me.ProductoDeMenu_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu_2.DataPropertyName = "EsDeMenu"
        Me.ProductoDeMenu_2.HeaderText = "ProductoDeMenu"
        Me.ProductoDeMenu_2.Name = "ProductoDeMenu_2"
        Me.ProductoDeMenu_2.ReadOnly = True
        Me.ProductoDeMenu_2.Visible = False
        '
        'Menu_item_2
        '
        Me.Menu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item_2.DataPropertyName = "EsMenu"
        Me.Menu_item_2.HeaderText = "Menu"
        Me.Menu_item_2.Name = "Menu_item_2"
        Me.Menu_item_2.ReadOnly = True
        Me.Menu_item_2.Visible = False
        '
        'CodMenu_item_2
        '
        Me.CodMenu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item_2.DataPropertyName = "CodMenu"
        Me.CodMenu_item_2.HeaderText = "CodMenu"
        Me.CodMenu_item_2.Name = "CodMenu_item_2"
        Me.CodMenu_item_2.ReadOnly = True
        Me.CodMenu_item_2.Visible = False
        '
        'impuesto_item_2
        '
        Me.impuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item_2.DataPropertyName = "PorcIva"
        Me.impuesto_item_2.HeaderText = "% Iva"
        Me.impuesto_item_2.Name = "impuesto_item_2"
        Me.impuesto_item_2.ReadOnly = True
        Me.impuesto_item_2.Visible = False
        '
        'servido_2
        '
        Me.servido_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido_2.DataPropertyName = "servido"
        Me.servido_2.HeaderText = "Estado"
        Me.servido_2.Name = "servido_2"
        Me.servido_2.ReadOnly = True
        Me.servido_2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.servido_2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.servido_2.Visible = False
        '
        'tipoimpuesto_item_2
        '
        Me.tipoimpuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item_2.DataPropertyName = "TipoIva"
        Me.tipoimpuesto_item_2.HeaderText = "Tipo Iva"
        Me.tipoimpuesto_item_2.Name = "tipoimpuesto_item_2"
        Me.tipoimpuesto_item_2.ReadOnly = True
        Me.tipoimpuesto_item_2.Visible = False
        '
        'codempleado_item_2
        '
        Me.codempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item_2.DataPropertyName = "Cempleado"
        Me.codempleado_item_2.HeaderText = "CodEmpleado"
        Me.codempleado_item_2.Name = "codempleado_item_2"
        Me.codempleado_item_2.ReadOnly = True
        Me.codempleado_item_2.Visible = False
        '
        'codfamilia_item_2
        '
        Me.codfamilia_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item_2.DataPropertyName = "CodFamilia"
        Me.codfamilia_item_2.HeaderText = "CodFamilia"
        Me.codfamilia_item_2.Name = "codfamilia_item_2"
        Me.codfamilia_item_2.ReadOnly = True
        Me.codfamilia_item_2.Visible = False
        '
        'indice_item_2
        '
        Me.indice_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item_2.DataPropertyName = "Indice"
        Me.indice_item_2.FillWeight = 10.0!
        Me.indice_item_2.HeaderText = "Indice"
        Me.indice_item_2.Name = "indice_item_2"
        Me.indice_item_2.ReadOnly = True
        Me.indice_item_2.Visible = False
        '
        'CodProducto_2
        '
        Me.CodProducto_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CodProducto_2.DefaultCellStyle = DataGridViewCellStyle16
        Me.CodProducto_2.FillWeight = 45.0!
        Me.CodProducto_2.HeaderText = "CodProducto"
        Me.CodProducto_2.Name = "CodProducto_2"
        Me.CodProducto_2.ReadOnly = True
        Me.CodProducto_2.Visible = False
        '
        'orden_2
        '
        Me.orden_2.DataPropertyName = "orden"
        Me.orden_2.HeaderText = "Orden"
        Me.orden_2.Name = "orden_2"
        Me.orden_2.ReadOnly = True
        Me.orden_2.Visible = False
        '
        'ZonaImpresion_2
        '
        Me.ZonaImpresion_2.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion_2.Name = "ZonaImpresion_2"
        Me.ZonaImpresion_2.ReadOnly = True
        Me.ZonaImpresion_2.Visible = False
        '
        'PanelSinVentas
        '
        Me.PanelSinVentas.BackColor = System.Drawing.Color.Transparent
        Me.PanelSinVentas.ColorActivado = False
        Me.PanelSinVentas.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.PanelSinVentas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelSinVentas.ColorVisible = False
        Me.PanelSinVentas.FlechaDerVisible = True
        Me.PanelSinVentas.FlechaIzqVisible = True
        Me.PanelSinVentas.Location = New System.Drawing.Point(118, 64)
        Me.PanelSinVentas.MovimientoActivado = False
        Me.PanelSinVentas.MovimientoVisible = False
        Me.PanelSinVentas.Name = "PanelSinVentas"
        Me.PanelSinVentas.NumColumnasPanelInterno = 5
        Me.PanelSinVentas.NumFilasPanelInterno = 4
        Me.PanelSinVentas.Size = New System.Drawing.Size(580, 618)
        Me.PanelSinVentas.TabIndex = 371
        Me.PanelSinVentas.Tag = "APAGADO"
        Me.PanelSinVentas.Visible = False
        '
        'panelVentasActivas
        '
        Me.panelVentasActivas.BackColor = System.Drawing.Color.Transparent
        Me.panelVentasActivas.ColorActivado = False
        Me.panelVentasActivas.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.panelVentasActivas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.panelVentasActivas.ColorVisible = False
        Me.panelVentasActivas.FlechaDerVisible = True
        Me.panelVentasActivas.FlechaIzqVisible = True
        Me.panelVentasActivas.Location = New System.Drawing.Point(10, 45)
        Me.panelVentasActivas.MovimientoActivado = False
        Me.panelVentasActivas.MovimientoVisible = False
        Me.panelVentasActivas.Name = "panelVentasActivas"
        Me.panelVentasActivas.NumColumnasPanelInterno = 5
        Me.panelVentasActivas.NumFilasPanelInterno = 4
        Me.panelVentasActivas.Size = New System.Drawing.Size(580, 618)
        Me.panelVentasActivas.TabIndex = 247
        Me.panelVentasActivas.Tag = "APAGADO"
        '
        'btnPedidosServidos
        '
        Me.btnPedidosServidos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPedidosServidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPedidosServidos.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedidosServidos.Location = New System.Drawing.Point(299, 9)
        Me.btnPedidosServidos.Name = "btnPedidosServidos"
        Me.btnPedidosServidos.Size = New System.Drawing.Size(290, 45)
        Me.btnPedidosServidos.TabIndex = 373
        Me.btnPedidosServidos.Text = "Servidos"
        Me.btnPedidosServidos.UseVisualStyleBackColor = True
        '
        'btnMostrarSinServir
        '
        Me.btnMostrarSinServir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMostrarSinServir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarSinServir.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarSinServir.Location = New System.Drawing.Point(12, 9)
        Me.btnMostrarSinServir.Name = "btnMostrarSinServir"
        Me.btnMostrarSinServir.Size = New System.Drawing.Size(290, 45)
        Me.btnMostrarSinServir.TabIndex = 372
        Me.btnMostrarSinServir.Text = "A servir"
        Me.btnMostrarSinServir.UseVisualStyleBackColor = True
        '
        'lblHora
        '
        Me.lblHora.AutoSize = True
        Me.lblHora.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHora.Location = New System.Drawing.Point(794, 9)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(118, 25)
        Me.lblHora.TabIndex = 369
        Me.lblHora.Text = "00:00:00"
        '
        'lblNumPedido
        '
        Me.lblNumPedido.AutoSize = True
        Me.lblNumPedido.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumPedido.Location = New System.Drawing.Point(595, 9)
        Me.lblNumPedido.Name = "lblNumPedido"
        Me.lblNumPedido.Size = New System.Drawing.Size(133, 23)
        Me.lblNumPedido.TabIndex = 365
        Me.lblNumPedido.Text = "Num. pedidos:"
        '
        'lb_nombresalon
        '
        Me.lb_nombresalon.AutoSize = True
        Me.lb_nombresalon.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombresalon.Location = New System.Drawing.Point(328, 0)
        Me.lb_nombresalon.Name = "lb_nombresalon"
        Me.lb_nombresalon.Size = New System.Drawing.Size(206, 25)
        Me.lb_nombresalon.TabIndex = 0
        Me.lb_nombresalon.Text = "NOMBRE SALON"
        Me.lb_nombresalon.Visible = False
        '
        'lblSegActualizacion
        '
        Me.lblSegActualizacion.AutoSize = True
        Me.lblSegActualizacion.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSegActualizacion.Location = New System.Drawing.Point(917, 4)
        Me.lblSegActualizacion.Name = "lblSegActualizacion"
        Me.lblSegActualizacion.Size = New System.Drawing.Size(86, 38)
        Me.lblSegActualizacion.TabIndex = 367
        Me.lblSegActualizacion.Text = "1:00"
        '
        'btnConfiguracion
        '
        Me.btnConfiguracion.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnConfiguracion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfiguracion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguracion.Image = CType(resources.GetObject("btnConfiguracion.Image"), System.Drawing.Image)
        Me.btnConfiguracion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfiguracion.Location = New System.Drawing.Point(9, 667)
        Me.btnConfiguracion.Name = "btnConfiguracion"
        Me.btnConfiguracion.Size = New System.Drawing.Size(290, 59)
        Me.btnConfiguracion.TabIndex = 364
        Me.btnConfiguracion.Text = "Configuración"
        Me.btnConfiguracion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfiguracion.UseVisualStyleBackColor = True
        '
        'bt_salir_salones
        '
        Me.bt_salir_salones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir_salones.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_salir_salones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir_salones.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir_salones.ForeColor = System.Drawing.Color.Black
        Me.bt_salir_salones.Image = CType(resources.GetObject("bt_salir_salones.Image"), System.Drawing.Image)
        Me.bt_salir_salones.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_salones.Location = New System.Drawing.Point(298, 667)
        Me.bt_salir_salones.Name = "bt_salir_salones"
        Me.bt_salir_salones.Size = New System.Drawing.Size(290, 59)
        Me.bt_salir_salones.TabIndex = 236
        Me.bt_salir_salones.Text = "Salír"
        Me.bt_salir_salones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir_salones.UseVisualStyleBackColor = True
        '
        'tmrActualizar
        '
        Me.tmrActualizar.Interval = 1000
        '
        'tmrHora
        '
        Me.tmrHora.Enabled = True
        Me.tmrHora.Interval = 1000
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.panel_salones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pantalla de Sr. Ejemplo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panel_salones.ResumeLayout(False)
        Me.panel_salones.PerformLayout()
        Me.PanelConfig.ResumeLayout(False)
        Me.PanelConfig.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectorSeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGrid.ResumeLayout(False)
        Me.PanelGrid.PerformLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPlatosHechos.ResumeLayout(False)
        Me.PanelPlatosHechos.PerformLayout()
        CType(Me.grid_detalles_hechos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents panel_salones As Panel
    Friend WithEvents panelVentasActivas As PanelTactil2017.PanelTactil
    Friend WithEvents bt_salir_salones As Button
    Friend WithEvents lb_nombresalon As Label
    Public WithEvents grid_Detalles As DataGridView
    Friend WithEvents btnVerTodo As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents btnConfiguracion As Button
    Friend WithEvents btnVerServidos As Button
    Friend WithEvents btnVerNoServidos As Button
    Friend WithEvents lblNumPedido As Label
    Friend WithEvents PanelGrid As Panel
    Friend WithEvents lblSegActualizacion As Label
    Friend WithEvents tmrActualizar As Windows.Forms.Timer
    Friend WithEvents lblHora As Label
    Friend WithEvents tmrHora As Windows.Forms.Timer
    Friend WithEvents PanelConfig As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents PanelTactilZonas As PanelTactil2017.PanelTactil
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents SelectorSeg As TrackBar
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents BtnOnOffPwd As btnOnOff
    Friend WithEvents btnSalirConfig As Button
    Friend WithEvents lblSegundos As Label
    Friend WithEvents btnColor6 As Button
    Friend WithEvents btnColor5 As Button
    Friend WithEvents btnColor4 As Button
    Friend WithEvents btnColor3 As Button
    Friend WithEvents btnColor2 As Button
    Friend WithEvents btnColor1 As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents BtnOnOffTotal As btnOnOff
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblTotalServidos As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents PanelSinVentas As PanelTactil2017.PanelTactil
    Friend WithEvents btnMostrarSinServir As Button
    Friend WithEvents btnPedidosServidos As Button
    Friend WithEvents btnUtilizarVisor As btnOnOff
    Friend WithEvents Label7 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents nombre_item As DataGridViewTextBoxColumn
End Class
