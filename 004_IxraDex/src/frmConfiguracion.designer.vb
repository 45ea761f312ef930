Partial Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperTipSettings1 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings2 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings3 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings4 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings5 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings6 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracion))
        Dim SuperTipSettings7 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings8 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings9 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings10 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings11 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings12 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings13 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings14 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings15 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings16 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings17 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings18 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings19 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings20 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings21 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings22 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings23 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings24 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings25 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings26 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings27 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings28 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings29 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings30 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings31 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings32 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings33 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings34 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings35 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings36 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings37 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings38 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings39 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings40 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings41 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim Grupo_Access As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
        Dim Grupo_Sql As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
        Me.ButtonBarContainerControl2 = New Janus.Windows.ButtonBar.ButtonBarContainerControl()
        Me.txtUbicacion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonBarContainerControl1 = New Janus.Windows.ButtonBar.ButtonBarContainerControl()
        Me.bpcEspera = New JaltaNix.Controles.BarraProgresoCircular()
        Me.txtClave = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUsuario = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbBaseDatosSql = New Janus.Windows.EditControls.UIComboBox()
        Me.cbServidorSQL = New Janus.Windows.EditControls.UIComboBox()
        Me.rbBarraEstado = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.lblEstado = New Janus.Windows.Ribbon.LabelCommand()
        Me.ContainerControlCommand1 = New Janus.Windows.Ribbon.ContainerControlCommand()
        Me.JanusSuperTip1 = New Janus.Windows.Common.JanusSuperTip(Me.components)
        Me.chkExportacionFichajes = New Janus.Windows.EditControls.UICheckBox()
        Me.chkSincroAutoMaestras = New Janus.Windows.EditControls.UICheckBox()
        Me.chkIncluirMaestrasControlAforo = New Janus.Windows.EditControls.UICheckBox()
        Me.txtTamañoFuente = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAltoFila = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkPuntosControl = New Janus.Windows.EditControls.UICheckBox()
        Me.chkTCP = New Janus.Windows.EditControls.UICheckBox()
        Me.txtIntervaloLipsoft = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.chkComprobarTarjetas = New Janus.Windows.EditControls.UICheckBox()
        Me.txtIntervaloAltaSSB = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtIntervaloMuestreoSSB = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtPuertoTCP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMargen = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtUbicacionAccessPresencia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtClavePresencia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtUsuarioPresencia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cbBaseDatosSqlPresencia = New Janus.Windows.EditControls.UIComboBox()
        Me.cbServidorSQLPresencia = New Janus.Windows.EditControls.UIComboBox()
        Me.chkAccesoExteriorObligatorio = New Janus.Windows.EditControls.UICheckBox()
        Me.txtIntervaloUHF = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtPuntosControl = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkAccesoExteriorObligatorioMaestras = New Janus.Windows.EditControls.UICheckBox()
        Me.chkMostrarEstadisticas = New Janus.Windows.EditControls.UICheckBox()
        Me.chkUsarAntiPassPack = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAntiPassBackIncluirMaestras = New Janus.Windows.EditControls.UICheckBox()
        Me.chkEntradaSalidaManualMotivo = New Janus.Windows.EditControls.UICheckBox()
        Me.chkEntradaSalidaManual = New Janus.Windows.EditControls.UICheckBox()
        Me.txtTerminalEntradaManual = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLectorEntradaManual = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLectorSalidaManual = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtTerminalSalidaManual = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.EditBox1 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkSoloVisor = New Janus.Windows.EditControls.UICheckBox()
        Me.txtIntervaloVisorAccesos = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtIntervaloSincronizacionCSV = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRutaCSVSincroDispID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.gdDatos = New Janus.Windows.EditControls.UIGroupBox()
        Me.uitOpciones = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gbOpciones = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.gbDimensiones = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.gbColumnas = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkDetalleRechazo = New Janus.Windows.EditControls.UICheckBox()
        Me.chkPersonalizarColumnas = New Janus.Windows.EditControls.UICheckBox()
        Me.chkEntSalida = New Janus.Windows.EditControls.UICheckBox()
        Me.chkHora = New Janus.Windows.EditControls.UICheckBox()
        Me.chkFecha = New Janus.Windows.EditControls.UICheckBox()
        Me.chkLector = New Janus.Windows.EditControls.UICheckBox()
        Me.chkTerminal = New Janus.Windows.EditControls.UICheckBox()
        Me.chkUsuario = New Janus.Windows.EditControls.UICheckBox()
        Me.chkFoto = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAutorizado = New Janus.Windows.EditControls.UICheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gbControlPresencia = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkAMPresencia = New Janus.Windows.EditControls.UICheckBox()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.bpcEsperaPresencia = New JaltaNix.Controles.BarraProgresoCircular()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.gbUbicacionPresenciaAccess = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gbEntradaSalidaManual = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gbServicioWindows = New Janus.Windows.EditControls.UIGroupBox()
        Me.btnRefrescarEstado = New Janus.Windows.EditControls.UIButton()
        Me.btnActualizar = New Janus.Windows.EditControls.UIButton()
        Me.btnParar = New Janus.Windows.EditControls.UIButton()
        Me.btnIniciar = New Janus.Windows.EditControls.UIButton()
        Me.btnDesinstalar = New Janus.Windows.EditControls.UIButton()
        Me.btnInstalar = New Janus.Windows.EditControls.UIButton()
        Me.lblVersionSW = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblUbicacionSW = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblEstadoSW = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.UiTabPage5 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gbCSV = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblTextoIntervaloSincronizacionSeg = New System.Windows.Forms.Label()
        Me.lblTextoIntervaloSincronizacion = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.gbUbicacion = New Janus.Windows.EditControls.UIGroupBox()
        Me.bbUbicacion = New Janus.Windows.ButtonBar.ButtonBar()
        Me.btnGuardar = New Janus.Windows.EditControls.UIButton()
        Me.btnSalir = New Janus.Windows.EditControls.UIButton()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.ButtonBarContainerControl2.SuspendLayout()
        Me.ButtonBarContainerControl1.SuspendLayout()
        CType(Me.gdDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gdDatos.SuspendLayout()
        CType(Me.uitOpciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitOpciones.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.gbOpciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOpciones.SuspendLayout()
        CType(Me.gbDimensiones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDimensiones.SuspendLayout()
        CType(Me.gbColumnas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbColumnas.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.gbControlPresencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbControlPresencia.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.gbUbicacionPresenciaAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUbicacionPresenciaAccess.SuspendLayout()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.gbEntradaSalidaManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEntradaSalidaManual.SuspendLayout()
        Me.UiTabPage4.SuspendLayout()
        CType(Me.gbServicioWindows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbServicioWindows.SuspendLayout()
        Me.UiTabPage5.SuspendLayout()
        CType(Me.gbCSV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCSV.SuspendLayout()
        CType(Me.gbUbicacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUbicacion.SuspendLayout()
        CType(Me.bbUbicacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbUbicacion.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonBarContainerControl2
        '
        Me.ButtonBarContainerControl2.Controls.Add(Me.txtUbicacion)
        Me.ButtonBarContainerControl2.Controls.Add(Me.Label1)
        Me.ButtonBarContainerControl2.Location = New System.Drawing.Point(1, 23)
        Me.ButtonBarContainerControl2.Name = "ButtonBarContainerControl2"
        Me.ButtonBarContainerControl2.Size = New System.Drawing.Size(712, 93)
        Me.ButtonBarContainerControl2.TabIndex = 3
        '
        'txtUbicacion
        '
        Me.txtUbicacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbicacion.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtUbicacion.ButtonText = "Seleccionar..."
        Me.txtUbicacion.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtUbicacion.Location = New System.Drawing.Point(67, 30)
        Me.txtUbicacion.Name = "txtUbicacion"
        Me.txtUbicacion.Size = New System.Drawing.Size(606, 20)
        SuperTipSettings1.FooterText = "Configuración Am Controlador"
        SuperTipSettings1.HeaderText = "Ubicación Access"
        SuperTipSettings1.ImageListProvider = Nothing
        SuperTipSettings1.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtUbicacion, SuperTipSettings1)
        Me.txtUbicacion.TabIndex = 0
        Me.txtUbicacion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtUbicacion.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ubicación"
        '
        'ButtonBarContainerControl1
        '
        Me.ButtonBarContainerControl1.Controls.Add(Me.bpcEspera)
        Me.ButtonBarContainerControl1.Controls.Add(Me.txtClave)
        Me.ButtonBarContainerControl1.Controls.Add(Me.Label4)
        Me.ButtonBarContainerControl1.Controls.Add(Me.Label5)
        Me.ButtonBarContainerControl1.Controls.Add(Me.txtUsuario)
        Me.ButtonBarContainerControl1.Controls.Add(Me.Label10)
        Me.ButtonBarContainerControl1.Controls.Add(Me.Label3)
        Me.ButtonBarContainerControl1.Controls.Add(Me.cbBaseDatosSql)
        Me.ButtonBarContainerControl1.Controls.Add(Me.cbServidorSQL)
        Me.ButtonBarContainerControl1.Location = New System.Drawing.Point(1, 45)
        Me.ButtonBarContainerControl1.Name = "ButtonBarContainerControl1"
        Me.ButtonBarContainerControl1.Size = New System.Drawing.Size(642, 93)
        Me.ButtonBarContainerControl1.TabIndex = 2
        '
        'bpcEspera
        '
        Me.bpcEspera.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bpcEspera.AutoIncrementFrequency = 100.0R
        Me.bpcEspera.BackColor = System.Drawing.Color.Transparent
        Me.bpcEspera.Location = New System.Drawing.Point(609, 32)
        Me.bpcEspera.Name = "bpcEspera"
        Me.bpcEspera.Size = New System.Drawing.Size(30, 30)
        Me.bpcEspera.TabIndex = 4
        Me.bpcEspera.TransistionSegment = 9
        Me.bpcEspera.Visible = False
        '
        'txtClave
        '
        Me.txtClave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClave.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtClave.Location = New System.Drawing.Point(477, 37)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtClave.Size = New System.Drawing.Size(126, 20)
        SuperTipSettings2.FooterText = "Configuración Am Controlador"
        SuperTipSettings2.HeaderText = "Clave SQL SERVER"
        SuperTipSettings2.ImageListProvider = Nothing
        SuperTipSettings2.Text = "Indique la clave de acceso a la base de datos SQL SERVER."
        Me.JanusSuperTip1.SetSuperTip(Me.txtClave, SuperTipSettings2)
        Me.txtClave.TabIndex = 2
        Me.txtClave.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtClave.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(415, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Clave"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "BBDD"
        '
        'txtUsuario
        '
        Me.txtUsuario.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtUsuario.Location = New System.Drawing.Point(68, 37)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(111, 20)
        SuperTipSettings3.FooterText = "Configuración Am Controlador"
        SuperTipSettings3.HeaderText = "Usuario SQL SERVER"
        SuperTipSettings3.ImageListProvider = Nothing
        SuperTipSettings3.Text = "Indique el usuario de acceso a la base de datros SQL SERVER"
        Me.JanusSuperTip1.SetSuperTip(Me.txtUsuario, SuperTipSettings3)
        Me.txtUsuario.TabIndex = 1
        Me.txtUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtUsuario.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Servidor"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Usuario"
        '
        'cbBaseDatosSql
        '
        Me.cbBaseDatosSql.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBaseDatosSql.Location = New System.Drawing.Point(68, 63)
        Me.cbBaseDatosSql.Name = "cbBaseDatosSql"
        Me.cbBaseDatosSql.Size = New System.Drawing.Size(535, 20)
        SuperTipSettings4.FooterText = "Configuración Am Controlador"
        SuperTipSettings4.HeaderText = "Base de datos SQL SERVER"
        SuperTipSettings4.ImageListProvider = Nothing
        SuperTipSettings4.Text = "Indique el nombre de la base de datos SQL SERVER que contiene los datos de la apl" &
    "icación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.cbBaseDatosSql, SuperTipSettings4)
        Me.cbBaseDatosSql.TabIndex = 3
        Me.cbBaseDatosSql.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.cbBaseDatosSql.VisualStyleManager = Me.VisualStyleManager1
        '
        'cbServidorSQL
        '
        Me.cbServidorSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbServidorSQL.Location = New System.Drawing.Point(68, 11)
        Me.cbServidorSQL.Name = "cbServidorSQL"
        Me.cbServidorSQL.Size = New System.Drawing.Size(535, 20)
        SuperTipSettings5.FooterText = "Configuración Am Controlador"
        SuperTipSettings5.HeaderText = "Servidor SQL"
        SuperTipSettings5.ImageListProvider = Nothing
        SuperTipSettings5.Text = "Indique el nombre del servidor SQL SERVER"
        Me.JanusSuperTip1.SetSuperTip(Me.cbServidorSQL, SuperTipSettings5)
        Me.cbServidorSQL.TabIndex = 0
        Me.cbServidorSQL.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.cbServidorSQL.VisualStyleManager = Me.VisualStyleManager1
        '
        'rbBarraEstado
        '
        Me.rbBarraEstado.ImageSize = New System.Drawing.Size(16, 16)
        Me.rbBarraEstado.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.lblEstado, Me.ContainerControlCommand1})
        Me.rbBarraEstado.Location = New System.Drawing.Point(0, 680)
        Me.rbBarraEstado.Name = "rbBarraEstado"
        Me.rbBarraEstado.Office2007CustomColor = System.Drawing.Color.Empty
        Me.rbBarraEstado.ShowToolTips = False
        Me.rbBarraEstado.Size = New System.Drawing.Size(787, 23)
        Me.rbBarraEstado.SuperTipComponent.AutoPopDelay = 2000
        Me.rbBarraEstado.SuperTipComponent.ImageList = Nothing
        Me.rbBarraEstado.TabIndex = 0
        Me.rbBarraEstado.Text = "RibbonStatusBar1"
        Me.rbBarraEstado.UseCompatibleTextRendering = False
        '
        'lblEstado
        '
        Me.lblEstado.Key = "LabelCommand1"
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.SuperTipSettings.ImageListProvider = Me.lblEstado
        Me.lblEstado.Text = ""
        '
        'ContainerControlCommand1
        '
        Me.ContainerControlCommand1.Key = "ContainerControlCommand1"
        Me.ContainerControlCommand1.Name = "ContainerControlCommand1"
        Me.ContainerControlCommand1.SuperTipSettings.ImageListProvider = Me.ContainerControlCommand1
        Me.ContainerControlCommand1.Text = ""
        '
        'JanusSuperTip1
        '
        Me.JanusSuperTip1.AutoPopDelay = 2000
        Me.JanusSuperTip1.ImageList = Nothing
        '
        'chkExportacionFichajes
        '
        Me.chkExportacionFichajes.Location = New System.Drawing.Point(15, 158)
        Me.chkExportacionFichajes.Name = "chkExportacionFichajes"
        Me.chkExportacionFichajes.Size = New System.Drawing.Size(275, 23)
        SuperTipSettings6.FooterText = "Configuración Am Controlador"
        SuperTipSettings6.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings6.ImageListProvider = Nothing
        SuperTipSettings6.Text = resources.GetString("SuperTipSettings6.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkExportacionFichajes, SuperTipSettings6)
        Me.chkExportacionFichajes.TabIndex = 14
        Me.chkExportacionFichajes.Text = "Exportación Fichajes"
        Me.chkExportacionFichajes.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkSincroAutoMaestras
        '
        Me.chkSincroAutoMaestras.Location = New System.Drawing.Point(389, 137)
        Me.chkSincroAutoMaestras.Name = "chkSincroAutoMaestras"
        Me.chkSincroAutoMaestras.Size = New System.Drawing.Size(246, 23)
        SuperTipSettings7.FooterText = "Configuración Am Controlador"
        SuperTipSettings7.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings7.ImageListProvider = Nothing
        SuperTipSettings7.Text = resources.GetString("SuperTipSettings7.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkSincroAutoMaestras, SuperTipSettings7)
        Me.chkSincroAutoMaestras.TabIndex = 13
        Me.chkSincroAutoMaestras.Text = "Sincronización automática de ID maestras"
        Me.chkSincroAutoMaestras.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkIncluirMaestrasControlAforo
        '
        Me.chkIncluirMaestrasControlAforo.Location = New System.Drawing.Point(390, 117)
        Me.chkIncluirMaestrasControlAforo.Name = "chkIncluirMaestrasControlAforo"
        Me.chkIncluirMaestrasControlAforo.Size = New System.Drawing.Size(191, 23)
        SuperTipSettings8.FooterText = "Configuración Am Controlador"
        SuperTipSettings8.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings8.ImageListProvider = Nothing
        SuperTipSettings8.Text = resources.GetString("SuperTipSettings8.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkIncluirMaestrasControlAforo, SuperTipSettings8)
        Me.chkIncluirMaestrasControlAforo.TabIndex = 12
        Me.chkIncluirMaestrasControlAforo.Text = "Incluir ID Maestras Control Aforo"
        Me.chkIncluirMaestrasControlAforo.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtTamañoFuente
        '
        Me.txtTamañoFuente.Location = New System.Drawing.Point(152, 59)
        Me.txtTamañoFuente.Name = "txtTamañoFuente"
        Me.txtTamañoFuente.Size = New System.Drawing.Size(49, 20)
        SuperTipSettings9.FooterText = "Configuración Am Controlador"
        SuperTipSettings9.HeaderText = "Puerto TCP"
        SuperTipSettings9.ImageListProvider = Nothing
        SuperTipSettings9.Text = resources.GetString("SuperTipSettings9.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtTamañoFuente, SuperTipSettings9)
        Me.txtTamañoFuente.TabIndex = 6
        Me.txtTamañoFuente.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtTamañoFuente.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtAltoFila
        '
        Me.txtAltoFila.Location = New System.Drawing.Point(152, 34)
        Me.txtAltoFila.Name = "txtAltoFila"
        Me.txtAltoFila.Size = New System.Drawing.Size(49, 20)
        SuperTipSettings10.FooterText = "Configuración Am Controlador"
        SuperTipSettings10.HeaderText = "Puerto TCP"
        SuperTipSettings10.ImageListProvider = Nothing
        SuperTipSettings10.Text = resources.GetString("SuperTipSettings10.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtAltoFila, SuperTipSettings10)
        Me.txtAltoFila.TabIndex = 4
        Me.txtAltoFila.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtAltoFila.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkPuntosControl
        '
        Me.chkPuntosControl.Location = New System.Drawing.Point(15, 137)
        Me.chkPuntosControl.Name = "chkPuntosControl"
        Me.chkPuntosControl.Size = New System.Drawing.Size(313, 23)
        SuperTipSettings11.FooterText = "Configuración Am Controlador"
        SuperTipSettings11.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings11.ImageListProvider = Nothing
        SuperTipSettings11.Text = resources.GetString("SuperTipSettings11.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkPuntosControl, SuperTipSettings11)
        Me.chkPuntosControl.TabIndex = 9
        Me.chkPuntosControl.Text = "Mostrar activación manual de relés en puntos de control"
        Me.chkPuntosControl.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkTCP
        '
        Me.chkTCP.Location = New System.Drawing.Point(16, 41)
        Me.chkTCP.Name = "chkTCP"
        Me.chkTCP.Size = New System.Drawing.Size(170, 23)
        SuperTipSettings12.FooterText = "Configuración Am Controlador"
        SuperTipSettings12.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings12.ImageListProvider = Nothing
        SuperTipSettings12.Text = resources.GetString("SuperTipSettings12.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkTCP, SuperTipSettings12)
        Me.chkTCP.TabIndex = 8
        Me.chkTCP.Text = "Usar comunicaciones TCP"
        Me.chkTCP.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtIntervaloLipsoft
        '
        Me.txtIntervaloLipsoft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIntervaloLipsoft.Location = New System.Drawing.Point(631, 73)
        Me.txtIntervaloLipsoft.Maximum = 1440
        Me.txtIntervaloLipsoft.Name = "txtIntervaloLipsoft"
        Me.txtIntervaloLipsoft.Size = New System.Drawing.Size(55, 20)
        SuperTipSettings13.FooterText = "Configuración Am Controlador"
        SuperTipSettings13.HeaderText = "Intervalo Muestreo SSB"
        SuperTipSettings13.ImageListProvider = Nothing
        SuperTipSettings13.Text = resources.GetString("SuperTipSettings13.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtIntervaloLipsoft, SuperTipSettings13)
        Me.txtIntervaloLipsoft.TabIndex = 6
        Me.txtIntervaloLipsoft.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtIntervaloLipsoft.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkComprobarTarjetas
        '
        Me.chkComprobarTarjetas.Location = New System.Drawing.Point(16, 117)
        Me.chkComprobarTarjetas.Name = "chkComprobarTarjetas"
        Me.chkComprobarTarjetas.Size = New System.Drawing.Size(275, 23)
        SuperTipSettings14.FooterText = "Configuración Am Controlador"
        SuperTipSettings14.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings14.ImageListProvider = Nothing
        SuperTipSettings14.Text = resources.GetString("SuperTipSettings14.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkComprobarTarjetas, SuperTipSettings14)
        Me.chkComprobarTarjetas.TabIndex = 4
        Me.chkComprobarTarjetas.Text = "Dispositivo de identificación requerido para acceso"
        Me.chkComprobarTarjetas.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtIntervaloAltaSSB
        '
        Me.txtIntervaloAltaSSB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIntervaloAltaSSB.Increment = 250
        Me.txtIntervaloAltaSSB.Location = New System.Drawing.Point(631, 47)
        Me.txtIntervaloAltaSSB.Maximum = 10000
        Me.txtIntervaloAltaSSB.Minimum = 2500
        Me.txtIntervaloAltaSSB.Name = "txtIntervaloAltaSSB"
        Me.txtIntervaloAltaSSB.Size = New System.Drawing.Size(55, 20)
        SuperTipSettings15.FooterText = "Configuración Am Controlador"
        SuperTipSettings15.HeaderText = "Intervalo Muestreo SSB"
        SuperTipSettings15.ImageListProvider = Nothing
        SuperTipSettings15.Text = resources.GetString("SuperTipSettings15.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtIntervaloAltaSSB, SuperTipSettings15)
        Me.txtIntervaloAltaSSB.TabIndex = 3
        Me.txtIntervaloAltaSSB.Value = 5000
        Me.txtIntervaloAltaSSB.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtIntervaloAltaSSB.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtIntervaloMuestreoSSB
        '
        Me.txtIntervaloMuestreoSSB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIntervaloMuestreoSSB.Increment = 50
        Me.txtIntervaloMuestreoSSB.Location = New System.Drawing.Point(631, 20)
        Me.txtIntervaloMuestreoSSB.Maximum = 12000
        Me.txtIntervaloMuestreoSSB.Minimum = 250
        Me.txtIntervaloMuestreoSSB.Name = "txtIntervaloMuestreoSSB"
        Me.txtIntervaloMuestreoSSB.Size = New System.Drawing.Size(55, 20)
        SuperTipSettings16.FooterText = "Configuración Am Controlador"
        SuperTipSettings16.HeaderText = "Intervalo Muestreo SSB"
        SuperTipSettings16.ImageListProvider = Nothing
        SuperTipSettings16.Text = resources.GetString("SuperTipSettings16.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtIntervaloMuestreoSSB, SuperTipSettings16)
        Me.txtIntervaloMuestreoSSB.TabIndex = 1
        Me.txtIntervaloMuestreoSSB.Value = 1000
        Me.txtIntervaloMuestreoSSB.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtIntervaloMuestreoSSB.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtPuertoTCP
        '
        Me.txtPuertoTCP.Enabled = False
        Me.txtPuertoTCP.Location = New System.Drawing.Point(112, 68)
        Me.txtPuertoTCP.Name = "txtPuertoTCP"
        Me.txtPuertoTCP.Size = New System.Drawing.Size(49, 20)
        SuperTipSettings17.FooterText = "Configuración Am Controlador"
        SuperTipSettings17.HeaderText = "Puerto TCP"
        SuperTipSettings17.ImageListProvider = Nothing
        SuperTipSettings17.Text = resources.GetString("SuperTipSettings17.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtPuertoTCP, SuperTipSettings17)
        Me.txtPuertoTCP.TabIndex = 2
        Me.txtPuertoTCP.Text = "11111"
        Me.txtPuertoTCP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtPuertoTCP.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtMargen
        '
        Me.txtMargen.Location = New System.Drawing.Point(112, 20)
        Me.txtMargen.Name = "txtMargen"
        Me.txtMargen.Size = New System.Drawing.Size(49, 20)
        SuperTipSettings18.FooterText = "Configuración Am Controlador"
        SuperTipSettings18.HeaderText = "Margen Confianza"
        SuperTipSettings18.ImageListProvider = Nothing
        SuperTipSettings18.Text = resources.GetString("SuperTipSettings18.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtMargen, SuperTipSettings18)
        Me.txtMargen.TabIndex = 0
        Me.txtMargen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtMargen.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtUbicacionAccessPresencia
        '
        Me.txtUbicacionAccessPresencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbicacionAccessPresencia.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtUbicacionAccessPresencia.ButtonText = "Seleccionar..."
        Me.txtUbicacionAccessPresencia.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtUbicacionAccessPresencia.Location = New System.Drawing.Point(70, 19)
        Me.txtUbicacionAccessPresencia.Name = "txtUbicacionAccessPresencia"
        Me.txtUbicacionAccessPresencia.Size = New System.Drawing.Size(573, 20)
        SuperTipSettings19.FooterText = "Configuración Am Controlador"
        SuperTipSettings19.HeaderText = "Ubicación Access"
        SuperTipSettings19.ImageListProvider = Nothing
        SuperTipSettings19.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtUbicacionAccessPresencia, SuperTipSettings19)
        Me.txtUbicacionAccessPresencia.TabIndex = 1
        Me.txtUbicacionAccessPresencia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtUbicacionAccessPresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtClavePresencia
        '
        Me.txtClavePresencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClavePresencia.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtClavePresencia.Location = New System.Drawing.Point(516, 45)
        Me.txtClavePresencia.Name = "txtClavePresencia"
        Me.txtClavePresencia.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtClavePresencia.Size = New System.Drawing.Size(126, 20)
        SuperTipSettings20.FooterText = "Configuración Am Controlador"
        SuperTipSettings20.HeaderText = "Clave SQL SERVER"
        SuperTipSettings20.ImageListProvider = Nothing
        SuperTipSettings20.Text = "Indique la clave de acceso a la base de datos SQL SERVER."
        Me.JanusSuperTip1.SetSuperTip(Me.txtClavePresencia, SuperTipSettings20)
        Me.txtClavePresencia.TabIndex = 6
        Me.txtClavePresencia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtClavePresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtUsuarioPresencia
        '
        Me.txtUsuarioPresencia.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtUsuarioPresencia.Location = New System.Drawing.Point(68, 45)
        Me.txtUsuarioPresencia.Name = "txtUsuarioPresencia"
        Me.txtUsuarioPresencia.Size = New System.Drawing.Size(111, 20)
        SuperTipSettings21.FooterText = "Configuración Am Controlador"
        SuperTipSettings21.HeaderText = "Usuario SQL SERVER"
        SuperTipSettings21.ImageListProvider = Nothing
        SuperTipSettings21.Text = "Indique el usuario de acceso a la base de datros SQL SERVER"
        Me.JanusSuperTip1.SetSuperTip(Me.txtUsuarioPresencia, SuperTipSettings21)
        Me.txtUsuarioPresencia.TabIndex = 5
        Me.txtUsuarioPresencia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtUsuarioPresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'cbBaseDatosSqlPresencia
        '
        Me.cbBaseDatosSqlPresencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBaseDatosSqlPresencia.Location = New System.Drawing.Point(68, 71)
        Me.cbBaseDatosSqlPresencia.Name = "cbBaseDatosSqlPresencia"
        Me.cbBaseDatosSqlPresencia.Size = New System.Drawing.Size(574, 20)
        SuperTipSettings22.FooterText = "Configuración Am Controlador"
        SuperTipSettings22.HeaderText = "Base de datos SQL SERVER"
        SuperTipSettings22.ImageListProvider = Nothing
        SuperTipSettings22.Text = "Indique el nombre de la base de datos SQL SERVER que contiene los datos de la apl" &
    "icación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.cbBaseDatosSqlPresencia, SuperTipSettings22)
        Me.cbBaseDatosSqlPresencia.TabIndex = 11
        Me.cbBaseDatosSqlPresencia.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.cbBaseDatosSqlPresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'cbServidorSQLPresencia
        '
        Me.cbServidorSQLPresencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbServidorSQLPresencia.Location = New System.Drawing.Point(68, 19)
        Me.cbServidorSQLPresencia.Name = "cbServidorSQLPresencia"
        Me.cbServidorSQLPresencia.Size = New System.Drawing.Size(574, 20)
        SuperTipSettings23.FooterText = "Configuración Am Controlador"
        SuperTipSettings23.HeaderText = "Servidor SQL"
        SuperTipSettings23.ImageListProvider = Nothing
        SuperTipSettings23.Text = "Indique el nombre del servidor SQL SERVER"
        Me.JanusSuperTip1.SetSuperTip(Me.cbServidorSQLPresencia, SuperTipSettings23)
        Me.cbServidorSQLPresencia.TabIndex = 4
        Me.cbServidorSQLPresencia.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.cbServidorSQLPresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkAccesoExteriorObligatorio
        '
        Me.chkAccesoExteriorObligatorio.Location = New System.Drawing.Point(389, 158)
        Me.chkAccesoExteriorObligatorio.Name = "chkAccesoExteriorObligatorio"
        Me.chkAccesoExteriorObligatorio.Size = New System.Drawing.Size(155, 23)
        SuperTipSettings24.FooterText = "Configuración Am Controlador"
        SuperTipSettings24.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings24.ImageListProvider = Nothing
        SuperTipSettings24.Text = resources.GetString("SuperTipSettings24.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkAccesoExteriorObligatorio, SuperTipSettings24)
        Me.chkAccesoExteriorObligatorio.TabIndex = 15
        Me.chkAccesoExteriorObligatorio.Text = "Acceso Exterior Requerido"
        Me.chkAccesoExteriorObligatorio.ToolTipText = "Esta opción solo se debe activar si tenemos puntos de control interiores y se quie" &
    "re forzar que primero se acceda por un punto exterior"
        Me.chkAccesoExteriorObligatorio.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtIntervaloUHF
        '
        Me.txtIntervaloUHF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIntervaloUHF.Location = New System.Drawing.Point(631, 99)
        Me.txtIntervaloUHF.Maximum = 1440
        Me.txtIntervaloUHF.Name = "txtIntervaloUHF"
        Me.txtIntervaloUHF.Size = New System.Drawing.Size(55, 20)
        SuperTipSettings25.FooterText = "Configuración Am Controlador"
        SuperTipSettings25.HeaderText = "Intervalo Lecturas UHF"
        SuperTipSettings25.ImageListProvider = Nothing
        SuperTipSettings25.Text = resources.GetString("SuperTipSettings25.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtIntervaloUHF, SuperTipSettings25)
        Me.txtIntervaloUHF.TabIndex = 17
        Me.txtIntervaloUHF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtIntervaloUHF.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtPuntosControl
        '
        Me.txtPuntosControl.Location = New System.Drawing.Point(112, 94)
        Me.txtPuntosControl.Name = "txtPuntosControl"
        Me.txtPuntosControl.Size = New System.Drawing.Size(269, 20)
        SuperTipSettings26.FooterText = "Configuración Am Controlador"
        SuperTipSettings26.HeaderText = "Puntos de Control"
        SuperTipSettings26.ImageListProvider = Nothing
        SuperTipSettings26.Text = "Permite que solo se gestionen los puntos de control especificados. Estos se debe" &
    "n especificar usando los códigos de terminal separados por "";"""
        Me.JanusSuperTip1.SetSuperTip(Me.txtPuntosControl, SuperTipSettings26)
        Me.txtPuntosControl.TabIndex = 20
        Me.txtPuntosControl.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtPuntosControl.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkAccesoExteriorObligatorioMaestras
        '
        Me.chkAccesoExteriorObligatorioMaestras.Location = New System.Drawing.Point(542, 158)
        Me.chkAccesoExteriorObligatorioMaestras.Name = "chkAccesoExteriorObligatorioMaestras"
        Me.chkAccesoExteriorObligatorioMaestras.Size = New System.Drawing.Size(129, 23)
        SuperTipSettings27.FooterText = "Configuración Am Controlador"
        SuperTipSettings27.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings27.ImageListProvider = Nothing
        SuperTipSettings27.Text = resources.GetString("SuperTipSettings27.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkAccesoExteriorObligatorioMaestras, SuperTipSettings27)
        Me.chkAccesoExteriorObligatorioMaestras.TabIndex = 21
        Me.chkAccesoExteriorObligatorioMaestras.Text = "Incluir ID Maestros"
        Me.chkAccesoExteriorObligatorioMaestras.ToolTipText = "Esta opción solo se debe activar si tenemos puntos de control interiores y se quie" &
    "re forzar que primero se acceda por un punto exterior"
        Me.chkAccesoExteriorObligatorioMaestras.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkMostrarEstadisticas
        '
        Me.chkMostrarEstadisticas.Location = New System.Drawing.Point(15, 179)
        Me.chkMostrarEstadisticas.Name = "chkMostrarEstadisticas"
        Me.chkMostrarEstadisticas.Size = New System.Drawing.Size(275, 23)
        SuperTipSettings28.FooterText = "Configuración Am Controlador"
        SuperTipSettings28.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings28.ImageListProvider = Nothing
        SuperTipSettings28.Text = resources.GetString("SuperTipSettings28.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkMostrarEstadisticas, SuperTipSettings28)
        Me.chkMostrarEstadisticas.TabIndex = 22
        Me.chkMostrarEstadisticas.Text = "Mostrar estadisticas"
        Me.chkMostrarEstadisticas.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkUsarAntiPassPack
        '
        Me.chkUsarAntiPassPack.Location = New System.Drawing.Point(199, 18)
        Me.chkUsarAntiPassPack.Name = "chkUsarAntiPassPack"
        Me.chkUsarAntiPassPack.Size = New System.Drawing.Size(170, 23)
        SuperTipSettings29.FooterText = "Configuración Am Controlador"
        SuperTipSettings29.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings29.ImageListProvider = Nothing
        SuperTipSettings29.Text = resources.GetString("SuperTipSettings29.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkUsarAntiPassPack, SuperTipSettings29)
        Me.chkUsarAntiPassPack.TabIndex = 23
        Me.chkUsarAntiPassPack.Text = "Activar Anti-Passback"
        Me.chkUsarAntiPassPack.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkAntiPassBackIncluirMaestras
        '
        Me.chkAntiPassBackIncluirMaestras.Enabled = False
        Me.chkAntiPassBackIncluirMaestras.Location = New System.Drawing.Point(199, 41)
        Me.chkAntiPassBackIncluirMaestras.Name = "chkAntiPassBackIncluirMaestras"
        Me.chkAntiPassBackIncluirMaestras.Size = New System.Drawing.Size(182, 23)
        SuperTipSettings30.FooterText = "Configuración Am Controlador"
        SuperTipSettings30.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings30.ImageListProvider = Nothing
        SuperTipSettings30.Text = resources.GetString("SuperTipSettings30.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkAntiPassBackIncluirMaestras, SuperTipSettings30)
        Me.chkAntiPassBackIncluirMaestras.TabIndex = 24
        Me.chkAntiPassBackIncluirMaestras.Text = "Incluir Tarjetas Maestras"
        Me.chkAntiPassBackIncluirMaestras.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkEntradaSalidaManualMotivo
        '
        Me.chkEntradaSalidaManualMotivo.Location = New System.Drawing.Point(167, 11)
        Me.chkEntradaSalidaManualMotivo.Name = "chkEntradaSalidaManualMotivo"
        Me.chkEntradaSalidaManualMotivo.Size = New System.Drawing.Size(129, 23)
        SuperTipSettings31.FooterText = "Configuración Am Controlador"
        SuperTipSettings31.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings31.ImageListProvider = Nothing
        SuperTipSettings31.Text = resources.GetString("SuperTipSettings31.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkEntradaSalidaManualMotivo, SuperTipSettings31)
        Me.chkEntradaSalidaManualMotivo.TabIndex = 28
        Me.chkEntradaSalidaManualMotivo.Text = "Registrar Motivo"
        Me.chkEntradaSalidaManualMotivo.ToolTipText = "Esta opción solo se debe activar si tenemos puntos de control interiores y se quie" &
    "re forzar que primero se acceda por un punto exterior"
        Me.chkEntradaSalidaManualMotivo.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkEntradaSalidaManual
        '
        Me.chkEntradaSalidaManual.Location = New System.Drawing.Point(14, 11)
        Me.chkEntradaSalidaManual.Name = "chkEntradaSalidaManual"
        Me.chkEntradaSalidaManual.Size = New System.Drawing.Size(142, 23)
        SuperTipSettings32.FooterText = "Configuración Am Controlador"
        SuperTipSettings32.HeaderText = "Entrada Salida Manual"
        SuperTipSettings32.ImageListProvider = Nothing
        SuperTipSettings32.Text = resources.GetString("SuperTipSettings32.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkEntradaSalidaManual, SuperTipSettings32)
        Me.chkEntradaSalidaManual.TabIndex = 27
        Me.chkEntradaSalidaManual.Text = "Entrada/Salida Manual"
        Me.chkEntradaSalidaManual.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtTerminalEntradaManual
        '
        Me.txtTerminalEntradaManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTerminalEntradaManual.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtTerminalEntradaManual.ButtonText = "Seleccionar..."
        Me.txtTerminalEntradaManual.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtTerminalEntradaManual.Location = New System.Drawing.Point(88, 71)
        Me.txtTerminalEntradaManual.Name = "txtTerminalEntradaManual"
        Me.txtTerminalEntradaManual.Size = New System.Drawing.Size(589, 20)
        SuperTipSettings33.FooterText = "Configuración Am Controlador"
        SuperTipSettings33.HeaderText = "Ubicación Access"
        SuperTipSettings33.ImageListProvider = Nothing
        SuperTipSettings33.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtTerminalEntradaManual, SuperTipSettings33)
        Me.txtTerminalEntradaManual.TabIndex = 29
        Me.txtTerminalEntradaManual.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtTerminalEntradaManual.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtLectorEntradaManual
        '
        Me.txtLectorEntradaManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLectorEntradaManual.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtLectorEntradaManual.ButtonText = "Seleccionar..."
        Me.txtLectorEntradaManual.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtLectorEntradaManual.Location = New System.Drawing.Point(88, 97)
        Me.txtLectorEntradaManual.Name = "txtLectorEntradaManual"
        Me.txtLectorEntradaManual.Size = New System.Drawing.Size(589, 20)
        SuperTipSettings34.FooterText = "Configuración Am Controlador"
        SuperTipSettings34.HeaderText = "Ubicación Access"
        SuperTipSettings34.ImageListProvider = Nothing
        SuperTipSettings34.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtLectorEntradaManual, SuperTipSettings34)
        Me.txtLectorEntradaManual.TabIndex = 32
        Me.txtLectorEntradaManual.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtLectorEntradaManual.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtLectorSalidaManual
        '
        Me.txtLectorSalidaManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLectorSalidaManual.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtLectorSalidaManual.ButtonText = "Seleccionar..."
        Me.txtLectorSalidaManual.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtLectorSalidaManual.Location = New System.Drawing.Point(88, 183)
        Me.txtLectorSalidaManual.Name = "txtLectorSalidaManual"
        Me.txtLectorSalidaManual.Size = New System.Drawing.Size(589, 20)
        SuperTipSettings35.FooterText = "Configuración Am Controlador"
        SuperTipSettings35.HeaderText = "Ubicación Access"
        SuperTipSettings35.ImageListProvider = Nothing
        SuperTipSettings35.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtLectorSalidaManual, SuperTipSettings35)
        Me.txtLectorSalidaManual.TabIndex = 37
        Me.txtLectorSalidaManual.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtLectorSalidaManual.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtTerminalSalidaManual
        '
        Me.txtTerminalSalidaManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTerminalSalidaManual.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtTerminalSalidaManual.ButtonText = "Seleccionar..."
        Me.txtTerminalSalidaManual.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtTerminalSalidaManual.Location = New System.Drawing.Point(88, 157)
        Me.txtTerminalSalidaManual.Name = "txtTerminalSalidaManual"
        Me.txtTerminalSalidaManual.Size = New System.Drawing.Size(589, 20)
        SuperTipSettings36.FooterText = "Configuración Am Controlador"
        SuperTipSettings36.HeaderText = "Ubicación Access"
        SuperTipSettings36.ImageListProvider = Nothing
        SuperTipSettings36.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtTerminalSalidaManual, SuperTipSettings36)
        Me.txtTerminalSalidaManual.TabIndex = 34
        Me.txtTerminalSalidaManual.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtTerminalSalidaManual.VisualStyleManager = Me.VisualStyleManager1
        '
        'EditBox1
        '
        Me.EditBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditBox1.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.EditBox1.ButtonText = "Seleccionar..."
        Me.EditBox1.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.EditBox1.Location = New System.Drawing.Point(88, 172)
        Me.EditBox1.Name = "EditBox1"
        Me.EditBox1.Size = New System.Drawing.Size(607, 20)
        SuperTipSettings37.FooterText = "Configuración Am Controlador"
        SuperTipSettings37.HeaderText = "Ubicación Access"
        SuperTipSettings37.ImageListProvider = Nothing
        SuperTipSettings37.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.EditBox1, SuperTipSettings37)
        Me.EditBox1.TabIndex = 37
        Me.EditBox1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.EditBox1.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkSoloVisor
        '
        Me.chkSoloVisor.Location = New System.Drawing.Point(389, 179)
        Me.chkSoloVisor.Name = "chkSoloVisor"
        Me.chkSoloVisor.Size = New System.Drawing.Size(207, 23)
        SuperTipSettings38.FooterText = "Configuración Am Controlador"
        SuperTipSettings38.HeaderText = "Dispositivo Identificación Requerido"
        SuperTipSettings38.ImageListProvider = Nothing
        SuperTipSettings38.Text = resources.GetString("SuperTipSettings38.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.chkSoloVisor, SuperTipSettings38)
        Me.chkSoloVisor.TabIndex = 25
        Me.chkSoloVisor.Text = "Activar modo visor de accesos"
        Me.chkSoloVisor.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtIntervaloVisorAccesos
        '
        Me.txtIntervaloVisorAccesos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIntervaloVisorAccesos.Location = New System.Drawing.Point(631, 182)
        Me.txtIntervaloVisorAccesos.Maximum = 1440
        Me.txtIntervaloVisorAccesos.Name = "txtIntervaloVisorAccesos"
        Me.txtIntervaloVisorAccesos.Size = New System.Drawing.Size(55, 20)
        SuperTipSettings39.FooterText = "Configuración Am Controlador"
        SuperTipSettings39.HeaderText = "Intervalo Lecturas UHF"
        SuperTipSettings39.ImageListProvider = Nothing
        SuperTipSettings39.Text = resources.GetString("SuperTipSettings39.Text")
        Me.JanusSuperTip1.SetSuperTip(Me.txtIntervaloVisorAccesos, SuperTipSettings39)
        Me.txtIntervaloVisorAccesos.TabIndex = 26
        Me.txtIntervaloVisorAccesos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtIntervaloVisorAccesos.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtIntervaloSincronizacionCSV
        '
        Me.txtIntervaloSincronizacionCSV.Location = New System.Drawing.Point(140, 46)
        Me.txtIntervaloSincronizacionCSV.Name = "txtIntervaloSincronizacionCSV"
        Me.txtIntervaloSincronizacionCSV.Size = New System.Drawing.Size(93, 20)
        SuperTipSettings40.FooterText = "Configuración Am Controlador"
        SuperTipSettings40.HeaderText = "Puntos de Control"
        SuperTipSettings40.ImageListProvider = Nothing
        SuperTipSettings40.Text = "Permite que solo se gestionen los puntos de control especificados. Estos se debe" &
    "n especificar usando los códigos de terminal separados por "";"""
        Me.JanusSuperTip1.SetSuperTip(Me.txtIntervaloSincronizacionCSV, SuperTipSettings40)
        Me.txtIntervaloSincronizacionCSV.TabIndex = 22
        Me.txtIntervaloSincronizacionCSV.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtIntervaloSincronizacionCSV.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtRutaCSVSincroDispID
        '
        Me.txtRutaCSVSincroDispID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRutaCSVSincroDispID.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.TextButton
        Me.txtRutaCSVSincroDispID.ButtonText = "Seleccionar..."
        Me.txtRutaCSVSincroDispID.HoverMode = Janus.Windows.GridEX.HoverMode.Combined
        Me.txtRutaCSVSincroDispID.Location = New System.Drawing.Point(140, 20)
        Me.txtRutaCSVSincroDispID.Name = "txtRutaCSVSincroDispID"
        Me.txtRutaCSVSincroDispID.Size = New System.Drawing.Size(562, 20)
        SuperTipSettings41.FooterText = "Configuración Am Controlador"
        SuperTipSettings41.HeaderText = "Ubicación Access"
        SuperTipSettings41.ImageListProvider = Nothing
        SuperTipSettings41.Text = "Haga clic sobre el botón ""Seleccionar"" para establecer la ubicación de la base de " &
    "datos Access que contiene los datos de la aplicación AM/Accesos."
        Me.JanusSuperTip1.SetSuperTip(Me.txtRutaCSVSincroDispID, SuperTipSettings41)
        Me.txtRutaCSVSincroDispID.TabIndex = 30
        Me.txtRutaCSVSincroDispID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.txtRutaCSVSincroDispID.VisualStyleManager = Me.VisualStyleManager1
        '
        'gdDatos
        '
        Me.gdDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gdDatos.Controls.Add(Me.uitOpciones)
        Me.gdDatos.Controls.Add(Me.gbUbicacion)
        Me.gdDatos.Location = New System.Drawing.Point(0, 4)
        Me.gdDatos.Name = "gdDatos"
        Me.gdDatos.Size = New System.Drawing.Size(738, 572)
        Me.gdDatos.TabIndex = 0
        Me.gdDatos.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.gdDatos.VisualStyleManager = Me.VisualStyleManager1
        '
        'uitOpciones
        '
        Me.uitOpciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitOpciones.Location = New System.Drawing.Point(6, 180)
        Me.uitOpciones.Name = "uitOpciones"
        Me.uitOpciones.Size = New System.Drawing.Size(726, 386)
        Me.uitOpciones.TabIndex = 7
        Me.uitOpciones.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3, Me.UiTabPage4, Me.UiTabPage5})
        Me.uitOpciones.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2010
        Me.uitOpciones.VisualStyleManager = Me.VisualStyleManager1
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.gbOpciones)
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(724, 364)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Opciones Generales"
        '
        'gbOpciones
        '
        Me.gbOpciones.Controls.Add(Me.Label32)
        Me.gbOpciones.Controls.Add(Me.txtIntervaloVisorAccesos)
        Me.gbOpciones.Controls.Add(Me.chkSoloVisor)
        Me.gbOpciones.Controls.Add(Me.chkAntiPassBackIncluirMaestras)
        Me.gbOpciones.Controls.Add(Me.chkUsarAntiPassPack)
        Me.gbOpciones.Controls.Add(Me.chkMostrarEstadisticas)
        Me.gbOpciones.Controls.Add(Me.chkAccesoExteriorObligatorioMaestras)
        Me.gbOpciones.Controls.Add(Me.txtPuntosControl)
        Me.gbOpciones.Controls.Add(Me.Label24)
        Me.gbOpciones.Controls.Add(Me.Label23)
        Me.gbOpciones.Controls.Add(Me.txtIntervaloUHF)
        Me.gbOpciones.Controls.Add(Me.Label17)
        Me.gbOpciones.Controls.Add(Me.chkAccesoExteriorObligatorio)
        Me.gbOpciones.Controls.Add(Me.chkExportacionFichajes)
        Me.gbOpciones.Controls.Add(Me.chkSincroAutoMaestras)
        Me.gbOpciones.Controls.Add(Me.chkIncluirMaestrasControlAforo)
        Me.gbOpciones.Controls.Add(Me.gbDimensiones)
        Me.gbOpciones.Controls.Add(Me.gbColumnas)
        Me.gbOpciones.Controls.Add(Me.chkPuntosControl)
        Me.gbOpciones.Controls.Add(Me.chkTCP)
        Me.gbOpciones.Controls.Add(Me.Label14)
        Me.gbOpciones.Controls.Add(Me.txtIntervaloLipsoft)
        Me.gbOpciones.Controls.Add(Me.Label13)
        Me.gbOpciones.Controls.Add(Me.chkComprobarTarjetas)
        Me.gbOpciones.Controls.Add(Me.txtIntervaloAltaSSB)
        Me.gbOpciones.Controls.Add(Me.Label11)
        Me.gbOpciones.Controls.Add(Me.Label12)
        Me.gbOpciones.Controls.Add(Me.txtIntervaloMuestreoSSB)
        Me.gbOpciones.Controls.Add(Me.txtPuertoTCP)
        Me.gbOpciones.Controls.Add(Me.txtMargen)
        Me.gbOpciones.Controls.Add(Me.Label9)
        Me.gbOpciones.Controls.Add(Me.Label6)
        Me.gbOpciones.Controls.Add(Me.Label8)
        Me.gbOpciones.Controls.Add(Me.Label7)
        Me.gbOpciones.Controls.Add(Me.Label2)
        Me.gbOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbOpciones.Location = New System.Drawing.Point(0, 0)
        Me.gbOpciones.Name = "gbOpciones"
        Me.gbOpciones.Size = New System.Drawing.Size(724, 364)
        Me.gbOpciones.TabIndex = 2
        Me.gbOpciones.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.gbOpciones.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(692, 186)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(27, 13)
        Me.Label32.TabIndex = 27
        Me.Label32.Text = "seg."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(13, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 13)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Puntos de Control"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(692, 103)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "seg."
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(438, 101)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Intervalo Lectura UHF"
        '
        'gbDimensiones
        '
        Me.gbDimensiones.Controls.Add(Me.txtTamañoFuente)
        Me.gbDimensiones.Controls.Add(Me.Label16)
        Me.gbDimensiones.Controls.Add(Me.txtAltoFila)
        Me.gbDimensiones.Controls.Add(Me.Label15)
        Me.gbDimensiones.Location = New System.Drawing.Point(390, 208)
        Me.gbDimensiones.Name = "gbDimensiones"
        Me.gbDimensiones.Size = New System.Drawing.Size(277, 96)
        Me.gbDimensiones.TabIndex = 11
        Me.gbDimensiones.Text = "Dimensiones Fila"
        Me.gbDimensiones.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.gbDimensiones.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(59, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Tamaño Fuente"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(59, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Alto Fila"
        '
        'gbColumnas
        '
        Me.gbColumnas.Controls.Add(Me.chkDetalleRechazo)
        Me.gbColumnas.Controls.Add(Me.chkPersonalizarColumnas)
        Me.gbColumnas.Controls.Add(Me.chkEntSalida)
        Me.gbColumnas.Controls.Add(Me.chkHora)
        Me.gbColumnas.Controls.Add(Me.chkFecha)
        Me.gbColumnas.Controls.Add(Me.chkLector)
        Me.gbColumnas.Controls.Add(Me.chkTerminal)
        Me.gbColumnas.Controls.Add(Me.chkUsuario)
        Me.gbColumnas.Controls.Add(Me.chkFoto)
        Me.gbColumnas.Controls.Add(Me.chkAutorizado)
        Me.gbColumnas.Location = New System.Drawing.Point(16, 208)
        Me.gbColumnas.Name = "gbColumnas"
        Me.gbColumnas.Size = New System.Drawing.Size(366, 96)
        Me.gbColumnas.TabIndex = 10
        Me.gbColumnas.Text = "Columnas"
        Me.gbColumnas.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.gbColumnas.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkDetalleRechazo
        '
        Me.chkDetalleRechazo.Location = New System.Drawing.Point(235, 70)
        Me.chkDetalleRechazo.Name = "chkDetalleRechazo"
        Me.chkDetalleRechazo.Size = New System.Drawing.Size(113, 18)
        Me.chkDetalleRechazo.TabIndex = 9
        Me.chkDetalleRechazo.Text = "Detalle Rechazo"
        Me.chkDetalleRechazo.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkDetalleRechazo.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkPersonalizarColumnas
        '
        Me.chkPersonalizarColumnas.Location = New System.Drawing.Point(9, 0)
        Me.chkPersonalizarColumnas.Name = "chkPersonalizarColumnas"
        Me.chkPersonalizarColumnas.Size = New System.Drawing.Size(152, 18)
        Me.chkPersonalizarColumnas.TabIndex = 8
        Me.chkPersonalizarColumnas.Text = "Personalizar Columnas"
        Me.chkPersonalizarColumnas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkPersonalizarColumnas.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkEntSalida
        '
        Me.chkEntSalida.Location = New System.Drawing.Point(235, 45)
        Me.chkEntSalida.Name = "chkEntSalida"
        Me.chkEntSalida.Size = New System.Drawing.Size(113, 18)
        Me.chkEntSalida.TabIndex = 7
        Me.chkEntSalida.Text = "Entrada/Salida"
        Me.chkEntSalida.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkEntSalida.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkHora
        '
        Me.chkHora.Location = New System.Drawing.Point(235, 20)
        Me.chkHora.Name = "chkHora"
        Me.chkHora.Size = New System.Drawing.Size(77, 18)
        Me.chkHora.TabIndex = 6
        Me.chkHora.Text = "Hora"
        Me.chkHora.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkHora.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkFecha
        '
        Me.chkFecha.Location = New System.Drawing.Point(125, 70)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(102, 18)
        Me.chkFecha.TabIndex = 5
        Me.chkFecha.Text = "Fecha"
        Me.chkFecha.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkFecha.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkLector
        '
        Me.chkLector.Location = New System.Drawing.Point(125, 45)
        Me.chkLector.Name = "chkLector"
        Me.chkLector.Size = New System.Drawing.Size(77, 18)
        Me.chkLector.TabIndex = 4
        Me.chkLector.Text = "Lector"
        Me.chkLector.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkLector.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkTerminal
        '
        Me.chkTerminal.Location = New System.Drawing.Point(125, 20)
        Me.chkTerminal.Name = "chkTerminal"
        Me.chkTerminal.Size = New System.Drawing.Size(77, 18)
        Me.chkTerminal.TabIndex = 3
        Me.chkTerminal.Text = "Terminal"
        Me.chkTerminal.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkTerminal.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkUsuario
        '
        Me.chkUsuario.Location = New System.Drawing.Point(9, 70)
        Me.chkUsuario.Name = "chkUsuario"
        Me.chkUsuario.Size = New System.Drawing.Size(110, 18)
        Me.chkUsuario.TabIndex = 2
        Me.chkUsuario.Text = "Nombre Usuario"
        Me.chkUsuario.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkUsuario.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkFoto
        '
        Me.chkFoto.Location = New System.Drawing.Point(9, 45)
        Me.chkFoto.Name = "chkFoto"
        Me.chkFoto.Size = New System.Drawing.Size(77, 18)
        Me.chkFoto.TabIndex = 1
        Me.chkFoto.Text = "Foto"
        Me.chkFoto.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkFoto.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkAutorizado
        '
        Me.chkAutorizado.Location = New System.Drawing.Point(9, 20)
        Me.chkAutorizado.Name = "chkAutorizado"
        Me.chkAutorizado.Size = New System.Drawing.Size(77, 18)
        Me.chkAutorizado.TabIndex = 0
        Me.chkAutorizado.Text = "Autorizado"
        Me.chkAutorizado.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkAutorizado.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(692, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "min"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(438, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(129, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Intervalo Muestreo Lipsoft"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(692, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "ms"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(438, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Intervalo Alta SSB"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(167, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "min."
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(692, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ms"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(438, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Intervalo Muestreo SSB"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(13, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Puerto TCP"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(13, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Margen Confianza"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.gbControlPresencia)
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(694, 334)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Control de Presencia"
        '
        'gbControlPresencia
        '
        Me.gbControlPresencia.Controls.Add(Me.chkAMPresencia)
        Me.gbControlPresencia.Controls.Add(Me.UiGroupBox1)
        Me.gbControlPresencia.Controls.Add(Me.gbUbicacionPresenciaAccess)
        Me.gbControlPresencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbControlPresencia.Location = New System.Drawing.Point(0, 0)
        Me.gbControlPresencia.Name = "gbControlPresencia"
        Me.gbControlPresencia.Size = New System.Drawing.Size(694, 334)
        Me.gbControlPresencia.TabIndex = 0
        Me.gbControlPresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkAMPresencia
        '
        Me.chkAMPresencia.Location = New System.Drawing.Point(6, 11)
        Me.chkAMPresencia.Name = "chkAMPresencia"
        Me.chkAMPresencia.Size = New System.Drawing.Size(256, 18)
        Me.chkAMPresencia.TabIndex = 4
        Me.chkAMPresencia.Text = "Registrar accesos como control de presencia"
        Me.chkAMPresencia.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.chkAMPresencia.VisualStyleManager = Me.VisualStyleManager1
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.bpcEsperaPresencia)
        Me.UiGroupBox1.Controls.Add(Me.txtClavePresencia)
        Me.UiGroupBox1.Controls.Add(Me.Label19)
        Me.UiGroupBox1.Controls.Add(Me.Label20)
        Me.UiGroupBox1.Controls.Add(Me.txtUsuarioPresencia)
        Me.UiGroupBox1.Controls.Add(Me.Label21)
        Me.UiGroupBox1.Controls.Add(Me.Label22)
        Me.UiGroupBox1.Controls.Add(Me.cbBaseDatosSqlPresencia)
        Me.UiGroupBox1.Controls.Add(Me.cbServidorSQLPresencia)
        Me.UiGroupBox1.Location = New System.Drawing.Point(6, 100)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(682, 103)
        Me.UiGroupBox1.TabIndex = 3
        Me.UiGroupBox1.Text = "Microsoft SQL Server"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.UiGroupBox1.VisualStyleManager = Me.VisualStyleManager1
        '
        'bpcEsperaPresencia
        '
        Me.bpcEsperaPresencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bpcEsperaPresencia.AutoIncrementFrequency = 100.0R
        Me.bpcEsperaPresencia.BackColor = System.Drawing.Color.Transparent
        Me.bpcEsperaPresencia.BehindTransistionSegmentIsActive = False
        Me.bpcEsperaPresencia.Location = New System.Drawing.Point(646, 40)
        Me.bpcEsperaPresencia.Name = "bpcEsperaPresencia"
        Me.bpcEsperaPresencia.Size = New System.Drawing.Size(30, 30)
        Me.bpcEsperaPresencia.TabIndex = 12
        Me.bpcEsperaPresencia.TransistionSegment = 3
        Me.bpcEsperaPresencia.Visible = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(454, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Clave"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(6, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "BBDD"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(6, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Servidor"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(6, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Usuario"
        '
        'gbUbicacionPresenciaAccess
        '
        Me.gbUbicacionPresenciaAccess.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUbicacionPresenciaAccess.Controls.Add(Me.txtUbicacionAccessPresencia)
        Me.gbUbicacionPresenciaAccess.Controls.Add(Me.Label18)
        Me.gbUbicacionPresenciaAccess.Location = New System.Drawing.Point(6, 42)
        Me.gbUbicacionPresenciaAccess.Name = "gbUbicacionPresenciaAccess"
        Me.gbUbicacionPresenciaAccess.Size = New System.Drawing.Size(682, 52)
        Me.gbUbicacionPresenciaAccess.TabIndex = 2
        Me.gbUbicacionPresenciaAccess.Text = "Microsoft Access"
        Me.gbUbicacionPresenciaAccess.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.gbUbicacionPresenciaAccess.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(9, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Ubicación"
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.gbEntradaSalidaManual)
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(694, 334)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Entrada / Salida Manual"
        '
        'gbEntradaSalidaManual
        '
        Me.gbEntradaSalidaManual.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEntradaSalidaManual.Controls.Add(Me.Label28)
        Me.gbEntradaSalidaManual.Controls.Add(Me.txtLectorSalidaManual)
        Me.gbEntradaSalidaManual.Controls.Add(Me.Label29)
        Me.gbEntradaSalidaManual.Controls.Add(Me.Label30)
        Me.gbEntradaSalidaManual.Controls.Add(Me.txtTerminalSalidaManual)
        Me.gbEntradaSalidaManual.Controls.Add(Me.Label27)
        Me.gbEntradaSalidaManual.Controls.Add(Me.txtLectorEntradaManual)
        Me.gbEntradaSalidaManual.Controls.Add(Me.Label26)
        Me.gbEntradaSalidaManual.Controls.Add(Me.Label25)
        Me.gbEntradaSalidaManual.Controls.Add(Me.txtTerminalEntradaManual)
        Me.gbEntradaSalidaManual.Controls.Add(Me.chkEntradaSalidaManualMotivo)
        Me.gbEntradaSalidaManual.Controls.Add(Me.chkEntradaSalidaManual)
        Me.gbEntradaSalidaManual.Location = New System.Drawing.Point(1, 1)
        Me.gbEntradaSalidaManual.Name = "gbEntradaSalidaManual"
        Me.gbEntradaSalidaManual.Size = New System.Drawing.Size(693, 330)
        Me.gbEntradaSalidaManual.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(11, 187)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 13)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "Lector"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 161)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(47, 13)
        Me.Label29.TabIndex = 36
        Me.Label29.Text = "Terminal"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(11, 131)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(204, 13)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "Punto Control Predeterminado para Salida"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 13)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "Lector"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 75)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 31
        Me.Label26.Text = "Terminal"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(212, 13)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Punto Control Predeterminado para Entrada"
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.gbServicioWindows)
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(694, 334)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Servicio Windows"
        '
        'gbServicioWindows
        '
        Me.gbServicioWindows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbServicioWindows.Controls.Add(Me.btnRefrescarEstado)
        Me.gbServicioWindows.Controls.Add(Me.btnActualizar)
        Me.gbServicioWindows.Controls.Add(Me.btnParar)
        Me.gbServicioWindows.Controls.Add(Me.btnIniciar)
        Me.gbServicioWindows.Controls.Add(Me.btnDesinstalar)
        Me.gbServicioWindows.Controls.Add(Me.btnInstalar)
        Me.gbServicioWindows.Controls.Add(Me.lblVersionSW)
        Me.gbServicioWindows.Controls.Add(Me.Label35)
        Me.gbServicioWindows.Controls.Add(Me.lblUbicacionSW)
        Me.gbServicioWindows.Controls.Add(Me.Label34)
        Me.gbServicioWindows.Controls.Add(Me.lblEstadoSW)
        Me.gbServicioWindows.Controls.Add(Me.Label31)
        Me.gbServicioWindows.Location = New System.Drawing.Point(3, 3)
        Me.gbServicioWindows.Name = "gbServicioWindows"
        Me.gbServicioWindows.Size = New System.Drawing.Size(688, 328)
        Me.gbServicioWindows.TabIndex = 1
        '
        'btnRefrescarEstado
        '
        Me.btnRefrescarEstado.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnRefrescarEstado.Location = New System.Drawing.Point(191, 17)
        Me.btnRefrescarEstado.Name = "btnRefrescarEstado"
        Me.btnRefrescarEstado.Size = New System.Drawing.Size(118, 26)
        Me.btnRefrescarEstado.TabIndex = 12
        Me.btnRefrescarEstado.Text = "Refrescar Estado"
        Me.btnRefrescarEstado.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnRefrescarEstado.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnActualizar
        '
        Me.btnActualizar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnActualizar.Location = New System.Drawing.Point(563, 126)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(100, 36)
        Me.btnActualizar.TabIndex = 11
        Me.btnActualizar.Text = "Actualizar"
        Me.btnActualizar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnActualizar.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnParar
        '
        Me.btnParar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnParar.Location = New System.Drawing.Point(439, 126)
        Me.btnParar.Name = "btnParar"
        Me.btnParar.Size = New System.Drawing.Size(103, 36)
        Me.btnParar.TabIndex = 10
        Me.btnParar.Text = "Parar"
        Me.btnParar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnParar.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnIniciar
        '
        Me.btnIniciar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnIniciar.Location = New System.Drawing.Point(315, 126)
        Me.btnIniciar.Name = "btnIniciar"
        Me.btnIniciar.Size = New System.Drawing.Size(103, 36)
        Me.btnIniciar.TabIndex = 9
        Me.btnIniciar.Text = "Iniciar"
        Me.btnIniciar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnIniciar.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnDesinstalar
        '
        Me.btnDesinstalar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnDesinstalar.Location = New System.Drawing.Point(191, 126)
        Me.btnDesinstalar.Name = "btnDesinstalar"
        Me.btnDesinstalar.Size = New System.Drawing.Size(103, 36)
        Me.btnDesinstalar.TabIndex = 8
        Me.btnDesinstalar.Text = "Desinstalar"
        Me.btnDesinstalar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnDesinstalar.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnInstalar
        '
        Me.btnInstalar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnInstalar.Location = New System.Drawing.Point(67, 126)
        Me.btnInstalar.Name = "btnInstalar"
        Me.btnInstalar.Size = New System.Drawing.Size(103, 36)
        Me.btnInstalar.TabIndex = 7
        Me.btnInstalar.Text = "Instalar"
        Me.btnInstalar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnInstalar.VisualStyleManager = Me.VisualStyleManager1
        '
        'lblVersionSW
        '
        Me.lblVersionSW.BackColor = System.Drawing.Color.PowderBlue
        Me.lblVersionSW.Location = New System.Drawing.Point(67, 88)
        Me.lblVersionSW.Name = "lblVersionSW"
        Me.lblVersionSW.Size = New System.Drawing.Size(119, 26)
        Me.lblVersionSW.TabIndex = 6
        Me.lblVersionSW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(9, 95)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 13)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Versión"
        '
        'lblUbicacionSW
        '
        Me.lblUbicacionSW.BackColor = System.Drawing.Color.PowderBlue
        Me.lblUbicacionSW.Location = New System.Drawing.Point(67, 52)
        Me.lblUbicacionSW.Name = "lblUbicacionSW"
        Me.lblUbicacionSW.Size = New System.Drawing.Size(625, 26)
        Me.lblUbicacionSW.TabIndex = 4
        Me.lblUbicacionSW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(9, 59)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Ubicación"
        '
        'lblEstadoSW
        '
        Me.lblEstadoSW.BackColor = System.Drawing.Color.PowderBlue
        Me.lblEstadoSW.Location = New System.Drawing.Point(67, 17)
        Me.lblEstadoSW.Name = "lblEstadoSW"
        Me.lblEstadoSW.Size = New System.Drawing.Size(119, 26)
        Me.lblEstadoSW.TabIndex = 2
        Me.lblEstadoSW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(9, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Estado"
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.gbCSV)
        Me.UiTabPage5.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(714, 354)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = "Sincronización CSV Disp ID"
        '
        'gbCSV
        '
        Me.gbCSV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCSV.Controls.Add(Me.lblTextoIntervaloSincronizacionSeg)
        Me.gbCSV.Controls.Add(Me.lblTextoIntervaloSincronizacion)
        Me.gbCSV.Controls.Add(Me.txtRutaCSVSincroDispID)
        Me.gbCSV.Controls.Add(Me.txtIntervaloSincronizacionCSV)
        Me.gbCSV.Controls.Add(Me.Label33)
        Me.gbCSV.Location = New System.Drawing.Point(3, 3)
        Me.gbCSV.Name = "gbCSV"
        Me.gbCSV.Size = New System.Drawing.Size(708, 350)
        Me.gbCSV.TabIndex = 0
        '
        'lblTextoIntervaloSincronizacionSeg
        '
        Me.lblTextoIntervaloSincronizacionSeg.AutoSize = True
        Me.lblTextoIntervaloSincronizacionSeg.BackColor = System.Drawing.Color.Transparent
        Me.lblTextoIntervaloSincronizacionSeg.Location = New System.Drawing.Point(239, 50)
        Me.lblTextoIntervaloSincronizacionSeg.Name = "lblTextoIntervaloSincronizacionSeg"
        Me.lblTextoIntervaloSincronizacionSeg.Size = New System.Drawing.Size(26, 13)
        Me.lblTextoIntervaloSincronizacionSeg.TabIndex = 32
        Me.lblTextoIntervaloSincronizacionSeg.Text = "min."
        '
        'lblTextoIntervaloSincronizacion
        '
        Me.lblTextoIntervaloSincronizacion.AutoSize = True
        Me.lblTextoIntervaloSincronizacion.BackColor = System.Drawing.Color.Transparent
        Me.lblTextoIntervaloSincronizacion.Location = New System.Drawing.Point(14, 50)
        Me.lblTextoIntervaloSincronizacion.Name = "lblTextoIntervaloSincronizacion"
        Me.lblTextoIntervaloSincronizacion.Size = New System.Drawing.Size(120, 13)
        Me.lblTextoIntervaloSincronizacion.TabIndex = 31
        Me.lblTextoIntervaloSincronizacion.Text = "Intervalo Sincronización"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(14, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(126, 13)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Ruta CSV Sincronización"
        '
        'gbUbicacion
        '
        Me.gbUbicacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUbicacion.Controls.Add(Me.bbUbicacion)
        Me.gbUbicacion.Location = New System.Drawing.Point(6, 11)
        Me.gbUbicacion.Name = "gbUbicacion"
        Me.gbUbicacion.Size = New System.Drawing.Size(726, 163)
        Me.gbUbicacion.TabIndex = 0
        Me.gbUbicacion.Text = "Ubicación Base de Datos"
        Me.gbUbicacion.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.gbUbicacion.VisualStyleManager = Me.VisualStyleManager1
        '
        'bbUbicacion
        '
        Me.bbUbicacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bbUbicacion.Controls.Add(Me.ButtonBarContainerControl1)
        Me.bbUbicacion.Controls.Add(Me.ButtonBarContainerControl2)
        Grupo_Access.Container = True
        Grupo_Access.ContainerControl = Me.ButtonBarContainerControl2
        Grupo_Access.Key = "Access"
        Grupo_Access.Text = "Microsoft Access"
        Grupo_Sql.Container = True
        Grupo_Sql.ContainerControl = Me.ButtonBarContainerControl1
        Grupo_Sql.Key = "Sql"
        Grupo_Sql.Text = "Sql Server"
        Me.bbUbicacion.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {Grupo_Access, Grupo_Sql})
        Me.bbUbicacion.Location = New System.Drawing.Point(6, 19)
        Me.bbUbicacion.Name = "bbUbicacion"
        Me.bbUbicacion.Size = New System.Drawing.Size(714, 139)
        Me.bbUbicacion.TabIndex = 0
        Me.bbUbicacion.Text = "Ubicación Datos"
        Me.bbUbicacion.VisualStyle = Janus.Windows.ButtonBar.VisualStyle.Office2010
        Me.bbUbicacion.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardar.Icon = CType(resources.GetObject("btnGuardar.Icon"), System.Drawing.Icon)
        Me.btnGuardar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnGuardar.Location = New System.Drawing.Point(498, 582)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(118, 52)
        Me.btnGuardar.TabIndex = 5
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnGuardar.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.Icon = CType(resources.GetObject("btnSalir.Icon"), System.Drawing.Icon)
        Me.btnSalir.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnSalir.Location = New System.Drawing.Point(620, 582)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(118, 52)
        Me.btnSalir.TabIndex = 6
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnSalir.VisualStyleManager = Me.VisualStyleManager1
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'frmConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(787, 703)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.gdDatos)
        Me.Controls.Add(Me.rbBarraEstado)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConfiguracion"
        Me.Text = "Configuración"
        Me.ButtonBarContainerControl2.ResumeLayout(False)
        Me.ButtonBarContainerControl2.PerformLayout()
        Me.ButtonBarContainerControl1.ResumeLayout(False)
        Me.ButtonBarContainerControl1.PerformLayout()
        CType(Me.gdDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gdDatos.ResumeLayout(False)
        CType(Me.uitOpciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitOpciones.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.gbOpciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOpciones.ResumeLayout(False)
        Me.gbOpciones.PerformLayout()
        CType(Me.gbDimensiones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDimensiones.ResumeLayout(False)
        Me.gbDimensiones.PerformLayout()
        CType(Me.gbColumnas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbColumnas.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.gbControlPresencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbControlPresencia.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.gbUbicacionPresenciaAccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUbicacionPresenciaAccess.ResumeLayout(False)
        Me.gbUbicacionPresenciaAccess.PerformLayout()
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.gbEntradaSalidaManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEntradaSalidaManual.ResumeLayout(False)
        Me.gbEntradaSalidaManual.PerformLayout()
        Me.UiTabPage4.ResumeLayout(False)
        CType(Me.gbServicioWindows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbServicioWindows.ResumeLayout(False)
        Me.gbServicioWindows.PerformLayout()
        Me.UiTabPage5.ResumeLayout(False)
        CType(Me.gbCSV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCSV.ResumeLayout(False)
        Me.gbCSV.PerformLayout()
        CType(Me.gbUbicacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUbicacion.ResumeLayout(False)
        CType(Me.bbUbicacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbUbicacion.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
