Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CategoryExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim CategoryExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim CategoryExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim CategoryExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim CategoryExplorerBarGroup6 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim jgVisor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim JanusColorScheme7 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim JanusColorScheme8 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim JanusColorScheme9 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.ExplorerBarContainerControl3 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.txtCodigoBarras = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.ExplorerBarContainerControl1 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.jgVisor = New Janus.Windows.GridEX.GridEX()
        Me.vsmPerfil = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.ExplorerBarContainerControl2 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.btnSalidaManual = New Janus.Windows.EditControls.UIButton()
        Me.btnEntradaManual = New Janus.Windows.EditControls.UIButton()
        Me.btnSeguimiento = New Janus.Windows.EditControls.UIButton()
        Me.btnActualizarTarjetas = New Janus.Windows.EditControls.UIButton()
        Me.btnSalir = New Janus.Windows.EditControls.UIButton()
        Me.btnConfiguracion = New Janus.Windows.EditControls.UIButton()
        Me.btnDesconectar = New Janus.Windows.EditControls.UIButton()
        Me.btnConectar = New Janus.Windows.EditControls.UIButton()
        Me.ExplorerBarContainerControl4 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.ExplorerBarContainerControl5 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.fgEstadisticasConexion = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgEstadisticasAcceso = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.niTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmMostrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbBarraEstado = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.lblBaseDatos = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblSSB = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblPuertoEscucha = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblTX485 = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblTX485TNET = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblNR = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblCB = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblSyleTia2 = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblAST3 = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblSporttia = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblControlPresencia = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblEstado = New Janus.Windows.Ribbon.LabelCommand()
        Me.ebAccesos = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ilAccesos = New System.Windows.Forms.ImageList(Me.components)
        Me.jstAyuda = New Janus.Windows.Common.JanusSuperTip(Me.components)
        Me.ExplorerBarContainerControl3.SuspendLayout()
        Me.ExplorerBarContainerControl1.SuspendLayout()
        CType(Me.jgVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl2.SuspendLayout()
        Me.ExplorerBarContainerControl5.SuspendLayout()
        CType(Me.fgEstadisticasConexion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgEstadisticasAcceso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.ebAccesos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ebAccesos.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExplorerBarContainerControl3
        '
        Me.ExplorerBarContainerControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBarContainerControl3.Controls.Add(Me.txtCodigoBarras)
        Me.ExplorerBarContainerControl3.Location = New System.Drawing.Point(8, 31)
        Me.ExplorerBarContainerControl3.Name = "ExplorerBarContainerControl3"
        Me.ExplorerBarContainerControl3.Size = New System.Drawing.Size(1009, 41)
        Me.ExplorerBarContainerControl3.TabIndex = 5
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBarras.Location = New System.Drawing.Point(6, 2)
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        Me.txtCodigoBarras.Size = New System.Drawing.Size(1009, 38)
        Me.txtCodigoBarras.TabIndex = 0
        Me.txtCodigoBarras.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'ExplorerBarContainerControl1
        '
        Me.ExplorerBarContainerControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBarContainerControl1.Controls.Add(Me.jgVisor)
        Me.ExplorerBarContainerControl1.Location = New System.Drawing.Point(8, 107)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        Me.ExplorerBarContainerControl1.Size = New System.Drawing.Size(1009, 656)
        Me.ExplorerBarContainerControl1.TabIndex = 2
        '
        'jgVisor
        '
        Me.jgVisor.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jgVisor.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.jgVisor.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><GroupByBoxInfo>Arra" & _
            "stre una columna del listado para agrupar los datos</GroupByBoxInfo></Localizabl" & _
            "eData>"
        jgVisor_DesignTimeLayout.LayoutString = resources.GetString("jgVisor_DesignTimeLayout.LayoutString")
        Me.jgVisor.DesignTimeLayout = jgVisor_DesignTimeLayout
        Me.jgVisor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jgVisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.jgVisor.Location = New System.Drawing.Point(0, 0)
        Me.jgVisor.Name = "jgVisor"
        Me.jgVisor.Size = New System.Drawing.Size(1009, 656)
        Me.jgVisor.TabIndex = 1
        Me.jgVisor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.jgVisor.VisualStyleManager = Me.vsmPerfil
        '
        'vsmPerfil
        '
        JanusColorScheme7.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme7.Name = "OFFICE2007"
        JanusColorScheme7.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme7.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        JanusColorScheme8.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme8.Name = "OFFICE2003"
        JanusColorScheme8.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme9.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme9.Name = "VS2005"
        JanusColorScheme9.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme9.VisualStyle = Janus.Windows.Common.VisualStyle.VS2005
        Me.vsmPerfil.ColorSchemes.Add(JanusColorScheme7)
        Me.vsmPerfil.ColorSchemes.Add(JanusColorScheme8)
        Me.vsmPerfil.ColorSchemes.Add(JanusColorScheme9)
        Me.vsmPerfil.DefaultColorScheme = "Office2007"
        '
        'ExplorerBarContainerControl2
        '
        Me.ExplorerBarContainerControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnSalidaManual)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnEntradaManual)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnSeguimiento)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnActualizarTarjetas)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnSalir)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnConfiguracion)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnDesconectar)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.btnConectar)
        Me.ExplorerBarContainerControl2.Location = New System.Drawing.Point(8, 798)
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        Me.ExplorerBarContainerControl2.Size = New System.Drawing.Size(1009, 99)
        Me.ExplorerBarContainerControl2.TabIndex = 3
        '
        'btnSalidaManual
        '
        Me.btnSalidaManual.Icon = CType(resources.GetObject("btnSalidaManual.Icon"), System.Drawing.Icon)
        Me.btnSalidaManual.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnSalidaManual.Location = New System.Drawing.Point(371, 50)
        Me.btnSalidaManual.Name = "btnSalidaManual"
        Me.btnSalidaManual.Size = New System.Drawing.Size(175, 40)
        Me.btnSalidaManual.TabIndex = 4
        Me.btnSalidaManual.Text = "Salida Manual"
        Me.btnSalidaManual.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnSalidaManual.VisualStyleManager = Me.vsmPerfil
        '
        'btnEntradaManual
        '
        Me.btnEntradaManual.Icon = CType(resources.GetObject("btnEntradaManual.Icon"), System.Drawing.Icon)
        Me.btnEntradaManual.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnEntradaManual.Location = New System.Drawing.Point(371, 5)
        Me.btnEntradaManual.Name = "btnEntradaManual"
        Me.btnEntradaManual.Size = New System.Drawing.Size(175, 40)
        Me.btnEntradaManual.TabIndex = 3
        Me.btnEntradaManual.Text = "Entrada Manual"
        Me.btnEntradaManual.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnEntradaManual.VisualStyleManager = Me.vsmPerfil
        '
        'btnSeguimiento
        '
        Me.btnSeguimiento.Icon = CType(resources.GetObject("btnSeguimiento.Icon"), System.Drawing.Icon)
        Me.btnSeguimiento.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnSeguimiento.Location = New System.Drawing.Point(190, 50)
        Me.btnSeguimiento.Name = "btnSeguimiento"
        Me.btnSeguimiento.Size = New System.Drawing.Size(175, 40)
        Me.btnSeguimiento.TabIndex = 2
        Me.btnSeguimiento.Text = "Seguimiento"
        Me.btnSeguimiento.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnSeguimiento.VisualStyleManager = Me.vsmPerfil
        '
        'btnActualizarTarjetas
        '
        Me.btnActualizarTarjetas.Icon = CType(resources.GetObject("btnActualizarTarjetas.Icon"), System.Drawing.Icon)
        Me.btnActualizarTarjetas.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnActualizarTarjetas.Location = New System.Drawing.Point(10, 50)
        Me.btnActualizarTarjetas.Name = "btnActualizarTarjetas"
        Me.btnActualizarTarjetas.Size = New System.Drawing.Size(175, 40)
        Me.btnActualizarTarjetas.TabIndex = 1
        Me.btnActualizarTarjetas.Text = "Actualizar Disp. ID"
        Me.btnActualizarTarjetas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnActualizarTarjetas.VisualStyleManager = Me.vsmPerfil
        '
        'btnSalir
        '
        Me.btnSalir.Icon = CType(resources.GetObject("btnSalir.Icon"), System.Drawing.Icon)
        Me.btnSalir.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnSalir.Location = New System.Drawing.Point(552, 50)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(175, 40)
        Me.btnSalir.TabIndex = 0
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnSalir.VisualStyleManager = Me.vsmPerfil
        '
        'btnConfiguracion
        '
        Me.btnConfiguracion.Icon = CType(resources.GetObject("btnConfiguracion.Icon"), System.Drawing.Icon)
        Me.btnConfiguracion.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnConfiguracion.Location = New System.Drawing.Point(552, 5)
        Me.btnConfiguracion.Name = "btnConfiguracion"
        Me.btnConfiguracion.Size = New System.Drawing.Size(175, 40)
        Me.btnConfiguracion.TabIndex = 0
        Me.btnConfiguracion.Text = "Configuración"
        Me.btnConfiguracion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnConfiguracion.VisualStyleManager = Me.vsmPerfil
        '
        'btnDesconectar
        '
        Me.btnDesconectar.Icon = CType(resources.GetObject("btnDesconectar.Icon"), System.Drawing.Icon)
        Me.btnDesconectar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnDesconectar.Location = New System.Drawing.Point(190, 5)
        Me.btnDesconectar.Name = "btnDesconectar"
        Me.btnDesconectar.Size = New System.Drawing.Size(175, 40)
        Me.btnDesconectar.TabIndex = 0
        Me.btnDesconectar.Text = "Desconectar"
        Me.btnDesconectar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnDesconectar.VisualStyleManager = Me.vsmPerfil
        '
        'btnConectar
        '
        Me.btnConectar.Icon = CType(resources.GetObject("btnConectar.Icon"), System.Drawing.Icon)
        Me.btnConectar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnConectar.Location = New System.Drawing.Point(10, 5)
        Me.btnConectar.Name = "btnConectar"
        Me.btnConectar.Size = New System.Drawing.Size(175, 40)
        Me.btnConectar.TabIndex = 0
        Me.btnConectar.Text = "Conectar"
        Me.btnConectar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        Me.btnConectar.VisualStyleManager = Me.vsmPerfil
        '
        'ExplorerBarContainerControl4
        '
        Me.ExplorerBarContainerControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBarContainerControl4.Location = New System.Drawing.Point(8, 932)
        Me.ExplorerBarContainerControl4.Name = "ExplorerBarContainerControl4"
        Me.ExplorerBarContainerControl4.Size = New System.Drawing.Size(1009, 83)
        Me.ExplorerBarContainerControl4.TabIndex = 7
        '
        'ExplorerBarContainerControl5
        '
        Me.ExplorerBarContainerControl5.Controls.Add(Me.fgEstadisticasConexion)
        Me.ExplorerBarContainerControl5.Controls.Add(Me.fgEstadisticasAcceso)
        Me.ExplorerBarContainerControl5.Location = New System.Drawing.Point(8, 1050)
        Me.ExplorerBarContainerControl5.Name = "ExplorerBarContainerControl5"
        Me.ExplorerBarContainerControl5.Size = New System.Drawing.Size(1009, 99)
        Me.ExplorerBarContainerControl5.TabIndex = 9
        '
        'fgEstadisticasConexion
        '
        Me.fgEstadisticasConexion.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.fgEstadisticasConexion.AllowEditing = False
        Me.fgEstadisticasConexion.BackColor = System.Drawing.Color.Transparent
        Me.fgEstadisticasConexion.ColumnInfo = "10,1,0,0,0,85,Columns:1{Width:50;Caption:""Total"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width" & _
            ":85;Caption:""Conexiones OK"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:110;Caption:""Conexiones ERROR"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:60;Caption:""Reseteos"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:80;Caption:""Reconexiones"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgEstadisticasConexion.Location = New System.Drawing.Point(405, 0)
        Me.fgEstadisticasConexion.Name = "fgEstadisticasConexion"
        Me.fgEstadisticasConexion.Rows.DefaultSize = 17
        Me.fgEstadisticasConexion.Size = New System.Drawing.Size(399, 99)
        Me.fgEstadisticasConexion.StyleInfo = resources.GetString("fgEstadisticasConexion.StyleInfo")
        Me.fgEstadisticasConexion.TabIndex = 1
        '
        'fgEstadisticasAcceso
        '
        Me.fgEstadisticasAcceso.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.fgEstadisticasAcceso.AllowEditing = False
        Me.fgEstadisticasAcceso.BackColor = System.Drawing.Color.Transparent
        Me.fgEstadisticasAcceso.ColumnInfo = resources.GetString("fgEstadisticasAcceso.ColumnInfo")
        Me.fgEstadisticasAcceso.Location = New System.Drawing.Point(0, 0)
        Me.fgEstadisticasAcceso.Name = "fgEstadisticasAcceso"
        Me.fgEstadisticasAcceso.Rows.DefaultSize = 17
        Me.fgEstadisticasAcceso.Size = New System.Drawing.Size(399, 99)
        Me.fgEstadisticasAcceso.StyleInfo = resources.GetString("fgEstadisticasAcceso.StyleInfo")
        Me.fgEstadisticasAcceso.TabIndex = 0
        '
        'niTray
        '
        Me.niTray.ContextMenuStrip = Me.ContextMenuStrip1
        Me.niTray.Icon = CType(resources.GetObject("niTray.Icon"), System.Drawing.Icon)
        Me.niTray.Text = "Control de accesos"
        Me.niTray.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMostrar, Me.tsmSalir})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(116, 48)
        '
        'tsmMostrar
        '
        Me.tsmMostrar.Name = "tsmMostrar"
        Me.tsmMostrar.Size = New System.Drawing.Size(115, 22)
        Me.tsmMostrar.Text = "Mostrar"
        '
        'tsmSalir
        '
        Me.tsmSalir.Name = "tsmSalir"
        Me.tsmSalir.Size = New System.Drawing.Size(115, 22)
        Me.tsmSalir.Text = "Salir"
        '
        'rbBarraEstado
        '
        Me.rbBarraEstado.ImageSize = New System.Drawing.Size(16, 16)
        Me.rbBarraEstado.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.lblBaseDatos, Me.lblSSB, Me.lblPuertoEscucha, Me.lblTX485, Me.lblTX485TNET, Me.lblNR, Me.lblCB, Me.lblSyleTia2, Me.lblAST3, Me.lblSporttia, Me.lblControlPresencia, Me.lblEstado})
        Me.rbBarraEstado.Location = New System.Drawing.Point(0, 981)
        Me.rbBarraEstado.Name = "rbBarraEstado"
        Me.rbBarraEstado.Office2007CustomColor = System.Drawing.Color.Empty
        Me.rbBarraEstado.ShowToolTips = False
        Me.rbBarraEstado.Size = New System.Drawing.Size(1042, 23)
        Me.rbBarraEstado.SuperTipComponent.AutoPopDelay = 2000
        Me.rbBarraEstado.SuperTipComponent.ImageList = Nothing
        Me.rbBarraEstado.TabIndex = 1
        Me.rbBarraEstado.Text = "RibbonStatusBar1"
        Me.rbBarraEstado.UseCompatibleTextRendering = False
        '
        'lblBaseDatos
        '
        Me.lblBaseDatos.Key = "LabelCommand1"
        Me.lblBaseDatos.Name = "lblBaseDatos"
        Me.lblBaseDatos.SuperTipSettings.ImageListProvider = Me.lblBaseDatos
        Me.lblBaseDatos.Text = "BBDD"
        '
        'lblSSB
        '
        Me.lblSSB.Key = "LabelCommand1"
        Me.lblSSB.Name = "lblSSB"
        Me.lblSSB.SuperTipSettings.ImageListProvider = Me.lblSSB
        Me.lblSSB.Text = "SSB"
        '
        'lblPuertoEscucha
        '
        Me.lblPuertoEscucha.Key = "LabelCommand1"
        Me.lblPuertoEscucha.Name = "lblPuertoEscucha"
        Me.lblPuertoEscucha.SuperTipSettings.ImageListProvider = Me.lblPuertoEscucha
        Me.lblPuertoEscucha.Text = "TCP"
        '
        'lblTX485
        '
        Me.lblTX485.Key = "LabelCommand1"
        Me.lblTX485.Name = "lblTX485"
        Me.lblTX485.SuperTipSettings.ImageListProvider = Me.lblTX485
        Me.lblTX485.Text = "TX485"
        '
        'lblTX485TNET
        '
        Me.lblTX485TNET.Key = "LabelCommand1"
        Me.lblTX485TNET.Name = "lblTX485TNET"
        Me.lblTX485TNET.SuperTipSettings.ImageListProvider = Me.lblTX485TNET
        Me.lblTX485TNET.Text = "TX485TNET"
        '
        'lblNR
        '
        Me.lblNR.Key = "LabelCommand1"
        Me.lblNR.Name = "lblNR"
        Me.lblNR.SuperTipSettings.ImageListProvider = Me.lblNR
        Me.lblNR.Text = "NR"
        '
        'lblCB
        '
        Me.lblCB.Key = "LabelCommand1"
        Me.lblCB.Name = "lblCB"
        Me.lblCB.SuperTipSettings.ImageListProvider = Me.lblCB
        Me.lblCB.Text = "CB"
        '
        'lblSyleTia2
        '
        Me.lblSyleTia2.Key = "LabelCommand1"
        Me.lblSyleTia2.Name = "lblSyleTia2"
        Me.lblSyleTia2.SuperTipSettings.ImageListProvider = Me.lblSyleTia2
        Me.lblSyleTia2.Text = "SyleTia2"
        '
        'lblAST3
        '
        Me.lblAST3.Key = "LabelCommand1"
        Me.lblAST3.Name = "lblAST3"
        Me.lblAST3.SuperTipSettings.ImageListProvider = Me.lblAST3
        Me.lblAST3.Text = "AST3"
        '
        'lblSporttia
        '
        Me.lblSporttia.Key = "LabelCommand1"
        Me.lblSporttia.Name = "lblSporttia"
        Me.lblSporttia.SuperTipSettings.ImageListProvider = Me.lblSporttia
        Me.lblSporttia.Text = "Sporttia"
        '
        'lblControlPresencia
        '
        Me.lblControlPresencia.Key = "LabelCommand1"
        Me.lblControlPresencia.Name = "lblControlPresencia"
        Me.lblControlPresencia.SuperTipSettings.ImageListProvider = Me.lblControlPresencia
        Me.lblControlPresencia.Text = "AMCP"
        '
        'lblEstado
        '
        Me.lblEstado.Key = "Estado"
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.SuperTipSettings.ImageListProvider = Me.lblEstado
        Me.lblEstado.Text = ""
        '
        'ebAccesos
        '
        Me.ebAccesos.Controls.Add(Me.ExplorerBarContainerControl1)
        Me.ebAccesos.Controls.Add(Me.ExplorerBarContainerControl2)
        Me.ebAccesos.Controls.Add(Me.ExplorerBarContainerControl3)
        Me.ebAccesos.Controls.Add(Me.ExplorerBarContainerControl4)
        Me.ebAccesos.Controls.Add(Me.ExplorerBarContainerControl5)
        Me.ebAccesos.Dock = System.Windows.Forms.DockStyle.Fill
        CategoryExplorerBarGroup2.Container = True
        CategoryExplorerBarGroup2.ContainerControl = Me.ExplorerBarContainerControl3
        CategoryExplorerBarGroup2.ContainerHeight = 42
        CategoryExplorerBarGroup2.Image = CType(resources.GetObject("ExplorerBarGroup1.Image"), System.Drawing.Image)
        CategoryExplorerBarGroup2.Key = "CodigoBarras"
        CategoryExplorerBarGroup2.Text = "Código Barras"
        CategoryExplorerBarGroup3.Container = True
        CategoryExplorerBarGroup3.ContainerControl = Me.ExplorerBarContainerControl1
        CategoryExplorerBarGroup3.ContainerHeight = 657
        CategoryExplorerBarGroup3.Image = CType(resources.GetObject("ExplorerBarGroup2.Image"), System.Drawing.Image)
        CategoryExplorerBarGroup3.Key = "Visor"
        CategoryExplorerBarGroup3.Text = "Visor"
        CategoryExplorerBarGroup4.Container = True
        CategoryExplorerBarGroup4.ContainerControl = Me.ExplorerBarContainerControl2
        CategoryExplorerBarGroup4.ContainerHeight = 100
        CategoryExplorerBarGroup4.Image = CType(resources.GetObject("ExplorerBarGroup3.Image"), System.Drawing.Image)
        CategoryExplorerBarGroup4.Key = "Opciones"
        CategoryExplorerBarGroup4.Text = "Opciones"
        CategoryExplorerBarGroup5.Container = True
        CategoryExplorerBarGroup5.ContainerControl = Me.ExplorerBarContainerControl4
        CategoryExplorerBarGroup5.ContainerHeight = 84
        CategoryExplorerBarGroup5.Image = CType(resources.GetObject("ExplorerBarGroup4.Image"), System.Drawing.Image)
        CategoryExplorerBarGroup5.Key = "PuntosControl"
        CategoryExplorerBarGroup5.Text = "Puntos de Control"
        CategoryExplorerBarGroup6.Container = True
        CategoryExplorerBarGroup6.ContainerControl = Me.ExplorerBarContainerControl5
        CategoryExplorerBarGroup6.ContainerHeight = 100
        CategoryExplorerBarGroup6.Key = "Estadisticas"
        CategoryExplorerBarGroup6.Text = "Estadisticas"
        Me.ebAccesos.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {CategoryExplorerBarGroup2, CategoryExplorerBarGroup3, CategoryExplorerBarGroup4, CategoryExplorerBarGroup5, CategoryExplorerBarGroup6})
        Me.ebAccesos.Location = New System.Drawing.Point(0, 0)
        Me.ebAccesos.Name = "ebAccesos"
        Me.ebAccesos.Size = New System.Drawing.Size(1042, 981)
        Me.ebAccesos.TabIndex = 2
        Me.ebAccesos.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        Me.ebAccesos.VisualStyleManager = Me.vsmPerfil
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'ilAccesos
        '
        Me.ilAccesos.ImageStream = CType(resources.GetObject("ilAccesos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilAccesos.TransparentColor = System.Drawing.Color.Transparent
        Me.ilAccesos.Images.SetKeyName(0, "import1.png")
        Me.ilAccesos.Images.SetKeyName(1, "export2.png")
        '
        'jstAyuda
        '
        Me.jstAyuda.AutoPopDelay = 2000
        Me.jstAyuda.ImageList = Nothing
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1042, 1004)
        Me.Controls.Add(Me.ebAccesos)
        Me.Controls.Add(Me.rbBarraEstado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control de Accesos"
        Me.ExplorerBarContainerControl3.ResumeLayout(False)
        Me.ExplorerBarContainerControl3.PerformLayout()
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.jgVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl2.ResumeLayout(False)
        Me.ExplorerBarContainerControl5.ResumeLayout(False)
        CType(Me.fgEstadisticasConexion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgEstadisticasAcceso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.ebAccesos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ebAccesos.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
