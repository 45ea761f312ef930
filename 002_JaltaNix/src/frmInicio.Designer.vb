Partial Class frmInicio
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInicio))
        Me.msPrincipal = New System.Windows.Forms.MenuStrip()
        Me.MultiempresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmActivar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCrear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDirectorio = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUbicarBaseDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFicheros = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCalendariosZonas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmZonasHorarias = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCalendarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGruposAccesos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMenuPersonal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGrupos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUsuarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTarjetas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmControlAcceso = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPuntosDeControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRecintos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNiveles = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProcesos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmControlAccesos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSeguimiento = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmVisorAccesosDiario = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmControlAforo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLocalizacion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInformes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoPersonal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoTarjetas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoGrupos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoRecintos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoNiveles = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoAutorizaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoFichajes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoVisitas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmListadoEmergencias = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUtilidades = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBasesDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRevisarEstructura = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTraspasarSQL = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUusarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCrearCopia = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRestaurarCopia = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmVentana = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAyuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmContenidoIndice = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAcercaDe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBuscarActualizaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbBarraEstado = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.lblUsuario = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand2 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.SeparatorCommand1 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.SeparatorCommand3 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.SeparatorCommand4 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.lblMoneda = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand5 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.lblMensaje = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand6 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.lblConexion = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand7 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.lblVersion = New Janus.Windows.Ribbon.LabelCommand()
        Me.rbPrincipal = New Janus.Windows.Ribbon.Ribbon()
        Me.rbopcMenuMultiempresa = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcActivar = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcCrear = New Janus.Windows.Ribbon.DropDownCommand()
        Me.SeparatorCommand8 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rbopcBorrar = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcDirectorio = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcUbicar = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuFicheros = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcParametros = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuSincronizacion = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcCentros = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcPersonalCentros = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuCalendariosZonas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcZonas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcCalendarios = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcGruposAcceso = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuPersonal = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcGrupos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcUsuarios = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcTarjetas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuControlAccesos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcPuntosControl = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcRecintos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcNiveles = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMotivosVisitas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuProcesos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcAccesos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcSeguimiento = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcVisorAccesosDiario = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcControlAforo = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcLocalizacion = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcVisitas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuInformes = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfPersonal = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfTarjetas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfGrupos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfRecintos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfNiveles = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfAutorizaciones = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfFichajes = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfVisitas = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcInfEmergencias = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuUtilidades = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuBaseDatos = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcRevisarEstructura = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcConvertirSqlServer = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcAdminUsuarios = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcCrearCopia = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcRestaurarCopia = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuAyuda = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcIndice = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcAcercaDe = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcBuscarActualizaciones = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbopcMenuSalir = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rbtMultiempresa = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbgMultiempresa = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnActivar = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnCrear = New Janus.Windows.Ribbon.ButtonCommand()
        Me.SeparatorCommand9 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.btnBorrar = New Janus.Windows.Ribbon.ButtonCommand()
        Me.SeparatorCommand10 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.btnDirectorio = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnUbicarDatos = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtFicheros = New Janus.Windows.Ribbon.RibbonTab()
        Me.RibbonGroup3 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnParametros = New Janus.Windows.Ribbon.ButtonCommand()
        Me.RibbonGroup9 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnCentros = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnPersonalCentros = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbgZonasCalendarios = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnZonasHorarias = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnCalendarios = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnGruposAcceso = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbgPersonal = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnGruposPersonal = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnPersonal = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnTarjetas = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbgZonasControl = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnPuntosControl = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnRecintos = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnNiveles = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbgFicherosVisitas = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnMotivosVisita = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtProcesos = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbgAccesos = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnRegAccesos = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnSeguimiento = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnVisorAccesosDiarios = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnControlAforo = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnLocalizacion = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbgVisitas = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnVisitas = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtInformes = New Janus.Windows.Ribbon.RibbonTab()
        Me.RibbonGroup4 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnInfPersonal = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnInfTarjetas = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnInfGrupos = New Janus.Windows.Ribbon.ButtonCommand()
        Me.RibbonGroup5 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnInfRecintos = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnInfNiveles = New Janus.Windows.Ribbon.ButtonCommand()
        Me.RibbonGroup6 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnInfAutorizaciones = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnInfFichajes = New Janus.Windows.Ribbon.ButtonCommand()
        Me.RibbonGroup7 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnInfVisitas = New Janus.Windows.Ribbon.ButtonCommand()
        Me.RibbonGroup8 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnInfEmergencias = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtUtilidades = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbtBasesDatos = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnRevisarEstructura = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnConvertirSQL = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtUsuarios = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnAdminUsuarios = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtCopiasSeguridad = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnCrearCopia = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnRestaurarCopia = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtAyuda = New Janus.Windows.Ribbon.RibbonTab()
        Me.RibbonGroup1 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnAyuda = New Janus.Windows.Ribbon.ButtonCommand()
        Me.btnAcercaDe = New Janus.Windows.Ribbon.ButtonCommand()
        Me.SeparatorCommand11 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.ContainerControlCommand1 = New Janus.Windows.Ribbon.ContainerControlCommand()
        Me.picAyudaOnline = New System.Windows.Forms.PictureBox()
        Me.btnBuscarActualizaciones = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbtSalir = New Janus.Windows.Ribbon.RibbonTab()
        Me.RibbonGroup2 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.btnSalir = New Janus.Windows.Ribbon.ButtonCommand()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonCommand1 = New Janus.Windows.Ribbon.ButtonCommand()
        Me.RibbonStatusBar1 = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.lblNombreUsuario = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblActivaNombre = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblActivaAño = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblActivaEmpresa = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblDetalle = New Janus.Windows.Ribbon.LabelCommand()
        Me.msPrincipal.SuspendLayout()
        CType(Me.rbPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAyudaOnline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'msPrincipal
        '
        Me.msPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MultiempresaToolStripMenuItem, Me.tsmFicheros, Me.tsmProcesos, Me.tsmInformes, Me.tsmUtilidades, Me.tsmVentana, Me.tsmAyuda, Me.tsmSalir})
        Me.msPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.msPrincipal.Name = "msPrincipal"
        Me.msPrincipal.Size = New System.Drawing.Size(1071, 24)
        Me.msPrincipal.TabIndex = 2
        Me.msPrincipal.Text = "MenuStrip1"
        Me.msPrincipal.Visible = False
        '
        'MultiempresaToolStripMenuItem
        '
        Me.MultiempresaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmActivar, Me.tsmCrear, Me.ToolStripMenuItem1, Me.tsmBorrar, Me.ToolStripMenuItem2, Me.tsmDirectorio, Me.tsmUbicarBaseDatos})
        Me.MultiempresaToolStripMenuItem.Name = "MultiempresaToolStripMenuItem"
        Me.MultiempresaToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.MultiempresaToolStripMenuItem.Text = "Multiempresa"
        '
        'tsmActivar
        '
        Me.tsmActivar.Name = "tsmActivar"
        Me.tsmActivar.Size = New System.Drawing.Size(168, 22)
        Me.tsmActivar.Text = "Activar"
        '
        'tsmCrear
        '
        Me.tsmCrear.Name = "tsmCrear"
        Me.tsmCrear.Size = New System.Drawing.Size(168, 22)
        Me.tsmCrear.Text = "Crear"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(165, 6)
        '
        'tsmBorrar
        '
        Me.tsmBorrar.Name = "tsmBorrar"
        Me.tsmBorrar.Size = New System.Drawing.Size(168, 22)
        Me.tsmBorrar.Text = "Borrar"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(165, 6)
        '
        'tsmDirectorio
        '
        Me.tsmDirectorio.Name = "tsmDirectorio"
        Me.tsmDirectorio.Size = New System.Drawing.Size(168, 22)
        Me.tsmDirectorio.Text = "Directorio"
        '
        'tsmUbicarBaseDatos
        '
        Me.tsmUbicarBaseDatos.Name = "tsmUbicarBaseDatos"
        Me.tsmUbicarBaseDatos.Size = New System.Drawing.Size(168, 22)
        Me.tsmUbicarBaseDatos.Text = "Ubicar Base Datos"
        '
        'tsmFicheros
        '
        Me.tsmFicheros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCalendariosZonas, Me.tsmMenuPersonal, Me.tsmControlAcceso, Me.tsmParametros})
        Me.tsmFicheros.Name = "tsmFicheros"
        Me.tsmFicheros.Size = New System.Drawing.Size(63, 20)
        Me.tsmFicheros.Text = "Ficheros"
        '
        'tsmCalendariosZonas
        '
        Me.tsmCalendariosZonas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmZonasHorarias, Me.tsmCalendarios, Me.tsmGruposAccesos})
        Me.tsmCalendariosZonas.Name = "tsmCalendariosZonas"
        Me.tsmCalendariosZonas.Size = New System.Drawing.Size(179, 22)
        Me.tsmCalendariosZonas.Text = "Calendarios / Zonas"
        '
        'tsmZonasHorarias
        '
        Me.tsmZonasHorarias.Name = "tsmZonasHorarias"
        Me.tsmZonasHorarias.Size = New System.Drawing.Size(153, 22)
        Me.tsmZonasHorarias.Text = "Zonas Horarias"
        '
        'tsmCalendarios
        '
        Me.tsmCalendarios.Name = "tsmCalendarios"
        Me.tsmCalendarios.Size = New System.Drawing.Size(153, 22)
        Me.tsmCalendarios.Text = "Calendarios"
        '
        'tsmGruposAccesos
        '
        Me.tsmGruposAccesos.Name = "tsmGruposAccesos"
        Me.tsmGruposAccesos.Size = New System.Drawing.Size(153, 22)
        Me.tsmGruposAccesos.Text = "Grupos Acceso"
        '
        'tsmMenuPersonal
        '
        Me.tsmMenuPersonal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmGrupos, Me.tsmUsuarios, Me.tsmTarjetas})
        Me.tsmMenuPersonal.Name = "tsmMenuPersonal"
        Me.tsmMenuPersonal.Size = New System.Drawing.Size(179, 22)
        Me.tsmMenuPersonal.Text = "Personal"
        '
        'tsmGrupos
        '
        Me.tsmGrupos.Name = "tsmGrupos"
        Me.tsmGrupos.Size = New System.Drawing.Size(119, 22)
        Me.tsmGrupos.Text = "Grupos"
        '
        'tsmUsuarios
        '
        Me.tsmUsuarios.Name = "tsmUsuarios"
        Me.tsmUsuarios.Size = New System.Drawing.Size(119, 22)
        Me.tsmUsuarios.Text = "Usuarios"
        '
        'tsmTarjetas
        '
        Me.tsmTarjetas.Name = "tsmTarjetas"
        Me.tsmTarjetas.Size = New System.Drawing.Size(119, 22)
        Me.tsmTarjetas.Text = "Tarjetas"
        '
        'tsmControlAcceso
        '
        Me.tsmControlAcceso.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmPuntosDeControl, Me.tsmRecintos, Me.tsmNiveles})
        Me.tsmControlAcceso.Name = "tsmControlAcceso"
        Me.tsmControlAcceso.Size = New System.Drawing.Size(179, 22)
        Me.tsmControlAcceso.Text = "Control Acceso"
        '
        'tsmPuntosDeControl
        '
        Me.tsmPuntosDeControl.Name = "tsmPuntosDeControl"
        Me.tsmPuntosDeControl.Size = New System.Drawing.Size(170, 22)
        Me.tsmPuntosDeControl.Text = "Puntos de Control"
        '
        'tsmRecintos
        '
        Me.tsmRecintos.Name = "tsmRecintos"
        Me.tsmRecintos.Size = New System.Drawing.Size(170, 22)
        Me.tsmRecintos.Text = "Recintos"
        '
        'tsmNiveles
        '
        Me.tsmNiveles.Name = "tsmNiveles"
        Me.tsmNiveles.Size = New System.Drawing.Size(170, 22)
        Me.tsmNiveles.Text = "Niveles"
        '
        'tsmParametros
        '
        Me.tsmParametros.Name = "tsmParametros"
        Me.tsmParametros.Size = New System.Drawing.Size(179, 22)
        Me.tsmParametros.Text = "Parámetros"
        '
        'tsmProcesos
        '
        Me.tsmProcesos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmControlAccesos, Me.tsmSeguimiento, Me.tsmVisorAccesosDiario, Me.tsmControlAforo, Me.tsmLocalizacion})
        Me.tsmProcesos.Name = "tsmProcesos"
        Me.tsmProcesos.Size = New System.Drawing.Size(66, 20)
        Me.tsmProcesos.Text = "Procesos"
        '
        'tsmControlAccesos
        '
        Me.tsmControlAccesos.Name = "tsmControlAccesos"
        Me.tsmControlAccesos.Size = New System.Drawing.Size(180, 22)
        Me.tsmControlAccesos.Text = "Control de Accesos"
        '
        'tsmSeguimiento
        '
        Me.tsmSeguimiento.Name = "tsmSeguimiento"
        Me.tsmSeguimiento.Size = New System.Drawing.Size(180, 22)
        Me.tsmSeguimiento.Text = "Seguimiento"
        '
        'tsmVisorAccesosDiario
        '
        Me.tsmVisorAccesosDiario.Name = "tsmVisorAccesosDiario"
        Me.tsmVisorAccesosDiario.Size = New System.Drawing.Size(180, 22)
        Me.tsmVisorAccesosDiario.Text = "Visor Accesos Diario"
        '
        'tsmControlAforo
        '
        Me.tsmControlAforo.Name = "tsmControlAforo"
        Me.tsmControlAforo.Size = New System.Drawing.Size(180, 22)
        Me.tsmControlAforo.Text = "Control Aforo"
        '
        'tsmLocalizacion
        '
        Me.tsmLocalizacion.Name = "tsmLocalizacion"
        Me.tsmLocalizacion.Size = New System.Drawing.Size(180, 22)
        Me.tsmLocalizacion.Text = "Localizacion"
        '
        'tsmInformes
        '
        Me.tsmInformes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmListadoPersonal, Me.tsmListadoTarjetas, Me.tsmListadoGrupos, Me.tsmListadoRecintos, Me.tsmListadoNiveles, Me.tsmListadoAutorizaciones, Me.tsmListadoFichajes, Me.tsmListadoVisitas, Me.tsmListadoEmergencias})
        Me.tsmInformes.Name = "tsmInformes"
        Me.tsmInformes.Size = New System.Drawing.Size(66, 20)
        Me.tsmInformes.Text = "Informes"
        '
        'tsmListadoPersonal
        '
        Me.tsmListadoPersonal.Name = "tsmListadoPersonal"
        Me.tsmListadoPersonal.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoPersonal.Text = "Personal"
        '
        'tsmListadoTarjetas
        '
        Me.tsmListadoTarjetas.Name = "tsmListadoTarjetas"
        Me.tsmListadoTarjetas.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoTarjetas.Text = "Tarjetas"
        '
        'tsmListadoGrupos
        '
        Me.tsmListadoGrupos.Name = "tsmListadoGrupos"
        Me.tsmListadoGrupos.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoGrupos.Text = "Grupos"
        '
        'tsmListadoRecintos
        '
        Me.tsmListadoRecintos.Name = "tsmListadoRecintos"
        Me.tsmListadoRecintos.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoRecintos.Text = "Recintos"
        '
        'tsmListadoNiveles
        '
        Me.tsmListadoNiveles.Name = "tsmListadoNiveles"
        Me.tsmListadoNiveles.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoNiveles.Text = "Niveles"
        '
        'tsmListadoAutorizaciones
        '
        Me.tsmListadoAutorizaciones.Name = "tsmListadoAutorizaciones"
        Me.tsmListadoAutorizaciones.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoAutorizaciones.Text = "Autorizaciones"
        '
        'tsmListadoFichajes
        '
        Me.tsmListadoFichajes.Name = "tsmListadoFichajes"
        Me.tsmListadoFichajes.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoFichajes.Text = "Fichajes"
        '
        'tsmListadoVisitas
        '
        Me.tsmListadoVisitas.Name = "tsmListadoVisitas"
        Me.tsmListadoVisitas.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoVisitas.Text = "Visitas"
        '
        'tsmListadoEmergencias
        '
        Me.tsmListadoEmergencias.Name = "tsmListadoEmergencias"
        Me.tsmListadoEmergencias.Size = New System.Drawing.Size(152, 22)
        Me.tsmListadoEmergencias.Text = "Emergencias"
        '
        'tsmUtilidades
        '
        Me.tsmUtilidades.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmBasesDatos, Me.tsmTraspasarSQL, Me.tsmUusarios, Me.tsmCrearCopia, Me.tsmRestaurarCopia})
        Me.tsmUtilidades.Name = "tsmUtilidades"
        Me.tsmUtilidades.Size = New System.Drawing.Size(71, 20)
        Me.tsmUtilidades.Text = "Utilidades"
        '
        'tsmBasesDatos
        '
        Me.tsmBasesDatos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRevisarEstructura})
        Me.tsmBasesDatos.Name = "tsmBasesDatos"
        Me.tsmBasesDatos.Size = New System.Drawing.Size(214, 22)
        Me.tsmBasesDatos.Text = "Bases Datos"
        '
        'tsmRevisarEstructura
        '
        Me.tsmRevisarEstructura.Name = "tsmRevisarEstructura"
        Me.tsmRevisarEstructura.Size = New System.Drawing.Size(176, 22)
        Me.tsmRevisarEstructura.Text = "Revisar Estructura..."
        '
        'tsmTraspasarSQL
        '
        Me.tsmTraspasarSQL.Name = "tsmTraspasarSQL"
        Me.tsmTraspasarSQL.Size = New System.Drawing.Size(214, 22)
        Me.tsmTraspasarSQL.Text = "Traspasar a SQL SERVER"
        '
        'tsmUusarios
        '
        Me.tsmUusarios.Name = "tsmUusarios"
        Me.tsmUusarios.Size = New System.Drawing.Size(214, 22)
        Me.tsmUusarios.Text = "Administrador de Usuarios"
        '
        'tsmCrearCopia
        '
        Me.tsmCrearCopia.Name = "tsmCrearCopia"
        Me.tsmCrearCopia.Size = New System.Drawing.Size(214, 22)
        Me.tsmCrearCopia.Text = "Crear Copia"
        '
        'tsmRestaurarCopia
        '
        Me.tsmRestaurarCopia.Name = "tsmRestaurarCopia"
        Me.tsmRestaurarCopia.Size = New System.Drawing.Size(214, 22)
        Me.tsmRestaurarCopia.Text = "Restaurar Copia"
        '
        'tsmVentana
        '
        Me.tsmVentana.Name = "tsmVentana"
        Me.tsmVentana.Size = New System.Drawing.Size(62, 20)
        Me.tsmVentana.Text = "Ventana"
        '
        'tsmAyuda
        '
        Me.tsmAyuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmContenidoIndice, Me.tsmAcercaDe, Me.tsmBuscarActualizaciones})
        Me.tsmAyuda.Name = "tsmAyuda"
        Me.tsmAyuda.Size = New System.Drawing.Size(53, 20)
        Me.tsmAyuda.Text = "Ayuda"
        '
        'tsmContenidoIndice
        '
        Me.tsmContenidoIndice.Name = "tsmContenidoIndice"
        Me.tsmContenidoIndice.Size = New System.Drawing.Size(194, 22)
        Me.tsmContenidoIndice.Text = "Contenido e Índice"
        '
        'tsmAcercaDe
        '
        Me.tsmAcercaDe.Name = "tsmAcercaDe"
        Me.tsmAcercaDe.Size = New System.Drawing.Size(194, 22)
        Me.tsmAcercaDe.Text = "Acerca de"
        '
        'tsmBuscarActualizaciones
        '
        Me.tsmBuscarActualizaciones.Name = "tsmBuscarActualizaciones"
        Me.tsmBuscarActualizaciones.Size = New System.Drawing.Size(194, 22)
        Me.tsmBuscarActualizaciones.Text = "Buscar Actualizaciones"
        '
        'tsmSalir
        '
        Me.tsmSalir.Name = "tsmSalir"
        Me.tsmSalir.Size = New System.Drawing.Size(41, 20)
        Me.tsmSalir.Text = "Salir"
        '
        'rbBarraEstado
        '
        Me.rbBarraEstado.ImageSize = New System.Drawing.Size(16, 16)
        Me.rbBarraEstado.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.lblUsuario, Me.SeparatorCommand2, Me.SeparatorCommand1, Me.SeparatorCommand3, Me.SeparatorCommand4, Me.lblMoneda, Me.SeparatorCommand5, Me.lblMensaje, Me.SeparatorCommand6, Me.lblConexion, Me.SeparatorCommand7, Me.lblVersion})
        Me.rbBarraEstado.Location = New System.Drawing.Point(0, 123)
        Me.rbBarraEstado.Name = "rbBarraEstado"
        Me.rbBarraEstado.Office2007CustomColor = System.Drawing.Color.Empty
        Me.rbBarraEstado.ShowToolTips = False
        Me.rbBarraEstado.Size = New System.Drawing.Size(991, 23)
        Me.rbBarraEstado.SuperTipComponent.AutoPopDelay = 2000
        Me.rbBarraEstado.SuperTipComponent.ImageList = Nothing
        Me.rbBarraEstado.TabIndex = 6
        Me.rbBarraEstado.Text = "RibbonStatusBar1"
        Me.rbBarraEstado.UseCompatibleTextRendering = False
        '
        'lblUsuario
        '
        Me.lblUsuario.Key = "LabelCommand1"
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.SuperTipSettings.ImageListProvider = Me.lblUsuario
        Me.lblUsuario.Text = ""
        Me.lblUsuario.Visible = False
        '
        'SeparatorCommand2
        '
        Me.SeparatorCommand2.Key = "SeparatorCommand2"
        Me.SeparatorCommand2.Name = "SeparatorCommand2"
        '
        'SeparatorCommand1
        '
        Me.SeparatorCommand1.Key = "SeparatorCommand1"
        Me.SeparatorCommand1.Name = "SeparatorCommand1"
        '
        'SeparatorCommand3
        '
        Me.SeparatorCommand3.Key = "SeparatorCommand3"
        Me.SeparatorCommand3.Name = "SeparatorCommand3"
        '
        'SeparatorCommand4
        '
        Me.SeparatorCommand4.Key = "SeparatorCommand4"
        Me.SeparatorCommand4.Name = "SeparatorCommand4"
        '
        'lblMoneda
        '
        Me.lblMoneda.Key = "LabelCommand1"
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.SuperTipSettings.ImageListProvider = Me.lblMoneda
        Me.lblMoneda.Text = ""
        '
        'SeparatorCommand5
        '
        Me.SeparatorCommand5.Key = "SeparatorCommand5"
        Me.SeparatorCommand5.Name = "SeparatorCommand5"
        '
        'lblMensaje
        '
        Me.lblMensaje.Key = "LabelCommand1"
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.SuperTipSettings.ImageListProvider = Me.lblMensaje
        Me.lblMensaje.Text = ""
        '
        'SeparatorCommand6
        '
        Me.SeparatorCommand6.Key = "SeparatorCommand6"
        Me.SeparatorCommand6.Name = "SeparatorCommand6"
        '
        'lblConexion
        '
        Me.lblConexion.Key = "LabelCommand1"
        Me.lblConexion.Name = "lblConexion"
        Me.lblConexion.SuperTipSettings.ImageListProvider = Me.lblConexion
        Me.lblConexion.Text = ""
        '
        'SeparatorCommand7
        '
        Me.SeparatorCommand7.Key = "SeparatorCommand7"
        Me.SeparatorCommand7.Name = "SeparatorCommand7"
        '
        'lblVersion
        '
        Me.lblVersion.Key = "LabelCommand1"
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.SuperTipSettings.ImageListProvider = Me.lblVersion
        Me.lblVersion.Text = ""
        '
        'rbPrincipal
        '
        Me.rbPrincipal.AllowMerge = False
        Me.rbPrincipal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rbPrincipal.BuiltInTextsData = resources.GetString("rbPrincipal.BuiltInTextsData")
        Me.rbPrincipal.ControlBoxMenu.LeftCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcMenuMultiempresa, Me.rbopcMenuFicheros, Me.rbopcMenuProcesos, Me.rbopcMenuInformes, Me.rbopcMenuUtilidades, Me.rbopcMenuAyuda, Me.rbopcMenuSalir})
        Me.rbPrincipal.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.rbPrincipal.ControlBoxMenu
        Me.rbPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.rbPrincipal.Name = "rbPrincipal"
        Me.rbPrincipal.Size = New System.Drawing.Size(1283, 146)
        Me.rbPrincipal.SuperTipComponent.AutoPopDelay = 2000
        Me.rbPrincipal.SuperTipComponent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPrincipal.SuperTipComponent.ImageList = Nothing
        Me.rbPrincipal.TabIndex = 8
        Me.rbPrincipal.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rbtMultiempresa, Me.rbtFicheros, Me.rbtProcesos, Me.rbtInformes, Me.rbtUtilidades, Me.rbtAyuda, Me.rbtSalir})
        '
        'rbopcMenuMultiempresa
        '
        Me.rbopcMenuMultiempresa.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcActivar, Me.rbopcCrear, Me.SeparatorCommand8, Me.rbopcBorrar, Me.rbopcDirectorio, Me.rbopcUbicar})
        Me.rbopcMenuMultiempresa.Image = CType(resources.GetObject("rbopcMenuMultiempresa.Image"), System.Drawing.Image)
        Me.rbopcMenuMultiempresa.Key = "DropDownCommand1"
        Me.rbopcMenuMultiempresa.Name = "rbopcMenuMultiempresa"
        Me.rbopcMenuMultiempresa.SuperTipSettings.ImageListProvider = Me.rbopcMenuMultiempresa
        Me.rbopcMenuMultiempresa.Text = "Multiempresa"
        '
        'rbopcActivar
        '
        Me.rbopcActivar.Image = CType(resources.GetObject("rbopcActivar.Image"), System.Drawing.Image)
        Me.rbopcActivar.Key = "DropDownCommand2"
        Me.rbopcActivar.Name = "rbopcActivar"
        Me.rbopcActivar.SuperTipSettings.ImageListProvider = Me.rbopcActivar
        Me.rbopcActivar.Text = "Activar"
        '
        'rbopcCrear
        '
        Me.rbopcCrear.Image = CType(resources.GetObject("rbopcCrear.Image"), System.Drawing.Image)
        Me.rbopcCrear.Key = "DropDownCommand3"
        Me.rbopcCrear.Name = "rbopcCrear"
        Me.rbopcCrear.SuperTipSettings.ImageListProvider = Me.rbopcCrear
        Me.rbopcCrear.Text = "Crear"
        '
        'SeparatorCommand8
        '
        Me.SeparatorCommand8.Key = "SeparatorCommand8"
        Me.SeparatorCommand8.Name = "SeparatorCommand8"
        '
        'rbopcBorrar
        '
        Me.rbopcBorrar.Image = CType(resources.GetObject("rbopcBorrar.Image"), System.Drawing.Image)
        Me.rbopcBorrar.Key = "DropDownCommand4"
        Me.rbopcBorrar.Name = "rbopcBorrar"
        Me.rbopcBorrar.SuperTipSettings.ImageListProvider = Me.rbopcBorrar
        Me.rbopcBorrar.Text = "Borrar"
        '
        'rbopcDirectorio
        '
        Me.rbopcDirectorio.Image = CType(resources.GetObject("rbopcDirectorio.Image"), System.Drawing.Image)
        Me.rbopcDirectorio.Key = "DropDownCommand5"
        Me.rbopcDirectorio.Name = "rbopcDirectorio"
        Me.rbopcDirectorio.SuperTipSettings.ImageListProvider = Me.rbopcDirectorio
        Me.rbopcDirectorio.Text = "Directorio"
        '
        'rbopcUbicar
        '
        Me.rbopcUbicar.Image = CType(resources.GetObject("rbopcUbicar.Image"), System.Drawing.Image)
        Me.rbopcUbicar.Key = "DropDownCommand6"
        Me.rbopcUbicar.Name = "rbopcUbicar"
        Me.rbopcUbicar.SuperTipSettings.ImageListProvider = Me.rbopcUbicar
        Me.rbopcUbicar.Text = "Ubicar Base de Datos"
        '
        'rbopcMenuFicheros
        '
        Me.rbopcMenuFicheros.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcParametros, Me.rbopcMenuSincronizacion, Me.rbopcMenuCalendariosZonas, Me.rbopcMenuPersonal, Me.rbopcMenuControlAccesos, Me.rbopcMotivosVisitas})
        Me.rbopcMenuFicheros.Image = CType(resources.GetObject("rbopcMenuFicheros.Image"), System.Drawing.Image)
        Me.rbopcMenuFicheros.Key = "DropDownCommand1"
        Me.rbopcMenuFicheros.Name = "rbopcMenuFicheros"
        Me.rbopcMenuFicheros.SuperTipSettings.ImageListProvider = Me.rbopcMenuFicheros
        Me.rbopcMenuFicheros.Text = "Ficheros"
        '
        'rbopcParametros
        '
        Me.rbopcParametros.Image = CType(resources.GetObject("rbopcParametros.Image"), System.Drawing.Image)
        Me.rbopcParametros.Key = "DropDownCommand1"
        Me.rbopcParametros.Name = "rbopcParametros"
        Me.rbopcParametros.SuperTipSettings.ImageListProvider = Me.rbopcParametros
        Me.rbopcParametros.Text = "Parámetros"
        '
        'rbopcMenuSincronizacion
        '
        Me.rbopcMenuSincronizacion.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcCentros, Me.rbopcPersonalCentros})
        Me.rbopcMenuSincronizacion.Image = CType(resources.GetObject("rbopcMenuSincronizacion.Image"), System.Drawing.Image)
        Me.rbopcMenuSincronizacion.Key = "DropDownCommand1"
        Me.rbopcMenuSincronizacion.Name = "rbopcMenuSincronizacion"
        Me.rbopcMenuSincronizacion.SuperTipSettings.ImageListProvider = Me.rbopcMenuSincronizacion
        Me.rbopcMenuSincronizacion.Text = "Sincronizacion"
        '
        'rbopcCentros
        '
        Me.rbopcCentros.Image = CType(resources.GetObject("rbopcCentros.Image"), System.Drawing.Image)
        Me.rbopcCentros.Key = "DropDownCommand1"
        Me.rbopcCentros.Name = "rbopcCentros"
        Me.rbopcCentros.SuperTipSettings.ImageListProvider = Me.rbopcCentros
        Me.rbopcCentros.Text = "Centros"
        '
        'rbopcPersonalCentros
        '
        Me.rbopcPersonalCentros.Image = CType(resources.GetObject("rbopcPersonalCentros.Image"), System.Drawing.Image)
        Me.rbopcPersonalCentros.Key = "DropDownCommand2"
        Me.rbopcPersonalCentros.Name = "rbopcPersonalCentros"
        Me.rbopcPersonalCentros.SuperTipSettings.ImageListProvider = Me.rbopcPersonalCentros
        Me.rbopcPersonalCentros.Text = "Personal Centros"
        '
        'rbopcMenuCalendariosZonas
        '
        Me.rbopcMenuCalendariosZonas.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcZonas, Me.rbopcCalendarios, Me.rbopcGruposAcceso})
        Me.rbopcMenuCalendariosZonas.Image = CType(resources.GetObject("rbopcMenuCalendariosZonas.Image"), System.Drawing.Image)
        Me.rbopcMenuCalendariosZonas.Key = "DropDownCommand7"
        Me.rbopcMenuCalendariosZonas.Name = "rbopcMenuCalendariosZonas"
        Me.rbopcMenuCalendariosZonas.SuperTipSettings.ImageListProvider = Me.rbopcMenuCalendariosZonas
        Me.rbopcMenuCalendariosZonas.Text = "Calendarios / Zonas"
        '
        'rbopcZonas
        '
        Me.rbopcZonas.Image = CType(resources.GetObject("rbopcZonas.Image"), System.Drawing.Image)
        Me.rbopcZonas.Key = "DropDownCommand8"
        Me.rbopcZonas.Name = "rbopcZonas"
        Me.rbopcZonas.SuperTipSettings.ImageListProvider = Me.rbopcZonas
        Me.rbopcZonas.Text = "Zonas Horarias"
        '
        'rbopcCalendarios
        '
        Me.rbopcCalendarios.Image = CType(resources.GetObject("rbopcCalendarios.Image"), System.Drawing.Image)
        Me.rbopcCalendarios.Key = "DropDownCommand9"
        Me.rbopcCalendarios.Name = "rbopcCalendarios"
        Me.rbopcCalendarios.SuperTipSettings.ImageListProvider = Me.rbopcCalendarios
        Me.rbopcCalendarios.Text = "Calendarios"
        '
        'rbopcGruposAcceso
        '
        Me.rbopcGruposAcceso.Image = CType(resources.GetObject("rbopcGruposAcceso.Image"), System.Drawing.Image)
        Me.rbopcGruposAcceso.Key = "GruposAcceso"
        Me.rbopcGruposAcceso.Name = "rbopcGruposAcceso"
        Me.rbopcGruposAcceso.SuperTipSettings.ImageListProvider = Me.rbopcGruposAcceso
        Me.rbopcGruposAcceso.Text = "Grupos Acceso"
        '
        'rbopcMenuPersonal
        '
        Me.rbopcMenuPersonal.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcGrupos, Me.rbopcUsuarios, Me.rbopcTarjetas})
        Me.rbopcMenuPersonal.Image = CType(resources.GetObject("rbopcMenuPersonal.Image"), System.Drawing.Image)
        Me.rbopcMenuPersonal.Key = "DropDownCommand11"
        Me.rbopcMenuPersonal.Name = "rbopcMenuPersonal"
        Me.rbopcMenuPersonal.SuperTipSettings.ImageListProvider = Me.rbopcMenuPersonal
        Me.rbopcMenuPersonal.Text = "Personal"
        '
        'rbopcGrupos
        '
        Me.rbopcGrupos.Image = CType(resources.GetObject("rbopcGrupos.Image"), System.Drawing.Image)
        Me.rbopcGrupos.Key = "DropDownCommand12"
        Me.rbopcGrupos.Name = "rbopcGrupos"
        Me.rbopcGrupos.SuperTipSettings.ImageListProvider = Me.rbopcGrupos
        Me.rbopcGrupos.Text = "Grupos"
        '
        'rbopcUsuarios
        '
        Me.rbopcUsuarios.Image = CType(resources.GetObject("rbopcUsuarios.Image"), System.Drawing.Image)
        Me.rbopcUsuarios.Key = "DropDownCommand13"
        Me.rbopcUsuarios.Name = "rbopcUsuarios"
        Me.rbopcUsuarios.SuperTipSettings.ImageListProvider = Me.rbopcUsuarios
        Me.rbopcUsuarios.Text = "Usuarios"
        '
        'rbopcTarjetas
        '
        Me.rbopcTarjetas.Image = CType(resources.GetObject("rbopcTarjetas.Image"), System.Drawing.Image)
        Me.rbopcTarjetas.Key = "DropDownCommand14"
        Me.rbopcTarjetas.Name = "rbopcTarjetas"
        Me.rbopcTarjetas.SuperTipSettings.ImageListProvider = Me.rbopcTarjetas
        Me.rbopcTarjetas.Text = "Tarjetas"
        '
        'rbopcMenuControlAccesos
        '
        Me.rbopcMenuControlAccesos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcPuntosControl, Me.rbopcRecintos, Me.rbopcNiveles})
        Me.rbopcMenuControlAccesos.Image = CType(resources.GetObject("rbopcMenuControlAccesos.Image"), System.Drawing.Image)
        Me.rbopcMenuControlAccesos.Key = "DropDownCommand15"
        Me.rbopcMenuControlAccesos.Name = "rbopcMenuControlAccesos"
        Me.rbopcMenuControlAccesos.SuperTipSettings.ImageListProvider = Me.rbopcMenuControlAccesos
        Me.rbopcMenuControlAccesos.Text = "Control Accesos"
        '
        'rbopcPuntosControl
        '
        Me.rbopcPuntosControl.Image = CType(resources.GetObject("rbopcPuntosControl.Image"), System.Drawing.Image)
        Me.rbopcPuntosControl.Key = "DropDownCommand16"
        Me.rbopcPuntosControl.Name = "rbopcPuntosControl"
        Me.rbopcPuntosControl.SuperTipSettings.ImageListProvider = Me.rbopcPuntosControl
        Me.rbopcPuntosControl.Text = "Puntos de Control"
        '
        'rbopcRecintos
        '
        Me.rbopcRecintos.Image = CType(resources.GetObject("rbopcRecintos.Image"), System.Drawing.Image)
        Me.rbopcRecintos.Key = "DropDownCommand17"
        Me.rbopcRecintos.Name = "rbopcRecintos"
        Me.rbopcRecintos.SuperTipSettings.ImageListProvider = Me.rbopcRecintos
        Me.rbopcRecintos.Text = "Recintos"
        '
        'rbopcNiveles
        '
        Me.rbopcNiveles.Image = CType(resources.GetObject("rbopcNiveles.Image"), System.Drawing.Image)
        Me.rbopcNiveles.Key = "DropDownCommand18"
        Me.rbopcNiveles.Name = "rbopcNiveles"
        Me.rbopcNiveles.SuperTipSettings.ImageListProvider = Me.rbopcNiveles
        Me.rbopcNiveles.Text = "Niveles"
        '
        'rbopcMotivosVisitas
        '
        Me.rbopcMotivosVisitas.Image = CType(resources.GetObject("rbopcMotivosVisitas.Image"), System.Drawing.Image)
        Me.rbopcMotivosVisitas.Key = "DropDownCommand1"
        Me.rbopcMotivosVisitas.Name = "rbopcMotivosVisitas"
        Me.rbopcMotivosVisitas.SuperTipSettings.ImageListProvider = Me.rbopcMotivosVisitas
        Me.rbopcMotivosVisitas.Text = "Motivos Vista"
        '
        'rbopcMenuProcesos
        '
        Me.rbopcMenuProcesos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcAccesos, Me.rbopcSeguimiento, Me.rbopcVisorAccesosDiario, Me.rbopcControlAforo, Me.rbopcLocalizacion, Me.rbopcVisitas})
        Me.rbopcMenuProcesos.Image = CType(resources.GetObject("rbopcMenuProcesos.Image"), System.Drawing.Image)
        Me.rbopcMenuProcesos.Key = "DropDownCommand2"
        Me.rbopcMenuProcesos.Name = "rbopcMenuProcesos"
        Me.rbopcMenuProcesos.SuperTipSettings.ImageListProvider = Me.rbopcMenuProcesos
        Me.rbopcMenuProcesos.Text = "Procesos"
        '
        'rbopcAccesos
        '
        Me.rbopcAccesos.Image = CType(resources.GetObject("rbopcAccesos.Image"), System.Drawing.Image)
        Me.rbopcAccesos.Key = "Accesos"
        Me.rbopcAccesos.Name = "rbopcAccesos"
        Me.rbopcAccesos.SuperTipSettings.ImageListProvider = Me.rbopcAccesos
        Me.rbopcAccesos.Text = "Control Accesos"
        '
        'rbopcSeguimiento
        '
        Me.rbopcSeguimiento.Image = CType(resources.GetObject("rbopcSeguimiento.Image"), System.Drawing.Image)
        Me.rbopcSeguimiento.Key = "DropDownCommand1"
        Me.rbopcSeguimiento.Name = "rbopcSeguimiento"
        Me.rbopcSeguimiento.SuperTipSettings.ImageListProvider = Me.rbopcSeguimiento
        Me.rbopcSeguimiento.Text = "Seguimiento"
        '
        'rbopcVisorAccesosDiario
        '
        Me.rbopcVisorAccesosDiario.Image = CType(resources.GetObject("rbopcVisorAccesosDiario.Image"), System.Drawing.Image)
        Me.rbopcVisorAccesosDiario.Key = "DropDownCommand1"
        Me.rbopcVisorAccesosDiario.Name = "rbopcVisorAccesosDiario"
        Me.rbopcVisorAccesosDiario.SuperTipSettings.ImageListProvider = Me.rbopcVisorAccesosDiario
        Me.rbopcVisorAccesosDiario.Text = "Visor Accesos Diario"
        '
        'rbopcControlAforo
        '
        Me.rbopcControlAforo.Image = CType(resources.GetObject("rbopcControlAforo.Image"), System.Drawing.Image)
        Me.rbopcControlAforo.Key = "DropDownCommand1"
        Me.rbopcControlAforo.Name = "rbopcControlAforo"
        Me.rbopcControlAforo.SuperTipSettings.ImageListProvider = Me.rbopcControlAforo
        Me.rbopcControlAforo.Text = "Control Aforo"
        '
        'rbopcLocalizacion
        '
        Me.rbopcLocalizacion.Image = CType(resources.GetObject("rbopcLocalizacion.Image"), System.Drawing.Image)
        Me.rbopcLocalizacion.Key = "DropDownCommand1"
        Me.rbopcLocalizacion.Name = "rbopcLocalizacion"
        Me.rbopcLocalizacion.SuperTipSettings.ImageListProvider = Me.rbopcLocalizacion
        Me.rbopcLocalizacion.Text = "Localización"
        '
        'rbopcVisitas
        '
        Me.rbopcVisitas.Image = CType(resources.GetObject("rbopcVisitas.Image"), System.Drawing.Image)
        Me.rbopcVisitas.Key = "DropDownCommand1"
        Me.rbopcVisitas.Name = "rbopcVisitas"
        Me.rbopcVisitas.SuperTipSettings.ImageListProvider = Me.rbopcVisitas
        Me.rbopcVisitas.Text = "Registro de Visitas"
        '
        'rbopcMenuInformes
        '
        Me.rbopcMenuInformes.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcInfPersonal, Me.rbopcInfTarjetas, Me.rbopcInfGrupos, Me.rbopcInfRecintos, Me.rbopcInfNiveles, Me.rbopcInfAutorizaciones, Me.rbopcInfFichajes, Me.rbopcInfVisitas, Me.rbopcInfEmergencias})
        Me.rbopcMenuInformes.Image = CType(resources.GetObject("rbopcMenuInformes.Image"), System.Drawing.Image)
        Me.rbopcMenuInformes.Key = "DropDownCommand3"
        Me.rbopcMenuInformes.Name = "rbopcMenuInformes"
        Me.rbopcMenuInformes.SuperTipSettings.ImageListProvider = Me.rbopcMenuInformes
        Me.rbopcMenuInformes.Text = "Informes"
        '
        'rbopcInfPersonal
        '
        Me.rbopcInfPersonal.Image = CType(resources.GetObject("rbopcInfPersonal.Image"), System.Drawing.Image)
        Me.rbopcInfPersonal.Key = "DropDownCommand1"
        Me.rbopcInfPersonal.Name = "rbopcInfPersonal"
        Me.rbopcInfPersonal.SuperTipSettings.ImageListProvider = Me.rbopcInfPersonal
        Me.rbopcInfPersonal.Text = "Listado Personal"
        '
        'rbopcInfTarjetas
        '
        Me.rbopcInfTarjetas.Image = CType(resources.GetObject("rbopcInfTarjetas.Image"), System.Drawing.Image)
        Me.rbopcInfTarjetas.Key = "DropDownCommand2"
        Me.rbopcInfTarjetas.Name = "rbopcInfTarjetas"
        Me.rbopcInfTarjetas.SuperTipSettings.ImageListProvider = Me.rbopcInfTarjetas
        Me.rbopcInfTarjetas.Text = "Listado Tarjetas"
        '
        'rbopcInfGrupos
        '
        Me.rbopcInfGrupos.Image = CType(resources.GetObject("rbopcInfGrupos.Image"), System.Drawing.Image)
        Me.rbopcInfGrupos.Key = "DropDownCommand3"
        Me.rbopcInfGrupos.Name = "rbopcInfGrupos"
        Me.rbopcInfGrupos.SuperTipSettings.ImageListProvider = Me.rbopcInfGrupos
        Me.rbopcInfGrupos.Text = "Listado Grupos"
        '
        'rbopcInfRecintos
        '
        Me.rbopcInfRecintos.Image = CType(resources.GetObject("rbopcInfRecintos.Image"), System.Drawing.Image)
        Me.rbopcInfRecintos.Key = "DropDownCommand5"
        Me.rbopcInfRecintos.Name = "rbopcInfRecintos"
        Me.rbopcInfRecintos.SuperTipSettings.ImageListProvider = Me.rbopcInfRecintos
        Me.rbopcInfRecintos.Text = "Listado Recintos"
        '
        'rbopcInfNiveles
        '
        Me.rbopcInfNiveles.Image = CType(resources.GetObject("rbopcInfNiveles.Image"), System.Drawing.Image)
        Me.rbopcInfNiveles.Key = "DropDownCommand6"
        Me.rbopcInfNiveles.Name = "rbopcInfNiveles"
        Me.rbopcInfNiveles.SuperTipSettings.ImageListProvider = Me.rbopcInfNiveles
        Me.rbopcInfNiveles.Text = "Listado Niveles"
        '
        'rbopcInfAutorizaciones
        '
        Me.rbopcInfAutorizaciones.Image = CType(resources.GetObject("rbopcInfAutorizaciones.Image"), System.Drawing.Image)
        Me.rbopcInfAutorizaciones.Key = "DropDownCommand7"
        Me.rbopcInfAutorizaciones.Name = "rbopcInfAutorizaciones"
        Me.rbopcInfAutorizaciones.SuperTipSettings.ImageListProvider = Me.rbopcInfAutorizaciones
        Me.rbopcInfAutorizaciones.Text = "Listado Autorizaciones"
        '
        'rbopcInfFichajes
        '
        Me.rbopcInfFichajes.Image = CType(resources.GetObject("rbopcInfFichajes.Image"), System.Drawing.Image)
        Me.rbopcInfFichajes.Key = "DropDownCommand8"
        Me.rbopcInfFichajes.Name = "rbopcInfFichajes"
        Me.rbopcInfFichajes.SuperTipSettings.ImageListProvider = Me.rbopcInfFichajes
        Me.rbopcInfFichajes.Text = "Listado Fichajes"
        '
        'rbopcInfVisitas
        '
        Me.rbopcInfVisitas.Image = CType(resources.GetObject("rbopcInfVisitas.Image"), System.Drawing.Image)
        Me.rbopcInfVisitas.Key = "DropDownCommand1"
        Me.rbopcInfVisitas.Name = "rbopcInfVisitas"
        Me.rbopcInfVisitas.SuperTipSettings.ImageListProvider = Me.rbopcInfVisitas
        Me.rbopcInfVisitas.Text = "Listado Visitas"
        '
        'rbopcInfEmergencias
        '
        Me.rbopcInfEmergencias.Image = CType(resources.GetObject("rbopcInfEmergencias.Image"), System.Drawing.Image)
        Me.rbopcInfEmergencias.Key = "DropDownCommand1"
        Me.rbopcInfEmergencias.Name = "rbopcInfEmergencias"
        Me.rbopcInfEmergencias.SuperTipSettings.ImageListProvider = Me.rbopcInfEmergencias
        Me.rbopcInfEmergencias.Text = "Emergencias"
        '
        'rbopcMenuUtilidades
        '
        Me.rbopcMenuUtilidades.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcMenuBaseDatos, Me.rbopcAdminUsuarios, Me.rbopcCrearCopia, Me.rbopcRestaurarCopia})
        Me.rbopcMenuUtilidades.Image = CType(resources.GetObject("rbopcMenuUtilidades.Image"), System.Drawing.Image)
        Me.rbopcMenuUtilidades.Key = "DropDownCommand4"
        Me.rbopcMenuUtilidades.Name = "rbopcMenuUtilidades"
        Me.rbopcMenuUtilidades.SuperTipSettings.ImageListProvider = Me.rbopcMenuUtilidades
        Me.rbopcMenuUtilidades.Text = "Utilidades"
        '
        'rbopcMenuBaseDatos
        '
        Me.rbopcMenuBaseDatos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcRevisarEstructura, Me.rbopcConvertirSqlServer})
        Me.rbopcMenuBaseDatos.Image = CType(resources.GetObject("rbopcMenuBaseDatos.Image"), System.Drawing.Image)
        Me.rbopcMenuBaseDatos.Key = "DropDownCommand2"
        Me.rbopcMenuBaseDatos.Name = "rbopcMenuBaseDatos"
        Me.rbopcMenuBaseDatos.SuperTipSettings.ImageListProvider = Me.rbopcMenuBaseDatos
        Me.rbopcMenuBaseDatos.Text = "Bases Datos"
        '
        'rbopcRevisarEstructura
        '
        Me.rbopcRevisarEstructura.Image = CType(resources.GetObject("rbopcRevisarEstructura.Image"), System.Drawing.Image)
        Me.rbopcRevisarEstructura.Key = "DropDownCommand3"
        Me.rbopcRevisarEstructura.Name = "rbopcRevisarEstructura"
        Me.rbopcRevisarEstructura.SuperTipSettings.ImageListProvider = Me.rbopcRevisarEstructura
        Me.rbopcRevisarEstructura.Text = "Revisar Estructura"
        '
        'rbopcConvertirSqlServer
        '
        Me.rbopcConvertirSqlServer.Image = CType(resources.GetObject("rbopcConvertirSqlServer.Image"), System.Drawing.Image)
        Me.rbopcConvertirSqlServer.Key = "DropDownCommand1"
        Me.rbopcConvertirSqlServer.Name = "rbopcConvertirSqlServer"
        Me.rbopcConvertirSqlServer.SuperTipSettings.ImageListProvider = Me.rbopcConvertirSqlServer
        Me.rbopcConvertirSqlServer.Text = "Traspasar a Sql Server"
        '
        'rbopcAdminUsuarios
        '
        Me.rbopcAdminUsuarios.Image = CType(resources.GetObject("rbopcAdminUsuarios.Image"), System.Drawing.Image)
        Me.rbopcAdminUsuarios.Key = "DropDownCommand5"
        Me.rbopcAdminUsuarios.Name = "rbopcAdminUsuarios"
        Me.rbopcAdminUsuarios.SuperTipSettings.ImageListProvider = Me.rbopcAdminUsuarios
        Me.rbopcAdminUsuarios.Text = "Administrador de Usuarios"
        '
        'rbopcCrearCopia
        '
        Me.rbopcCrearCopia.Image = CType(resources.GetObject("rbopcCrearCopia.Image"), System.Drawing.Image)
        Me.rbopcCrearCopia.Key = "DropDownCommand1"
        Me.rbopcCrearCopia.Name = "rbopcCrearCopia"
        Me.rbopcCrearCopia.SuperTipSettings.ImageListProvider = Me.rbopcCrearCopia
        Me.rbopcCrearCopia.Text = "Crear Copia"
        '
        'rbopcRestaurarCopia
        '
        Me.rbopcRestaurarCopia.Image = CType(resources.GetObject("rbopcRestaurarCopia.Image"), System.Drawing.Image)
        Me.rbopcRestaurarCopia.Key = "DropDownCommand2"
        Me.rbopcRestaurarCopia.Name = "rbopcRestaurarCopia"
        Me.rbopcRestaurarCopia.SuperTipSettings.ImageListProvider = Me.rbopcRestaurarCopia
        Me.rbopcRestaurarCopia.Text = "Restaurar Copia"
        '
        'rbopcMenuAyuda
        '
        Me.rbopcMenuAyuda.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rbopcIndice, Me.rbopcAcercaDe, Me.rbopcBuscarActualizaciones})
        Me.rbopcMenuAyuda.Image = CType(resources.GetObject("rbopcMenuAyuda.Image"), System.Drawing.Image)
        Me.rbopcMenuAyuda.Key = "DropDownCommand6"
        Me.rbopcMenuAyuda.Name = "rbopcMenuAyuda"
        Me.rbopcMenuAyuda.SuperTipSettings.ImageListProvider = Me.rbopcMenuAyuda
        Me.rbopcMenuAyuda.Text = "Ayuda"
        '
        'rbopcIndice
        '
        Me.rbopcIndice.Image = CType(resources.GetObject("rbopcIndice.Image"), System.Drawing.Image)
        Me.rbopcIndice.Key = "Indice"
        Me.rbopcIndice.Name = "rbopcIndice"
        Me.rbopcIndice.SuperTipSettings.ImageListProvider = Me.rbopcIndice
        Me.rbopcIndice.Text = "Contenido e Índice"
        '
        'rbopcAcercaDe
        '
        Me.rbopcAcercaDe.Image = CType(resources.GetObject("rbopcAcercaDe.Image"), System.Drawing.Image)
        Me.rbopcAcercaDe.Key = "AcercaDe"
        Me.rbopcAcercaDe.Name = "rbopcAcercaDe"
        Me.rbopcAcercaDe.SuperTipSettings.ImageListProvider = Me.rbopcAcercaDe
        Me.rbopcAcercaDe.Text = "Acerca De"
        '
        'rbopcBuscarActualizaciones
        '
        Me.rbopcBuscarActualizaciones.Image = CType(resources.GetObject("rbopcBuscarActualizaciones.Image"), System.Drawing.Image)
        Me.rbopcBuscarActualizaciones.Key = "DropDownCommand1"
        Me.rbopcBuscarActualizaciones.Name = "rbopcBuscarActualizaciones"
        Me.rbopcBuscarActualizaciones.SuperTipSettings.ImageListProvider = Me.rbopcBuscarActualizaciones
        Me.rbopcBuscarActualizaciones.Text = "Buscar Actualizaciones"
        '
        'rbopcMenuSalir
        '
        Me.rbopcMenuSalir.Image = CType(resources.GetObject("rbopcMenuSalir.Image"), System.Drawing.Image)
        Me.rbopcMenuSalir.Key = "Salir"
        Me.rbopcMenuSalir.Name = "rbopcMenuSalir"
        Me.rbopcMenuSalir.SuperTipSettings.ImageListProvider = Me.rbopcMenuSalir
        Me.rbopcMenuSalir.Text = "Salir"
        '
        'rbtMultiempresa
        '
        Me.rbtMultiempresa.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbgMultiempresa})
        Me.rbtMultiempresa.Image = CType(resources.GetObject("rbtMultiempresa.Image"), System.Drawing.Image)
        Me.rbtMultiempresa.Key = "Multiempresa"
        Me.rbtMultiempresa.Name = "rbtMultiempresa"
        Me.rbtMultiempresa.Text = "Multiempresa"
        '
        'rbgMultiempresa
        '
        Me.rbgMultiempresa.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnActivar, Me.btnCrear, Me.SeparatorCommand9, Me.btnBorrar, Me.SeparatorCommand10, Me.btnDirectorio, Me.btnUbicarDatos})
        Me.rbgMultiempresa.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgMultiempresa
        Me.rbgMultiempresa.Key = "Empresas"
        Me.rbgMultiempresa.Name = "rbgMultiempresa"
        Me.rbgMultiempresa.SuperTipSettings.ImageListProvider = Me.rbgMultiempresa
        Me.rbgMultiempresa.Text = "Opciones Empresas"
        '
        'btnActivar
        '
        Me.btnActivar.Image = CType(resources.GetObject("btnActivar.Image"), System.Drawing.Image)
        Me.btnActivar.Key = "Activar"
        Me.btnActivar.Name = "btnActivar"
        Me.btnActivar.SuperTipSettings.ImageListProvider = Me.btnActivar
        Me.btnActivar.Text = "Activar"
        '
        'btnCrear
        '
        Me.btnCrear.Image = CType(resources.GetObject("btnCrear.Image"), System.Drawing.Image)
        Me.btnCrear.Key = "Crear"
        Me.btnCrear.Name = "btnCrear"
        Me.btnCrear.SuperTipSettings.ImageListProvider = Me.btnCrear
        Me.btnCrear.Text = "Crear"
        '
        'SeparatorCommand9
        '
        Me.SeparatorCommand9.Key = "SeparatorCommand9"
        Me.SeparatorCommand9.Name = "SeparatorCommand9"
        '
        'btnBorrar
        '
        Me.btnBorrar.Image = CType(resources.GetObject("btnBorrar.Image"), System.Drawing.Image)
        Me.btnBorrar.Key = "Borrar"
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.SuperTipSettings.ImageListProvider = Me.btnBorrar
        Me.btnBorrar.Text = "Borrar"
        '
        'SeparatorCommand10
        '
        Me.SeparatorCommand10.Key = "SeparatorCommand10"
        Me.SeparatorCommand10.Name = "SeparatorCommand10"
        '
        'btnDirectorio
        '
        Me.btnDirectorio.Image = CType(resources.GetObject("btnDirectorio.Image"), System.Drawing.Image)
        Me.btnDirectorio.Key = "Directorio"
        Me.btnDirectorio.Name = "btnDirectorio"
        Me.btnDirectorio.SuperTipSettings.ImageListProvider = Me.btnDirectorio
        Me.btnDirectorio.Text = "Directorio"
        '
        'btnUbicarDatos
        '
        Me.btnUbicarDatos.Image = CType(resources.GetObject("btnUbicarDatos.Image"), System.Drawing.Image)
        Me.btnUbicarDatos.Key = "UbicarDatos"
        Me.btnUbicarDatos.Name = "btnUbicarDatos"
        Me.btnUbicarDatos.SuperTipSettings.ImageListProvider = Me.btnUbicarDatos
        Me.btnUbicarDatos.Text = "Ubicar Base de Datos"
        '
        'rbtFicheros
        '
        Me.rbtFicheros.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.RibbonGroup3, Me.RibbonGroup9, Me.rbgZonasCalendarios, Me.rbgPersonal, Me.rbgZonasControl, Me.rbgFicherosVisitas})
        Me.rbtFicheros.Image = CType(resources.GetObject("rbtFicheros.Image"), System.Drawing.Image)
        Me.rbtFicheros.Key = "Ficheros"
        Me.rbtFicheros.Name = "rbtFicheros"
        Me.rbtFicheros.Text = "Ficheros"
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnParametros})
        Me.RibbonGroup3.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup3
        Me.RibbonGroup3.Key = "Configuracion"
        Me.RibbonGroup3.Name = "RibbonGroup3"
        Me.RibbonGroup3.SuperTipSettings.ImageListProvider = Me.RibbonGroup3
        Me.RibbonGroup3.Text = "Configuración"
        '
        'btnParametros
        '
        Me.btnParametros.Image = CType(resources.GetObject("btnParametros.Image"), System.Drawing.Image)
        Me.btnParametros.Key = "ButtonCommand1"
        Me.btnParametros.Name = "btnParametros"
        Me.btnParametros.SuperTipSettings.ImageListProvider = Me.btnParametros
        Me.btnParametros.Text = "Parametros"
        '
        'RibbonGroup9
        '
        Me.RibbonGroup9.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnCentros, Me.btnPersonalCentros})
        Me.RibbonGroup9.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup9
        Me.RibbonGroup9.Key = "RibbonGroup9"
        Me.RibbonGroup9.Name = "RibbonGroup9"
        Me.RibbonGroup9.SuperTipSettings.ImageListProvider = Me.RibbonGroup9
        Me.RibbonGroup9.Text = "Sincronización"
        '
        'btnCentros
        '
        Me.btnCentros.Image = CType(resources.GetObject("btnCentros.Image"), System.Drawing.Image)
        Me.btnCentros.Key = "Centros"
        Me.btnCentros.Name = "btnCentros"
        Me.btnCentros.SuperTipSettings.ImageListProvider = Me.btnCentros
        Me.btnCentros.Text = "Centros"
        '
        'btnPersonalCentros
        '
        Me.btnPersonalCentros.Image = CType(resources.GetObject("btnPersonalCentros.Image"), System.Drawing.Image)
        Me.btnPersonalCentros.Key = "PersonalCentros"
        Me.btnPersonalCentros.Name = "btnPersonalCentros"
        Me.btnPersonalCentros.SuperTipSettings.ImageListProvider = Me.btnPersonalCentros
        Me.btnPersonalCentros.Text = "Personal Centros"
        '
        'rbgZonasCalendarios
        '
        Me.rbgZonasCalendarios.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnZonasHorarias, Me.btnCalendarios, Me.btnGruposAcceso})
        Me.rbgZonasCalendarios.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgZonasCalendarios
        Me.rbgZonasCalendarios.Key = "ZonasCalendarios"
        Me.rbgZonasCalendarios.Name = "rbgZonasCalendarios"
        Me.rbgZonasCalendarios.SuperTipSettings.ImageListProvider = Me.rbgZonasCalendarios
        Me.rbgZonasCalendarios.Text = "Zonas / Calendarios"
        Me.rbgZonasCalendarios.Visible = False
        '
        'btnZonasHorarias
        '
        Me.btnZonasHorarias.Image = CType(resources.GetObject("btnZonasHorarias.Image"), System.Drawing.Image)
        Me.btnZonasHorarias.Key = "ZonasHorarias"
        Me.btnZonasHorarias.Name = "btnZonasHorarias"
        Me.btnZonasHorarias.SuperTipSettings.ImageListProvider = Me.btnZonasHorarias
        Me.btnZonasHorarias.Text = "Zonas Horarias"
        '
        'btnCalendarios
        '
        Me.btnCalendarios.Image = CType(resources.GetObject("btnCalendarios.Image"), System.Drawing.Image)
        Me.btnCalendarios.Key = "Calendarios"
        Me.btnCalendarios.Name = "btnCalendarios"
        Me.btnCalendarios.SuperTipSettings.ImageListProvider = Me.btnCalendarios
        Me.btnCalendarios.Text = "Calendarios"
        '
        'btnGruposAcceso
        '
        Me.btnGruposAcceso.Image = CType(resources.GetObject("btnGruposAcceso.Image"), System.Drawing.Image)
        Me.btnGruposAcceso.Key = "GruposAcceso"
        Me.btnGruposAcceso.Name = "btnGruposAcceso"
        Me.btnGruposAcceso.SuperTipSettings.ImageListProvider = Me.btnGruposAcceso
        Me.btnGruposAcceso.Text = "Grupos Acceso"
        '
        'rbgPersonal
        '
        Me.rbgPersonal.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnGruposPersonal, Me.btnPersonal, Me.btnTarjetas})
        Me.rbgPersonal.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgPersonal
        Me.rbgPersonal.Key = "Personal"
        Me.rbgPersonal.Name = "rbgPersonal"
        Me.rbgPersonal.SuperTipSettings.ImageListProvider = Me.rbgPersonal
        Me.rbgPersonal.Text = "Usuarios"
        '
        'btnGruposPersonal
        '
        Me.btnGruposPersonal.Image = CType(resources.GetObject("btnGruposPersonal.Image"), System.Drawing.Image)
        Me.btnGruposPersonal.Key = "GruposPersonal"
        Me.btnGruposPersonal.Name = "btnGruposPersonal"
        Me.btnGruposPersonal.SuperTipSettings.ImageListProvider = Me.btnGruposPersonal
        Me.btnGruposPersonal.Text = "Grupos"
        '
        'btnPersonal
        '
        Me.btnPersonal.Image = CType(resources.GetObject("btnPersonal.Image"), System.Drawing.Image)
        Me.btnPersonal.Key = "Usuarios"
        Me.btnPersonal.Name = "btnPersonal"
        Me.btnPersonal.SuperTipSettings.ImageListProvider = Me.btnPersonal
        Me.btnPersonal.Text = "Usuarios"
        '
        'btnTarjetas
        '
        Me.btnTarjetas.Image = CType(resources.GetObject("btnTarjetas.Image"), System.Drawing.Image)
        Me.btnTarjetas.Key = "Tarjetas"
        Me.btnTarjetas.Name = "btnTarjetas"
        Me.btnTarjetas.SuperTipSettings.ImageListProvider = Me.btnTarjetas
        Me.btnTarjetas.Text = "Dispositivos Identificación"
        '
        'rbgZonasControl
        '
        Me.rbgZonasControl.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnPuntosControl, Me.btnRecintos, Me.btnNiveles})
        Me.rbgZonasControl.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgZonasControl
        Me.rbgZonasControl.Key = "ZonasControl"
        Me.rbgZonasControl.Name = "rbgZonasControl"
        Me.rbgZonasControl.SuperTipSettings.ImageListProvider = Me.rbgZonasControl
        Me.rbgZonasControl.Text = "Zonas de Control"
        '
        'btnPuntosControl
        '
        Me.btnPuntosControl.Image = CType(resources.GetObject("btnPuntosControl.Image"), System.Drawing.Image)
        Me.btnPuntosControl.Key = "PuntosControl"
        Me.btnPuntosControl.Name = "btnPuntosControl"
        Me.btnPuntosControl.SuperTipSettings.ImageListProvider = Me.btnPuntosControl
        Me.btnPuntosControl.Text = "Puntos de Control"
        '
        'btnRecintos
        '
        Me.btnRecintos.Image = CType(resources.GetObject("btnRecintos.Image"), System.Drawing.Image)
        Me.btnRecintos.Key = "Recintos"
        Me.btnRecintos.Name = "btnRecintos"
        Me.btnRecintos.SuperTipSettings.ImageListProvider = Me.btnRecintos
        Me.btnRecintos.Text = "Recintos"
        '
        'btnNiveles
        '
        Me.btnNiveles.Image = CType(resources.GetObject("btnNiveles.Image"), System.Drawing.Image)
        Me.btnNiveles.Key = "Niveles"
        Me.btnNiveles.Name = "btnNiveles"
        Me.btnNiveles.SuperTipSettings.ImageListProvider = Me.btnNiveles
        Me.btnNiveles.Text = "Niveles"
        '
        'rbgFicherosVisitas
        '
        Me.rbgFicherosVisitas.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnMotivosVisita})
        Me.rbgFicherosVisitas.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgFicherosVisitas
        Me.rbgFicherosVisitas.Key = "RibbonGroup10"
        Me.rbgFicherosVisitas.Name = "rbgFicherosVisitas"
        Me.rbgFicherosVisitas.SuperTipSettings.ImageListProvider = Me.rbgFicherosVisitas
        Me.rbgFicherosVisitas.Text = "Visitas"
        '
        'btnMotivosVisita
        '
        Me.btnMotivosVisita.Image = CType(resources.GetObject("btnMotivosVisita.Image"), System.Drawing.Image)
        Me.btnMotivosVisita.Key = "ButtonCommand2"
        Me.btnMotivosVisita.Name = "btnMotivosVisita"
        Me.btnMotivosVisita.SuperTipSettings.ImageListProvider = Me.btnMotivosVisita
        Me.btnMotivosVisita.Text = "Motivos Visita"
        '
        'rbtProcesos
        '
        Me.rbtProcesos.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbgAccesos, Me.rbgVisitas})
        Me.rbtProcesos.Image = CType(resources.GetObject("rbtProcesos.Image"), System.Drawing.Image)
        Me.rbtProcesos.Key = "Procesos"
        Me.rbtProcesos.Name = "rbtProcesos"
        Me.rbtProcesos.Text = "Procesos"
        '
        'rbgAccesos
        '
        Me.rbgAccesos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnRegAccesos, Me.btnSeguimiento, Me.btnVisorAccesosDiarios, Me.btnControlAforo, Me.btnLocalizacion})
        Me.rbgAccesos.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgAccesos
        Me.rbgAccesos.Key = "Accesos"
        Me.rbgAccesos.Name = "rbgAccesos"
        Me.rbgAccesos.SuperTipSettings.ImageListProvider = Me.rbgAccesos
        Me.rbgAccesos.Text = "Accesos"
        '
        'btnRegAccesos
        '
        Me.btnRegAccesos.Image = CType(resources.GetObject("btnRegAccesos.Image"), System.Drawing.Image)
        Me.btnRegAccesos.Key = "RegAccesos"
        Me.btnRegAccesos.Name = "btnRegAccesos"
        Me.btnRegAccesos.SuperTipSettings.ImageListProvider = Me.btnRegAccesos
        Me.btnRegAccesos.Text = "Registro de Accesos"
        '
        'btnSeguimiento
        '
        Me.btnSeguimiento.Image = CType(resources.GetObject("btnSeguimiento.Image"), System.Drawing.Image)
        Me.btnSeguimiento.Key = "ButtonCommand1"
        Me.btnSeguimiento.Name = "btnSeguimiento"
        Me.btnSeguimiento.SuperTipSettings.ImageListProvider = Me.btnSeguimiento
        Me.btnSeguimiento.Text = "Seguimiento"
        '
        'btnVisorAccesosDiarios
        '
        Me.btnVisorAccesosDiarios.Image = CType(resources.GetObject("btnVisorAccesosDiarios.Image"), System.Drawing.Image)
        Me.btnVisorAccesosDiarios.Key = "ButtonCommand1"
        Me.btnVisorAccesosDiarios.Name = "btnVisorAccesosDiarios"
        Me.btnVisorAccesosDiarios.SuperTipSettings.ImageListProvider = Me.btnVisorAccesosDiarios
        Me.btnVisorAccesosDiarios.Text = "Visor Accesos Diario"
        '
        'btnControlAforo
        '
        Me.btnControlAforo.Image = CType(resources.GetObject("btnControlAforo.Image"), System.Drawing.Image)
        Me.btnControlAforo.Key = "ButtonCommand1"
        Me.btnControlAforo.Name = "btnControlAforo"
        Me.btnControlAforo.SuperTipSettings.ImageListProvider = Me.btnControlAforo
        Me.btnControlAforo.Text = "Control Aforo"
        '
        'btnLocalizacion
        '
        Me.btnLocalizacion.Image = CType(resources.GetObject("btnLocalizacion.Image"), System.Drawing.Image)
        Me.btnLocalizacion.Key = "ButtonCommand1"
        Me.btnLocalizacion.Name = "btnLocalizacion"
        Me.btnLocalizacion.SuperTipSettings.ImageListProvider = Me.btnLocalizacion
        Me.btnLocalizacion.Text = "Localización"
        '
        'rbgVisitas
        '
        Me.rbgVisitas.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnVisitas})
        Me.rbgVisitas.DialogButtonSuperTipSettings.ImageListProvider = Me.rbgVisitas
        Me.rbgVisitas.Key = "RibbonGroup7"
        Me.rbgVisitas.Name = "rbgVisitas"
        Me.rbgVisitas.SuperTipSettings.ImageListProvider = Me.rbgVisitas
        Me.rbgVisitas.Text = "Visitas"
        '
        'btnVisitas
        '
        Me.btnVisitas.Image = CType(resources.GetObject("btnVisitas.Image"), System.Drawing.Image)
        Me.btnVisitas.Key = "ButtonCommand2"
        Me.btnVisitas.Name = "btnVisitas"
        Me.btnVisitas.SuperTipSettings.ImageListProvider = Me.btnVisitas
        Me.btnVisitas.Text = "Registro de Visitas"
        '
        'rbtInformes
        '
        Me.rbtInformes.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.RibbonGroup4, Me.RibbonGroup5, Me.RibbonGroup6, Me.RibbonGroup7, Me.RibbonGroup8})
        Me.rbtInformes.Image = CType(resources.GetObject("rbtInformes.Image"), System.Drawing.Image)
        Me.rbtInformes.Key = "Informes"
        Me.rbtInformes.Name = "rbtInformes"
        Me.rbtInformes.Text = "Informes"
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnInfPersonal, Me.btnInfTarjetas, Me.btnInfGrupos})
        Me.RibbonGroup4.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup4
        Me.RibbonGroup4.Key = "RibbonGroup4"
        Me.RibbonGroup4.Name = "RibbonGroup4"
        Me.RibbonGroup4.SuperTipSettings.ImageListProvider = Me.RibbonGroup4
        Me.RibbonGroup4.Text = "Usuarios"
        '
        'btnInfPersonal
        '
        Me.btnInfPersonal.Image = CType(resources.GetObject("btnInfPersonal.Image"), System.Drawing.Image)
        Me.btnInfPersonal.Key = "ButtonCommand1"
        Me.btnInfPersonal.Name = "btnInfPersonal"
        Me.btnInfPersonal.SuperTipSettings.ImageListProvider = Me.btnInfPersonal
        Me.btnInfPersonal.Text = "Listado Personal"
        '
        'btnInfTarjetas
        '
        Me.btnInfTarjetas.Image = CType(resources.GetObject("btnInfTarjetas.Image"), System.Drawing.Image)
        Me.btnInfTarjetas.Key = "ButtonCommand2"
        Me.btnInfTarjetas.Name = "btnInfTarjetas"
        Me.btnInfTarjetas.SuperTipSettings.ImageListProvider = Me.btnInfTarjetas
        Me.btnInfTarjetas.Text = "Listado Disp. ID"
        '
        'btnInfGrupos
        '
        Me.btnInfGrupos.Image = CType(resources.GetObject("btnInfGrupos.Image"), System.Drawing.Image)
        Me.btnInfGrupos.Key = "ButtonCommand3"
        Me.btnInfGrupos.Name = "btnInfGrupos"
        Me.btnInfGrupos.SuperTipSettings.ImageListProvider = Me.btnInfGrupos
        Me.btnInfGrupos.Text = "Listado Grupos"
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnInfRecintos, Me.btnInfNiveles})
        Me.RibbonGroup5.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup5
        Me.RibbonGroup5.Key = "RibbonGroup5"
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.SuperTipSettings.ImageListProvider = Me.RibbonGroup5
        Me.RibbonGroup5.Text = "Zonas de Control"
        '
        'btnInfRecintos
        '
        Me.btnInfRecintos.Image = CType(resources.GetObject("btnInfRecintos.Image"), System.Drawing.Image)
        Me.btnInfRecintos.Key = "ButtonCommand5"
        Me.btnInfRecintos.Name = "btnInfRecintos"
        Me.btnInfRecintos.SuperTipSettings.ImageListProvider = Me.btnInfRecintos
        Me.btnInfRecintos.Text = "Listado Recintos"
        '
        'btnInfNiveles
        '
        Me.btnInfNiveles.Image = CType(resources.GetObject("btnInfNiveles.Image"), System.Drawing.Image)
        Me.btnInfNiveles.Key = "ButtonCommand6"
        Me.btnInfNiveles.Name = "btnInfNiveles"
        Me.btnInfNiveles.SuperTipSettings.ImageListProvider = Me.btnInfNiveles
        Me.btnInfNiveles.Text = "Listado Niveles"
        '
        'RibbonGroup6
        '
        Me.RibbonGroup6.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnInfAutorizaciones, Me.btnInfFichajes})
        Me.RibbonGroup6.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup6
        Me.RibbonGroup6.Key = "RibbonGroup6"
        Me.RibbonGroup6.Name = "RibbonGroup6"
        Me.RibbonGroup6.SuperTipSettings.ImageListProvider = Me.RibbonGroup6
        Me.RibbonGroup6.Text = "Accesos"
        '
        'btnInfAutorizaciones
        '
        Me.btnInfAutorizaciones.Image = CType(resources.GetObject("btnInfAutorizaciones.Image"), System.Drawing.Image)
        Me.btnInfAutorizaciones.Key = "ButtonCommand7"
        Me.btnInfAutorizaciones.Name = "btnInfAutorizaciones"
        Me.btnInfAutorizaciones.SuperTipSettings.ImageListProvider = Me.btnInfAutorizaciones
        Me.btnInfAutorizaciones.Text = "Listado Autorizaciones"
        '
        'btnInfFichajes
        '
        Me.btnInfFichajes.Image = CType(resources.GetObject("btnInfFichajes.Image"), System.Drawing.Image)
        Me.btnInfFichajes.Key = "ButtonCommand8"
        Me.btnInfFichajes.Name = "btnInfFichajes"
        Me.btnInfFichajes.SuperTipSettings.ImageListProvider = Me.btnInfFichajes
        Me.btnInfFichajes.Text = "Listado Fichajes"
        '
        'RibbonGroup7
        '
        Me.RibbonGroup7.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnInfVisitas})
        Me.RibbonGroup7.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup7
        Me.RibbonGroup7.Key = "RibbonGroup7"
        Me.RibbonGroup7.Name = "RibbonGroup7"
        Me.RibbonGroup7.SuperTipSettings.ImageListProvider = Me.RibbonGroup7
        Me.RibbonGroup7.Text = "Visitas"
        '
        'btnInfVisitas
        '
        Me.btnInfVisitas.Image = CType(resources.GetObject("btnInfVisitas.Image"), System.Drawing.Image)
        Me.btnInfVisitas.Key = "ButtonCommand2"
        Me.btnInfVisitas.Name = "btnInfVisitas"
        Me.btnInfVisitas.SuperTipSettings.ImageListProvider = Me.btnInfVisitas
        Me.btnInfVisitas.Text = "Listado Visitas"
        '
        'RibbonGroup8
        '
        Me.RibbonGroup8.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnInfEmergencias})
        Me.RibbonGroup8.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup8
        Me.RibbonGroup8.Key = "RibbonGroup8"
        Me.RibbonGroup8.Name = "RibbonGroup8"
        Me.RibbonGroup8.SuperTipSettings.ImageListProvider = Me.RibbonGroup8
        Me.RibbonGroup8.Text = "Emergencias"
        '
        'btnInfEmergencias
        '
        Me.btnInfEmergencias.Image = CType(resources.GetObject("btnInfEmergencias.Image"), System.Drawing.Image)
        Me.btnInfEmergencias.Key = "ButtonCommand2"
        Me.btnInfEmergencias.Name = "btnInfEmergencias"
        Me.btnInfEmergencias.SuperTipSettings.ImageListProvider = Me.btnInfEmergencias
        Me.btnInfEmergencias.Text = "Listado Emergencias"
        '
        'rbtUtilidades
        '
        Me.rbtUtilidades.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbtBasesDatos, Me.rbtUsuarios, Me.rbtCopiasSeguridad})
        Me.rbtUtilidades.Image = CType(resources.GetObject("rbtUtilidades.Image"), System.Drawing.Image)
        Me.rbtUtilidades.Key = "Utilidades"
        Me.rbtUtilidades.Name = "rbtUtilidades"
        Me.rbtUtilidades.Text = "Utilidades"
        '
        'rbtBasesDatos
        '
        Me.rbtBasesDatos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnRevisarEstructura, Me.btnConvertirSQL})
        Me.rbtBasesDatos.DialogButtonSuperTipSettings.ImageListProvider = Me.rbtBasesDatos
        Me.rbtBasesDatos.Key = "BasesDatos"
        Me.rbtBasesDatos.Name = "rbtBasesDatos"
        Me.rbtBasesDatos.SuperTipSettings.ImageListProvider = Me.rbtBasesDatos
        Me.rbtBasesDatos.Text = "Bases de Datos"
        '
        'btnRevisarEstructura
        '
        Me.btnRevisarEstructura.Image = CType(resources.GetObject("btnRevisarEstructura.Image"), System.Drawing.Image)
        Me.btnRevisarEstructura.Key = "RevisarEstructura"
        Me.btnRevisarEstructura.Name = "btnRevisarEstructura"
        Me.btnRevisarEstructura.SuperTipSettings.ImageListProvider = Me.btnRevisarEstructura
        Me.btnRevisarEstructura.Text = "Revisar Estructura"
        '
        'btnConvertirSQL
        '
        Me.btnConvertirSQL.Image = CType(resources.GetObject("btnConvertirSQL.Image"), System.Drawing.Image)
        Me.btnConvertirSQL.Key = "ButtonCommand1"
        Me.btnConvertirSQL.Name = "btnConvertirSQL"
        Me.btnConvertirSQL.SuperTipSettings.ImageListProvider = Me.btnConvertirSQL
        Me.btnConvertirSQL.Text = "Traspasar a SQL SERVER"
        '
        'rbtUsuarios
        '
        Me.rbtUsuarios.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnAdminUsuarios})
        Me.rbtUsuarios.DialogButtonSuperTipSettings.ImageListProvider = Me.rbtUsuarios
        Me.rbtUsuarios.Key = "Usuarios"
        Me.rbtUsuarios.Name = "rbtUsuarios"
        Me.rbtUsuarios.SuperTipSettings.ImageListProvider = Me.rbtUsuarios
        Me.rbtUsuarios.Text = "Usuarios"
        '
        'btnAdminUsuarios
        '
        Me.btnAdminUsuarios.Image = CType(resources.GetObject("btnAdminUsuarios.Image"), System.Drawing.Image)
        Me.btnAdminUsuarios.Key = "AdminUsuarios"
        Me.btnAdminUsuarios.Name = "btnAdminUsuarios"
        Me.btnAdminUsuarios.SuperTipSettings.ImageListProvider = Me.btnAdminUsuarios
        Me.btnAdminUsuarios.Text = "Administrador de Usuarios"
        '
        'rbtCopiasSeguridad
        '
        Me.rbtCopiasSeguridad.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnCrearCopia, Me.btnRestaurarCopia})
        Me.rbtCopiasSeguridad.DialogButtonSuperTipSettings.ImageListProvider = Me.rbtCopiasSeguridad
        Me.rbtCopiasSeguridad.Key = "RibbonGroup7"
        Me.rbtCopiasSeguridad.Name = "rbtCopiasSeguridad"
        Me.rbtCopiasSeguridad.SuperTipSettings.ImageListProvider = Me.rbtCopiasSeguridad
        Me.rbtCopiasSeguridad.Text = "Copias de Seguridad"
        '
        'btnCrearCopia
        '
        Me.btnCrearCopia.Image = CType(resources.GetObject("btnCrearCopia.Image"), System.Drawing.Image)
        Me.btnCrearCopia.Key = "ButtonCommand2"
        Me.btnCrearCopia.Name = "btnCrearCopia"
        Me.btnCrearCopia.SuperTipSettings.ImageListProvider = Me.btnCrearCopia
        Me.btnCrearCopia.Text = "Crear Copia"
        '
        'btnRestaurarCopia
        '
        Me.btnRestaurarCopia.Image = CType(resources.GetObject("btnRestaurarCopia.Image"), System.Drawing.Image)
        Me.btnRestaurarCopia.Key = "ButtonCommand2"
        Me.btnRestaurarCopia.Name = "btnRestaurarCopia"
        Me.btnRestaurarCopia.SuperTipSettings.ImageListProvider = Me.btnRestaurarCopia
        Me.btnRestaurarCopia.Text = "Restaurar Copia"
        '
        'rbtAyuda
        '
        Me.rbtAyuda.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.RibbonGroup1})
        Me.rbtAyuda.Image = CType(resources.GetObject("rbtAyuda.Image"), System.Drawing.Image)
        Me.rbtAyuda.Key = "Ayuda"
        Me.rbtAyuda.Name = "rbtAyuda"
        Me.rbtAyuda.Text = "Ayuda"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnAyuda, Me.btnAcercaDe, Me.SeparatorCommand11, Me.ContainerControlCommand1, Me.btnBuscarActualizaciones})
        Me.RibbonGroup1.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup1
        Me.RibbonGroup1.Key = "RibbonGroup1"
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.SuperTipSettings.ImageListProvider = Me.RibbonGroup1
        Me.RibbonGroup1.Text = "Opciones de Ayuda y Licencia"
        '
        'btnAyuda
        '
        Me.btnAyuda.Image = CType(resources.GetObject("btnAyuda.Image"), System.Drawing.Image)
        Me.btnAyuda.Key = "ButtonCommand1"
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.SuperTipSettings.ImageListProvider = Me.btnAyuda
        Me.btnAyuda.Text = "Contenido e Índice"
        '
        'btnAcercaDe
        '
        Me.btnAcercaDe.Image = CType(resources.GetObject("btnAcercaDe.Image"), System.Drawing.Image)
        Me.btnAcercaDe.Key = "ButtonCommand1"
        Me.btnAcercaDe.Name = "btnAcercaDe"
        Me.btnAcercaDe.SuperTipSettings.ImageListProvider = Me.btnAcercaDe
        Me.btnAcercaDe.Text = "Acerca De ..."
        '
        'SeparatorCommand11
        '
        Me.SeparatorCommand11.Key = "SeparatorCommand11"
        Me.SeparatorCommand11.Name = "SeparatorCommand11"
        '
        'ContainerControlCommand1
        '
        Me.ContainerControlCommand1.Control = Me.picAyudaOnline
        Me.ContainerControlCommand1.ControlWidth = 150
        Me.ContainerControlCommand1.Key = "ContainerControlCommand1"
        Me.ContainerControlCommand1.Name = "ContainerControlCommand1"
        Me.ContainerControlCommand1.SuperTipSettings.ImageListProvider = Me.ContainerControlCommand1
        Me.ContainerControlCommand1.Text = ""
        '
        'picAyudaOnline
        '
        Me.picAyudaOnline.Image = My.Resources.Resources.AyudaOnLine
        Me.picAyudaOnline.Location = New System.Drawing.Point(120, 59)
        Me.picAyudaOnline.Name = "picAyudaOnline"
        Me.picAyudaOnline.Size = New System.Drawing.Size(150, 62)
        Me.picAyudaOnline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAyudaOnline.TabIndex = 10
        Me.picAyudaOnline.TabStop = False
        '
        'btnBuscarActualizaciones
        '
        Me.btnBuscarActualizaciones.Image = CType(resources.GetObject("btnBuscarActualizaciones.Image"), System.Drawing.Image)
        Me.btnBuscarActualizaciones.Key = "ButtonCommand2"
        Me.btnBuscarActualizaciones.Name = "btnBuscarActualizaciones"
        Me.btnBuscarActualizaciones.SuperTipSettings.ImageListProvider = Me.btnBuscarActualizaciones
        Me.btnBuscarActualizaciones.Text = "Buscar Actualizaciones"
        '
        'rbtSalir
        '
        Me.rbtSalir.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.RibbonGroup2})
        Me.rbtSalir.Key = "Salir"
        Me.rbtSalir.Name = "rbtSalir"
        Me.rbtSalir.Text = "Salir"
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.btnSalir})
        Me.RibbonGroup2.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup2
        Me.RibbonGroup2.Key = "RibbonGroup2"
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.SuperTipSettings.ImageListProvider = Me.RibbonGroup2
        '
        'btnSalir
        '
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Key = "ButtonCommand1"
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.SuperTipSettings.ImageListProvider = Me.btnSalir
        Me.btnSalir.Text = "Salir"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 50)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.reservas_online
        Me.PictureBox2.Location = New System.Drawing.Point(120, 59)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 50)
        Me.PictureBox2.TabIndex = 10
        Me.PictureBox2.TabStop = False
        '
        'ButtonCommand1
        '
        Me.ButtonCommand1.Key = "ButtonCommand1"
        Me.ButtonCommand1.Name = "ButtonCommand1"
        Me.ButtonCommand1.SuperTipSettings.ImageListProvider = Me.ButtonCommand1
        Me.ButtonCommand1.Text = "ButtonCommand1"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ImageSize = New System.Drawing.Size(16, 16)
        Me.RibbonStatusBar1.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.lblNombreUsuario, Me.lblActivaNombre, Me.lblActivaAño, Me.lblActivaEmpresa, Me.lblDetalle})
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 982)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Office2007CustomColor = System.Drawing.Color.Empty
        Me.RibbonStatusBar1.ShowToolTips = False
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1283, 23)
        Me.RibbonStatusBar1.SuperTipComponent.AutoPopDelay = 2000
        Me.RibbonStatusBar1.SuperTipComponent.ImageList = Nothing
        Me.RibbonStatusBar1.TabIndex = 10
        Me.RibbonStatusBar1.Text = "RibbonStatusBar1"
        Me.RibbonStatusBar1.UseCompatibleTextRendering = False
        '
        'lblNombreUsuario
        '
        Me.lblNombreUsuario.Key = "LabelCommand1"
        Me.lblNombreUsuario.Name = "lblNombreUsuario"
        Me.lblNombreUsuario.SuperTipSettings.ImageListProvider = Me.lblNombreUsuario
        Me.lblNombreUsuario.Text = ""
        '
        'lblActivaNombre
        '
        Me.lblActivaNombre.Key = "LabelCommand1"
        Me.lblActivaNombre.Name = "lblActivaNombre"
        Me.lblActivaNombre.SuperTipSettings.ImageListProvider = Me.lblActivaNombre
        Me.lblActivaNombre.Text = ""
        '
        'lblActivaAño
        '
        Me.lblActivaAño.Key = "LabelCommand1"
        Me.lblActivaAño.Name = "lblActivaAño"
        Me.lblActivaAño.SuperTipSettings.ImageListProvider = Me.lblActivaAño
        Me.lblActivaAño.Text = ""
        '
        'lblActivaEmpresa
        '
        Me.lblActivaEmpresa.Key = "LabelCommand1"
        Me.lblActivaEmpresa.Name = "lblActivaEmpresa"
        Me.lblActivaEmpresa.SuperTipSettings.ImageListProvider = Me.lblActivaEmpresa
        Me.lblActivaEmpresa.Text = ""
        '
        'lblDetalle
        '
        Me.lblDetalle.Key = "LabelCommand1"
        Me.lblDetalle.Name = "lblDetalle"
        Me.lblDetalle.SuperTipSettings.ImageListProvider = Me.lblDetalle
        Me.lblDetalle.Text = ""
        '
        'frmInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.FondoAM
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1283, 1005)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.rbPrincipal)
        Me.Controls.Add(Me.msPrincipal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmInicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "AM-ACCESOS \\ SOFTWARE CONTROL DE ACCESOS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.msPrincipal.ResumeLayout(False)
        Me.msPrincipal.PerformLayout()
        CType(Me.rbPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAyudaOnline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
