Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form
#Region " Arquivos "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDemoSyleTia2))
        Me.cLabel_17 = New System.Windows.Forms.Label()
        Me.dllversion = New System.Windows.Forms.Label()
        Me.frmEquipOn = New System.Windows.Forms.GroupBox()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.cFrame_3 = New System.Windows.Forms.GroupBox()
        Me.cmdActivateRelay = New System.Windows.Forms.Button()
        Me.txtRelNum = New System.Windows.Forms.TextBox()
        Me.txtRelTime = New System.Windows.Forms.TextBox()
        Me.cmdSwitchRelayOn = New System.Windows.Forms.Button()
        Me.cmdSwitchRelayOff = New System.Windows.Forms.Button()
        Me.cLabel_3 = New System.Windows.Forms.Label()
        Me.cLabel_4 = New System.Windows.Forms.Label()
        Me.cFrame_4 = New System.Windows.Forms.GroupBox()
        Me.cmdSwitchDigOutOff = New System.Windows.Forms.Button()
        Me.cmdSwitchDigOutOn = New System.Windows.Forms.Button()
        Me.txtOutTime = New System.Windows.Forms.TextBox()
        Me.txtOutNum = New System.Windows.Forms.TextBox()
        Me.cmdActivateDigOut = New System.Windows.Forms.Button()
        Me.cLabel_6 = New System.Windows.Forms.Label()
        Me.cLabel_5 = New System.Windows.Forms.Label()
        Me.cFrame_7 = New System.Windows.Forms.GroupBox()
        Me.cmdEnableOptBar = New System.Windows.Forms.Button()
        Me.cmdDisableOptBar = New System.Windows.Forms.Button()
        Me.cFrame_5 = New System.Windows.Forms.GroupBox()
        Me.txtDisplayLine1 = New System.Windows.Forms.TextBox()
        Me.txtDisplayLine2 = New System.Windows.Forms.TextBox()
        Me.cmdClrDisplay = New System.Windows.Forms.Button()
        Me.cmdActivateBacklight = New System.Windows.Forms.Button()
        Me.cmdSwitchBacklightOn = New System.Windows.Forms.Button()
        Me.cmdSwitchBacklightOff = New System.Windows.Forms.Button()
        Me.cmdWrDisplay = New System.Windows.Forms.Button()
        Me.cmdWrDisplay2 = New System.Windows.Forms.Button()
        Me.cFrame_6 = New System.Windows.Forms.GroupBox()
        Me.txtReader = New System.Windows.Forms.TextBox()
        Me.cmdGetStatusReader = New System.Windows.Forms.Button()
        Me.cLabel_7 = New System.Windows.Forms.Label()
        Me.cFrame_8 = New System.Windows.Forms.GroupBox()
        Me.cmdFWVersion = New System.Windows.Forms.Button()
        Me.cmdInstantMatching = New System.Windows.Forms.Button()
        Me.cmdGetMinutiae = New System.Windows.Forms.Button()
        Me.chkProHV = New System.Windows.Forms.RadioButton()
        Me.chkProHD = New System.Windows.Forms.RadioButton()
        Me.cFrame_9 = New System.Windows.Forms.GroupBox()
        Me.txtOutputFP = New System.Windows.Forms.TextBox()
        Me.txtUART = New System.Windows.Forms.TextBox()
        Me.cmdOutputUART = New System.Windows.Forms.Button()
        Me.cFrame_14 = New System.Windows.Forms.GroupBox()
        Me.cClearCrashInfo = New System.Windows.Forms.Button()
        Me.cGetCrashInfo = New System.Windows.Forms.Button()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cFrame_10 = New System.Windows.Forms.GroupBox()
        Me.txtUserNum = New System.Windows.Forms.TextBox()
        Me.cmdUserDel = New System.Windows.Forms.Button()
        Me.cmdUserDelAll = New System.Windows.Forms.Button()
        Me.txtUserId = New System.Windows.Forms.TextBox()
        Me.cmdSaveDB = New System.Windows.Forms.Button()
        Me.cmdLoadDB = New System.Windows.Forms.Button()
        Me.cLabel_9 = New System.Windows.Forms.Label()
        Me.cLabel_8 = New System.Windows.Forms.Label()
        Me.cFrame_18 = New System.Windows.Forms.GroupBox()
        Me.txtQuality1 = New System.Windows.Forms.TextBox()
        Me.cmdGetTemplate = New System.Windows.Forms.Button()
        Me.txtQuality2 = New System.Windows.Forms.TextBox()
        Me.cmdAddBio = New System.Windows.Forms.Button()
        Me.cLabel_22 = New System.Windows.Forms.Label()
        Me.cFrame_16 = New System.Windows.Forms.GroupBox()
        Me.cmdWriteOp = New System.Windows.Forms.Button()
        Me.cmdReadOp = New System.Windows.Forms.Button()
        Me.txtNumAdaptive = New System.Windows.Forms.TextBox()
        Me.chOpAdaptive = New System.Windows.Forms.CheckBox()
        Me.chOpLatent = New System.Windows.Forms.CheckBox()
        Me.cmdEnterMasterMode = New System.Windows.Forms.Button()
        Me.cLabel_20 = New System.Windows.Forms.Label()
        Me.cFrame_17 = New System.Windows.Forms.GroupBox()
        Me.cmdGetHamsterTemplate = New System.Windows.Forms.Button()
        Me.txtHamsterQuality = New System.Windows.Forms.TextBox()
        Me.cmdAddHamster = New System.Windows.Forms.Button()
        Me.cLabel_21 = New System.Windows.Forms.Label()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cFrame_11 = New System.Windows.Forms.GroupBox()
        Me.cmdUserIdentifyHamster = New System.Windows.Forms.Button()
        Me.cmdUserIdentifySyleTia2 = New System.Windows.Forms.Button()
        Me.chkModoAuto = New System.Windows.Forms.CheckBox()
        Me.cFrame_12 = New System.Windows.Forms.GroupBox()
        Me.cFrame_13 = New System.Windows.Forms.GroupBox()
        Me.txtTimeScan = New System.Windows.Forms.TextBox()
        Me.txtTimeSearch = New System.Windows.Forms.TextBox()
        Me.txtTimeTotal = New System.Windows.Forms.TextBox()
        Me.cLabel_14 = New System.Windows.Forms.Label()
        Me.cLabel_11 = New System.Windows.Forms.Label()
        Me.cLabel_15 = New System.Windows.Forms.Label()
        Me.cLabel_12 = New System.Windows.Forms.Label()
        Me.cLabel_16 = New System.Windows.Forms.Label()
        Me.cLabel_13 = New System.Windows.Forms.Label()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.cLabel_10 = New System.Windows.Forms.Label()
        Me.frmEquipOff = New System.Windows.Forms.GroupBox()
        Me.SSTab2 = New System.Windows.Forms.TabControl()
        Me._SSTab2_TabPage0 = New System.Windows.Forms.TabPage()
        Me.OF_cmdUnLock = New System.Windows.Forms.Button()
        Me.OF_cmdLock = New System.Windows.Forms.Button()
        Me.OF_cFrame_0 = New System.Windows.Forms.GroupBox()
        Me.OF_cmdSetOfflineModeF = New System.Windows.Forms.Button()
        Me.OF_cmdSetOfflineModeN = New System.Windows.Forms.Button()
        Me.OF_cFrame_1 = New System.Windows.Forms.GroupBox()
        Me.OF_cmdAccessValidation = New System.Windows.Forms.Button()
        Me.OF_OptVal1 = New System.Windows.Forms.RadioButton()
        Me.OF_OptVal2 = New System.Windows.Forms.RadioButton()
        Me.OF_OptVal3 = New System.Windows.Forms.RadioButton()
        Me.OF_OptVal4 = New System.Windows.Forms.RadioButton()
        Me.OF_cFrame_4 = New System.Windows.Forms.GroupBox()
        Me.OF_cFrame_5 = New System.Windows.Forms.GroupBox()
        Me.OF_cmdOutputUART = New System.Windows.Forms.Button()
        Me.OF_txtUART = New System.Windows.Forms.TextBox()
        Me.OF_txtOutputFP = New System.Windows.Forms.TextBox()
        Me.OF_chkProHD = New System.Windows.Forms.RadioButton()
        Me.OF_chkProHV = New System.Windows.Forms.RadioButton()
        Me.OF_cmdGetMinutiae = New System.Windows.Forms.Button()
        Me.OF_cmdInstantMatching = New System.Windows.Forms.Button()
        Me.OF_cmd_FWVersion = New System.Windows.Forms.Button()
        Me.OF_cFrame_3 = New System.Windows.Forms.GroupBox()
        Me.OF_CmdSetTimeHV = New System.Windows.Forms.Button()
        Me.OF_CmdGetTimeHV = New System.Windows.Forms.Button()
        Me.OF_cFrame_2 = New System.Windows.Forms.GroupBox()
        Me.OF_CmdDelAllTALog = New System.Windows.Forms.Button()
        Me.OF_txtTALog2 = New System.Windows.Forms.TextBox()
        Me.OF_txtTALog1 = New System.Windows.Forms.TextBox()
        Me.OF_cmdGetTALog = New System.Windows.Forms.Button()
        Me.OF_cmdGetTALogCount = New System.Windows.Forms.Button()
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
        Me.OF_cFrame_7 = New System.Windows.Forms.GroupBox()
        Me.OF_cFrame_9 = New System.Windows.Forms.GroupBox()
        Me.OF_cmdGetKBio1 = New System.Windows.Forms.Button()
        Me.OF_cmdGetKBio2 = New System.Windows.Forms.Button()
        Me.OF_cFrame_8 = New System.Windows.Forms.GroupBox()
        Me.OF_cmdGetHamster = New System.Windows.Forms.Button()
        Me.OF_cFrame_10 = New System.Windows.Forms.GroupBox()
        Me.OF_cFPUserDelAll = New System.Windows.Forms.Button()
        Me.OF_cFPUserAdd = New System.Windows.Forms.Button()
        Me.OF_cFPUserDel = New System.Windows.Forms.Button()
        Me.OF_cFPUserGetList = New System.Windows.Forms.Button()
        Me.OF_tFPUserId = New System.Windows.Forms.TextBox()
        Me.OF_cLabel_1 = New System.Windows.Forms.Label()
        Me.OF_cFrame_6 = New System.Windows.Forms.GroupBox()
        Me.OF_tUserId = New System.Windows.Forms.TextBox()
        Me.OF_cUserChk = New System.Windows.Forms.Button()
        Me.OF_cUserGet = New System.Windows.Forms.Button()
        Me.OF_cUserNum = New System.Windows.Forms.Button()
        Me.OF_cUserDelAll = New System.Windows.Forms.Button()
        Me.OF_cUserDel = New System.Windows.Forms.Button()
        Me.OF_cUserAdd = New System.Windows.Forms.Button()
        Me.OF_cLabel_0 = New System.Windows.Forms.Label()
        Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage()
        Me.OF_cmdMarCancel = New System.Windows.Forms.Button()
        Me.OF_cmdMarLoad = New System.Windows.Forms.Button()
        Me.OF_cmdMarSave = New System.Windows.Forms.Button()
        Me.OF_cmdMarClear = New System.Windows.Forms.Button()
        Me.OF_DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cLabel_29 = New System.Windows.Forms.Panel()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cIdioma07 = New System.Windows.Forms.PictureBox()
        Me.cIdioma06 = New System.Windows.Forms.PictureBox()
        Me.cIdioma05 = New System.Windows.Forms.PictureBox()
        Me.cIdioma04 = New System.Windows.Forms.PictureBox()
        Me.comtab = New System.Windows.Forms.TabControl()
        Me.serialcom = New System.Windows.Forms.TabPage()
        Me.clabel_33 = New System.Windows.Forms.Label()
        Me.cEditVelCOM = New System.Windows.Forms.ComboBox()
        Me.clabel_25 = New System.Windows.Forms.Label()
        Me.clabel_24 = New System.Windows.Forms.Label()
        Me.cEditCfgCOM = New System.Windows.Forms.TextBox()
        Me.cmdOpenCOM = New System.Windows.Forms.Button()
        Me.cmdCloseCOM = New System.Windows.Forms.Button()
        Me.tcptab = New System.Windows.Forms.TabPage()
        Me.cLabel_34 = New System.Windows.Forms.Label()
        Me.clabel_26 = New System.Windows.Forms.Label()
        Me.cmdCloseTCP = New System.Windows.Forms.Button()
        Me.cEditCfgTCP = New System.Windows.Forms.TextBox()
        Me.cmdOpenTCP = New System.Windows.Forms.Button()
        Me.udptab = New System.Windows.Forms.TabPage()
        Me.cLabel_35 = New System.Windows.Forms.Label()
        Me.cLabel_23 = New System.Windows.Forms.Label()
        Me.cmdCloseUDP = New System.Windows.Forms.Button()
        Me.cEditCfgUDP = New System.Windows.Forms.TextBox()
        Me.cmdOpenUDP = New System.Windows.Forms.Button()
        Me.ksptab = New System.Windows.Forms.TabPage()
        Me.cLabel_36 = New System.Windows.Forms.Label()
        Me.sLocalPort = New System.Windows.Forms.TextBox()
        Me.txtNodeId = New System.Windows.Forms.TextBox()
        Me.cmdOpenKSP = New System.Windows.Forms.Button()
        Me.txtAppId = New System.Windows.Forms.TextBox()
        Me.cmdCloseKSP = New System.Windows.Forms.Button()
        Me.cEditKSP = New System.Windows.Forms.TextBox()
        Me.cLabel_19 = New System.Windows.Forms.Label()
        Me.cLabel_18 = New System.Windows.Forms.Label()
        Me.cLabel_27 = New System.Windows.Forms.Label()
        Me.cLabel_28 = New System.Windows.Forms.Label()
        Me.kspserver = New System.Windows.Forms.TabPage()
        Me.cLabel_37 = New System.Windows.Forms.Label()
        Me.txtNodeId2 = New System.Windows.Forms.TextBox()
        Me.txtAppId2 = New System.Windows.Forms.TextBox()
        Me.cLabel_32 = New System.Windows.Forms.Label()
        Me.cLabel_31 = New System.Windows.Forms.Label()
        Me.txtLocPortSvr = New System.Windows.Forms.TextBox()
        Me.clabel_30 = New System.Windows.Forms.Label()
        Me.cmdCloseServer = New System.Windows.Forms.Button()
        Me.cmdOpenServer = New System.Windows.Forms.Button()
        Me.cIdioma03 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cIdioma02 = New System.Windows.Forms.PictureBox()
        Me.cIdioma01 = New System.Windows.Forms.PictureBox()
        Me.cFrame_2 = New System.Windows.Forms.GroupBox()
        Me.cmdSetUpSyleTia2 = New System.Windows.Forms.Button()
        Me.cmdConfig = New System.Windows.Forms.Button()
        Me.cmdTestNodeLink = New System.Windows.Forms.Button()
        Me.cmdHotReset = New System.Windows.Forms.Button()
        Me.cmdGetFrwVersion = New System.Windows.Forms.Button()
        Me.cmdActivate0 = New System.Windows.Forms.Button()
        Me.cmdActivate1 = New System.Windows.Forms.Button()
        Me.cmdActivate2 = New System.Windows.Forms.Button()
        Me.cmdActivate3 = New System.Windows.Forms.Button()
        Me.cmdActivateRele = New System.Windows.Forms.Button()
        Me.cmdTxDigitalInput = New System.Windows.Forms.Button()
        Me.cmdSetUpKBio2On = New System.Windows.Forms.Button()
        Me.OF_cmdSetUpKBio2 = New System.Windows.Forms.Button()
        Me.chkCompletVersion = New System.Windows.Forms.CheckBox()
        Me.chkAutoWriteDisplay = New System.Windows.Forms.CheckBox()
        Me.cFrame_1 = New System.Windows.Forms.GroupBox()
        Me.cmdClean = New System.Windows.Forms.Button()
        Me.txtEvent = New System.Windows.Forms.TextBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.txtStatusHamster = New System.Windows.Forms.TextBox()
        Me.cLabel_0 = New System.Windows.Forms.Label()
        Me.cLabel_1 = New System.Windows.Forms.Label()
        Me.cLabel_2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.frmEquipOn.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.cFrame_3.SuspendLayout()
        Me.cFrame_4.SuspendLayout()
        Me.cFrame_7.SuspendLayout()
        Me.cFrame_5.SuspendLayout()
        Me.cFrame_6.SuspendLayout()
        Me.cFrame_8.SuspendLayout()
        Me.cFrame_9.SuspendLayout()
        Me.cFrame_14.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.cFrame_10.SuspendLayout()
        Me.cFrame_18.SuspendLayout()
        Me.cFrame_16.SuspendLayout()
        Me.cFrame_17.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.cFrame_11.SuspendLayout()
        Me.cFrame_12.SuspendLayout()
        Me.cFrame_13.SuspendLayout()
        Me.frmEquipOff.SuspendLayout()
        Me.SSTab2.SuspendLayout()
        Me._SSTab2_TabPage0.SuspendLayout()
        Me.OF_cFrame_0.SuspendLayout()
        Me.OF_cFrame_1.SuspendLayout()
        Me.OF_cFrame_4.SuspendLayout()
        Me.OF_cFrame_5.SuspendLayout()
        Me.OF_cFrame_3.SuspendLayout()
        Me.OF_cFrame_2.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.OF_cFrame_7.SuspendLayout()
        Me.OF_cFrame_9.SuspendLayout()
        Me.OF_cFrame_8.SuspendLayout()
        Me.OF_cFrame_10.SuspendLayout()
        Me.OF_cFrame_6.SuspendLayout()
        Me.SSTab2_TabPage2.SuspendLayout()
        CType(Me.OF_DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cLabel_29.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.comtab.SuspendLayout()
        Me.serialcom.SuspendLayout()
        Me.tcptab.SuspendLayout()
        Me.udptab.SuspendLayout()
        Me.ksptab.SuspendLayout()
        Me.kspserver.SuspendLayout()
        CType(Me.cIdioma03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cFrame_2.SuspendLayout()
        Me.cFrame_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cLabel_17
        '
        Me.cLabel_17.Location = New System.Drawing.Point(143, 682)
        Me.cLabel_17.Name = "cLabel_17"
        Me.cLabel_17.Size = New System.Drawing.Size(289, 13)
        Me.cLabel_17.TabIndex = 236
        Me.cLabel_17.Text = "Nota: Colocar '&&H' para colocar números hexadecimais."
        '
        'dllversion
        '
        Me.dllversion.Location = New System.Drawing.Point(17, 682)
        Me.dllversion.Name = "dllversion"
        Me.dllversion.Size = New System.Drawing.Size(117, 13)
        Me.dllversion.TabIndex = 235
        Me.dllversion.Text = "DLL Version: "
        '
        'frmEquipOn
        '
        Me.frmEquipOn.BackColor = System.Drawing.SystemColors.Control
        Me.frmEquipOn.Controls.Add(Me.SSTab1)
        Me.frmEquipOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmEquipOn.Location = New System.Drawing.Point(144, 250)
        Me.frmEquipOn.Name = "frmEquipOn"
        Me.frmEquipOn.Padding = New System.Windows.Forms.Padding(0)
        Me.frmEquipOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmEquipOn.Size = New System.Drawing.Size(537, 425)
        Me.frmEquipOn.TabIndex = 224
        Me.frmEquipOn.TabStop = False
        Me.frmEquipOn.Text = "Equipamento On-line"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(10, 21)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(521, 401)
        Me.SSTab1.TabIndex = 94
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_3)
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_4)
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_7)
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_5)
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_6)
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_8)
        Me._SSTab1_TabPage0.Controls.Add(Me.cFrame_14)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(513, OF_INI_MIS_TIP_EDIT)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "General"
        '
        'cFrame_3
        '
        Me.cFrame_3.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_3.Controls.Add(Me.cmdActivateRelay)
        Me.cFrame_3.Controls.Add(Me.txtRelNum)
        Me.cFrame_3.Controls.Add(Me.txtRelTime)
        Me.cFrame_3.Controls.Add(Me.cmdSwitchRelayOn)
        Me.cFrame_3.Controls.Add(Me.cmdSwitchRelayOff)
        Me.cFrame_3.Controls.Add(Me.cLabel_3)
        Me.cFrame_3.Controls.Add(Me.cLabel_4)
        Me.cFrame_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_3.Location = New System.Drawing.Point(9, 3)
        Me.cFrame_3.Name = "cFrame_3"
        Me.cFrame_3.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_3.Size = New System.Drawing.Size(217, 151)
        Me.cFrame_3.TabIndex = 131
        Me.cFrame_3.TabStop = False
        Me.cFrame_3.Text = "Activação dos reles"
        '
        'cmdActivateRelay
        '
        Me.cmdActivateRelay.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivateRelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivateRelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivateRelay.Location = New System.Drawing.Point(8, 81)
        Me.cmdActivateRelay.Name = "cmdActivateRelay"
        Me.cmdActivateRelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivateRelay.Size = New System.Drawing.Size(204, 27)
        Me.cmdActivateRelay.TabIndex = 136
        Me.cmdActivateRelay.Text = "ActivateRelay"
        Me.cmdActivateRelay.UseVisualStyleBackColor = False
        '
        'txtRelNum
        '
        Me.txtRelNum.AcceptsReturn = True
        Me.txtRelNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtRelNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRelNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRelNum.Location = New System.Drawing.Point(140, 27)
        Me.txtRelNum.MaxLength = 0
        Me.txtRelNum.Name = "txtRelNum"
        Me.txtRelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRelNum.Size = New System.Drawing.Size(41, 21)
        Me.txtRelNum.TabIndex = 135
        Me.txtRelNum.Text = "&H00"
        Me.txtRelNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRelTime
        '
        Me.txtRelTime.AcceptsReturn = True
        Me.txtRelTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtRelTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRelTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRelTime.Location = New System.Drawing.Point(140, 51)
        Me.txtRelTime.MaxLength = 0
        Me.txtRelTime.Name = "txtRelTime"
        Me.txtRelTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRelTime.Size = New System.Drawing.Size(41, 21)
        Me.txtRelTime.TabIndex = 134
        Me.txtRelTime.Text = "&H10"
        Me.txtRelTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdSwitchRelayOn
        '
        Me.cmdSwitchRelayOn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSwitchRelayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSwitchRelayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitchRelayOn.Location = New System.Drawing.Point(8, 114)
        Me.cmdSwitchRelayOn.Name = "cmdSwitchRelayOn"
        Me.cmdSwitchRelayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSwitchRelayOn.Size = New System.Drawing.Size(97, 27)
        Me.cmdSwitchRelayOn.TabIndex = 133
        Me.cmdSwitchRelayOn.Text = "SwitchRelay - On"
        Me.cmdSwitchRelayOn.UseVisualStyleBackColor = False
        '
        'cmdSwitchRelayOff
        '
        Me.cmdSwitchRelayOff.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSwitchRelayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSwitchRelayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitchRelayOff.Location = New System.Drawing.Point(106, 114)
        Me.cmdSwitchRelayOff.Name = "cmdSwitchRelayOff"
        Me.cmdSwitchRelayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSwitchRelayOff.Size = New System.Drawing.Size(106, 27)
        Me.cmdSwitchRelayOff.TabIndex = 132
        Me.cmdSwitchRelayOff.Text = "SwitchRelay - Off"
        Me.cmdSwitchRelayOff.UseVisualStyleBackColor = False
        '
        'cLabel_3
        '
        Me.cLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_3.Location = New System.Drawing.Point(28, 29)
        Me.cLabel_3.Name = "cLabel_3"
        Me.cLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_3.Size = New System.Drawing.Size(113, 17)
        Me.cLabel_3.TabIndex = 138
        Me.cLabel_3.Text = "Relay Number (00-03):"
        '
        'cLabel_4
        '
        Me.cLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_4.Location = New System.Drawing.Point(28, 53)
        Me.cLabel_4.Name = "cLabel_4"
        Me.cLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_4.Size = New System.Drawing.Size(105, 17)
        Me.cLabel_4.TabIndex = 137
        Me.cLabel_4.Text = "Relay Time (00-FF):"
        '
        'cFrame_4
        '
        Me.cFrame_4.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_4.Controls.Add(Me.cmdSwitchDigOutOff)
        Me.cFrame_4.Controls.Add(Me.cmdSwitchDigOutOn)
        Me.cFrame_4.Controls.Add(Me.txtOutTime)
        Me.cFrame_4.Controls.Add(Me.txtOutNum)
        Me.cFrame_4.Controls.Add(Me.cmdActivateDigOut)
        Me.cFrame_4.Controls.Add(Me.cLabel_6)
        Me.cFrame_4.Controls.Add(Me.cLabel_5)
        Me.cFrame_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_4.Location = New System.Drawing.Point(9, 158)
        Me.cFrame_4.Name = "cFrame_4"
        Me.cFrame_4.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_4.Size = New System.Drawing.Size(217, 121)
        Me.cFrame_4.TabIndex = 139
        Me.cFrame_4.TabStop = False
        Me.cFrame_4.Text = "Activação Temporal das Saídas digitais"
        '
        'cmdSwitchDigOutOff
        '
        Me.cmdSwitchDigOutOff.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSwitchDigOutOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSwitchDigOutOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitchDigOutOff.Location = New System.Drawing.Point(112, 88)
        Me.cmdSwitchDigOutOff.Name = "cmdSwitchDigOutOff"
        Me.cmdSwitchDigOutOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSwitchDigOutOff.Size = New System.Drawing.Size(97, 25)
        Me.cmdSwitchDigOutOff.TabIndex = 144
        Me.cmdSwitchDigOutOff.Text = "SwitchDigOut-Off"
        Me.cmdSwitchDigOutOff.UseVisualStyleBackColor = False
        '
        'cmdSwitchDigOutOn
        '
        Me.cmdSwitchDigOutOn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSwitchDigOutOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSwitchDigOutOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitchDigOutOn.Location = New System.Drawing.Point(8, 88)
        Me.cmdSwitchDigOutOn.Name = "cmdSwitchDigOutOn"
        Me.cmdSwitchDigOutOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSwitchDigOutOn.Size = New System.Drawing.Size(97, 25)
        Me.cmdSwitchDigOutOn.TabIndex = 143
        Me.cmdSwitchDigOutOn.Text = "SwitchDigOut-On"
        Me.cmdSwitchDigOutOn.UseVisualStyleBackColor = False
        '
        'txtOutTime
        '
        Me.txtOutTime.AcceptsReturn = True
        Me.txtOutTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOutTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOutTime.Location = New System.Drawing.Point(144, 40)
        Me.txtOutTime.MaxLength = 0
        Me.txtOutTime.Name = "txtOutTime"
        Me.txtOutTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOutTime.Size = New System.Drawing.Size(41, 21)
        Me.txtOutTime.TabIndex = 142
        Me.txtOutTime.Text = "&H10"
        Me.txtOutTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOutNum
        '
        Me.txtOutNum.AcceptsReturn = True
        Me.txtOutNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOutNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOutNum.Location = New System.Drawing.Point(144, 18)
        Me.txtOutNum.MaxLength = 0
        Me.txtOutNum.Name = "txtOutNum"
        Me.txtOutNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOutNum.Size = New System.Drawing.Size(41, 21)
        Me.txtOutNum.TabIndex = 141
        Me.txtOutNum.Text = "&H00"
        Me.txtOutNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdActivateDigOut
        '
        Me.cmdActivateDigOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivateDigOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivateDigOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivateDigOut.Location = New System.Drawing.Point(8, 61)
        Me.cmdActivateDigOut.Name = "cmdActivateDigOut"
        Me.cmdActivateDigOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivateDigOut.Size = New System.Drawing.Size(201, 25)
        Me.cmdActivateDigOut.TabIndex = 140
        Me.cmdActivateDigOut.Text = "ActivateDigitalOutput"
        Me.cmdActivateDigOut.UseVisualStyleBackColor = False
        '
        'cLabel_6
        '
        Me.cLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_6.Location = New System.Drawing.Point(39, 40)
        Me.cLabel_6.Name = "cLabel_6"
        Me.cLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_6.Size = New System.Drawing.Size(105, 17)
        Me.cLabel_6.TabIndex = 146
        Me.cLabel_6.Text = "Time (00-FF):"
        '
        'cLabel_5
        '
        Me.cLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_5.Location = New System.Drawing.Point(40, 18)
        Me.cLabel_5.Name = "cLabel_5"
        Me.cLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_5.Size = New System.Drawing.Size(105, 17)
        Me.cLabel_5.TabIndex = 145
        Me.cLabel_5.Text = "Num.Output (00-03):"
        '
        'cFrame_7
        '
        Me.cFrame_7.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_7.Controls.Add(Me.cmdEnableOptBar)
        Me.cFrame_7.Controls.Add(Me.cmdDisableOptBar)
        Me.cFrame_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_7.Location = New System.Drawing.Point(OF_INI_MIS_FLEX, 156)
        Me.cFrame_7.Name = "cFrame_7"
        Me.cFrame_7.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_7.Size = New System.Drawing.Size(105, 121)
        Me.cFrame_7.TabIndex = 147
        Me.cFrame_7.TabStop = False
        Me.cFrame_7.Text = "Barrera optica"
        '
        'cmdEnableOptBar
        '
        Me.cmdEnableOptBar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnableOptBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnableOptBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnableOptBar.Location = New System.Drawing.Point(16, 24)
        Me.cmdEnableOptBar.Name = "cmdEnableOptBar"
        Me.cmdEnableOptBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnableOptBar.Size = New System.Drawing.Size(73, 33)
        Me.cmdEnableOptBar.TabIndex = 149
        Me.cmdEnableOptBar.Text = "Activar"
        Me.cmdEnableOptBar.UseVisualStyleBackColor = False
        '
        'cmdDisableOptBar
        '
        Me.cmdDisableOptBar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDisableOptBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDisableOptBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDisableOptBar.Location = New System.Drawing.Point(16, 72)
        Me.cmdDisableOptBar.Name = "cmdDisableOptBar"
        Me.cmdDisableOptBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDisableOptBar.Size = New System.Drawing.Size(73, 33)
        Me.cmdDisableOptBar.TabIndex = 148
        Me.cmdDisableOptBar.Text = "Desactivar"
        Me.cmdDisableOptBar.UseVisualStyleBackColor = False
        '
        'cFrame_5
        '
        Me.cFrame_5.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_5.Controls.Add(Me.txtDisplayLine1)
        Me.cFrame_5.Controls.Add(Me.txtDisplayLine2)
        Me.cFrame_5.Controls.Add(Me.cmdClrDisplay)
        Me.cFrame_5.Controls.Add(Me.cmdActivateBacklight)
        Me.cFrame_5.Controls.Add(Me.cmdSwitchBacklightOn)
        Me.cFrame_5.Controls.Add(Me.cmdSwitchBacklightOff)
        Me.cFrame_5.Controls.Add(Me.cmdWrDisplay)
        Me.cFrame_5.Controls.Add(Me.cmdWrDisplay2)
        Me.cFrame_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_5.Location = New System.Drawing.Point(239, 3)
        Me.cFrame_5.Name = "cFrame_5"
        Me.cFrame_5.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_5.Size = New System.Drawing.Size(265, 149)
        Me.cFrame_5.TabIndex = 150
        Me.cFrame_5.TabStop = False
        Me.cFrame_5.Text = "Control do Display"
        '
        'txtDisplayLine1
        '
        Me.txtDisplayLine1.AcceptsReturn = True
        Me.txtDisplayLine1.BackColor = System.Drawing.SystemColors.Window
        Me.txtDisplayLine1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDisplayLine1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDisplayLine1.Location = New System.Drawing.Point(15, 25)
        Me.txtDisplayLine1.MaxLength = 0
        Me.txtDisplayLine1.Name = "txtDisplayLine1"
        Me.txtDisplayLine1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDisplayLine1.Size = New System.Drawing.Size(137, 21)
        Me.txtDisplayLine1.TabIndex = 158
        Me.txtDisplayLine1.Text = "Bravero Electronics"
        '
        'txtDisplayLine2
        '
        Me.txtDisplayLine2.AcceptsReturn = True
        Me.txtDisplayLine2.BackColor = System.Drawing.SystemColors.Window
        Me.txtDisplayLine2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDisplayLine2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDisplayLine2.Location = New System.Drawing.Point(15, 51)
        Me.txtDisplayLine2.MaxLength = 0
        Me.txtDisplayLine2.Name = "txtDisplayLine2"
        Me.txtDisplayLine2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDisplayLine2.Size = New System.Drawing.Size(137, 21)
        Me.txtDisplayLine2.TabIndex = 157
        Me.txtDisplayLine2.Text = "SyleTia2"
        '
        'cmdClrDisplay
        '
        Me.cmdClrDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClrDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClrDisplay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClrDisplay.Location = New System.Drawing.Point(159, 13)
        Me.cmdClrDisplay.Name = "cmdClrDisplay"
        Me.cmdClrDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClrDisplay.Size = New System.Drawing.Size(89, 25)
        Me.cmdClrDisplay.TabIndex = 156
        Me.cmdClrDisplay.Text = "ClearDisplay"
        Me.cmdClrDisplay.UseVisualStyleBackColor = False
        '
        'cmdActivateBacklight
        '
        Me.cmdActivateBacklight.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivateBacklight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivateBacklight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivateBacklight.Location = New System.Drawing.Point(15, 84)
        Me.cmdActivateBacklight.Name = "cmdActivateBacklight"
        Me.cmdActivateBacklight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivateBacklight.Size = New System.Drawing.Size(233, 27)
        Me.cmdActivateBacklight.TabIndex = 155
        Me.cmdActivateBacklight.Text = "ActivateBacklight"
        Me.cmdActivateBacklight.UseVisualStyleBackColor = False
        '
        'cmdSwitchBacklightOn
        '
        Me.cmdSwitchBacklightOn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSwitchBacklightOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSwitchBacklightOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitchBacklightOn.Location = New System.Drawing.Point(15, 115)
        Me.cmdSwitchBacklightOn.Name = "cmdSwitchBacklightOn"
        Me.cmdSwitchBacklightOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSwitchBacklightOn.Size = New System.Drawing.Size(113, 25)
        Me.cmdSwitchBacklightOn.TabIndex = 154
        Me.cmdSwitchBacklightOn.Text = "SwitchBacklight-On"
        Me.cmdSwitchBacklightOn.UseVisualStyleBackColor = False
        '
        'cmdSwitchBacklightOff
        '
        Me.cmdSwitchBacklightOff.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSwitchBacklightOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSwitchBacklightOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitchBacklightOff.Location = New System.Drawing.Point(135, 115)
        Me.cmdSwitchBacklightOff.Name = "cmdSwitchBacklightOff"
        Me.cmdSwitchBacklightOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSwitchBacklightOff.Size = New System.Drawing.Size(113, 25)
        Me.cmdSwitchBacklightOff.TabIndex = 153
        Me.cmdSwitchBacklightOff.Text = "SwitchBacklight-Off"
        Me.cmdSwitchBacklightOff.UseVisualStyleBackColor = False
        '
        'cmdWrDisplay
        '
        Me.cmdWrDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWrDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWrDisplay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWrDisplay.Location = New System.Drawing.Point(159, 36)
        Me.cmdWrDisplay.Name = "cmdWrDisplay"
        Me.cmdWrDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWrDisplay.Size = New System.Drawing.Size(89, 25)
        Me.cmdWrDisplay.TabIndex = 152
        Me.cmdWrDisplay.Text = "WriteDisplay"
        Me.cmdWrDisplay.UseVisualStyleBackColor = False
        '
        'cmdWrDisplay2
        '
        Me.cmdWrDisplay2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWrDisplay2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWrDisplay2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWrDisplay2.Location = New System.Drawing.Point(159, 59)
        Me.cmdWrDisplay2.Name = "cmdWrDisplay2"
        Me.cmdWrDisplay2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWrDisplay2.Size = New System.Drawing.Size(89, 25)
        Me.cmdWrDisplay2.TabIndex = 151
        Me.cmdWrDisplay2.Text = "WriteDisplay2"
        Me.cmdWrDisplay2.UseVisualStyleBackColor = False
        '
        'cFrame_6
        '
        Me.cFrame_6.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_6.Controls.Add(Me.txtReader)
        Me.cFrame_6.Controls.Add(Me.cmdGetStatusReader)
        Me.cFrame_6.Controls.Add(Me.cLabel_7)
        Me.cFrame_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_6.Location = New System.Drawing.Point(240, 157)
        Me.cFrame_6.Name = "cFrame_6"
        Me.cFrame_6.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_6.Size = New System.Drawing.Size(153, 73)
        Me.cFrame_6.TabIndex = 159
        Me.cFrame_6.TabStop = False
        Me.cFrame_6.Text = "Get Status Reader"
        '
        'txtReader
        '
        Me.txtReader.AcceptsReturn = True
        Me.txtReader.BackColor = System.Drawing.SystemColors.Window
        Me.txtReader.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReader.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReader.Location = New System.Drawing.Point(96, 17)
        Me.txtReader.MaxLength = 0
        Me.txtReader.Name = "txtReader"
        Me.txtReader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReader.Size = New System.Drawing.Size(41, 21)
        Me.txtReader.TabIndex = 161
        Me.txtReader.Text = "&H00"
        Me.txtReader.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdGetStatusReader
        '
        Me.cmdGetStatusReader.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetStatusReader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetStatusReader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetStatusReader.Location = New System.Drawing.Point(7, 42)
        Me.cmdGetStatusReader.Name = "cmdGetStatusReader"
        Me.cmdGetStatusReader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetStatusReader.Size = New System.Drawing.Size(140, 25)
        Me.cmdGetStatusReader.TabIndex = 160
        Me.cmdGetStatusReader.Text = "GetStatusReader"
        Me.cmdGetStatusReader.UseVisualStyleBackColor = False
        '
        'cLabel_7
        '
        Me.cLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_7.Location = New System.Drawing.Point(16, 18)
        Me.cLabel_7.Name = "cLabel_7"
        Me.cLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_7.Size = New System.Drawing.Size(81, 25)
        Me.cLabel_7.TabIndex = 162
        Me.cLabel_7.Text = "Reader (00-03):"
        '
        'cFrame_8
        '
        Me.cFrame_8.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_8.Controls.Add(Me.cmdFWVersion)
        Me.cFrame_8.Controls.Add(Me.cmdInstantMatching)
        Me.cFrame_8.Controls.Add(Me.cmdGetMinutiae)
        Me.cFrame_8.Controls.Add(Me.chkProHV)
        Me.cFrame_8.Controls.Add(Me.chkProHD)
        Me.cFrame_8.Controls.Add(Me.cFrame_9)
        Me.cFrame_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_8.Location = New System.Drawing.Point(8, 282)
        Me.cFrame_8.Name = "cFrame_8"
        Me.cFrame_8.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_8.Size = New System.Drawing.Size(497, 85)
        Me.cFrame_8.TabIndex = 163
        Me.cFrame_8.TabStop = False
        Me.cFrame_8.Text = "OutputUART para FIM3030-HV"
        '
        'cmdFWVersion
        '
        Me.cmdFWVersion.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFWVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFWVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFWVersion.Location = New System.Drawing.Point(3, 51)
        Me.cmdFWVersion.Name = "cmdFWVersion"
        Me.cmdFWVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFWVersion.Size = New System.Drawing.Size(97, 25)
        Me.cmdFWVersion.TabIndex = 172
        Me.cmdFWVersion.Text = "FW_Version"
        Me.cmdFWVersion.UseVisualStyleBackColor = False
        '
        'cmdInstantMatching
        '
        Me.cmdInstantMatching.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInstantMatching.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInstantMatching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInstantMatching.Location = New System.Drawing.Point(196, 51)
        Me.cmdInstantMatching.Name = "cmdInstantMatching"
        Me.cmdInstantMatching.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInstantMatching.Size = New System.Drawing.Size(101, 25)
        Me.cmdInstantMatching.TabIndex = 171
        Me.cmdInstantMatching.Text = "Instant_Matching"
        Me.cmdInstantMatching.UseVisualStyleBackColor = False
        '
        'cmdGetMinutiae
        '
        Me.cmdGetMinutiae.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetMinutiae.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetMinutiae.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetMinutiae.Location = New System.Drawing.Point(100, 51)
        Me.cmdGetMinutiae.Name = "cmdGetMinutiae"
        Me.cmdGetMinutiae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetMinutiae.Size = New System.Drawing.Size(97, 25)
        Me.cmdGetMinutiae.TabIndex = 170
        Me.cmdGetMinutiae.Text = "Get_Minutiae"
        Me.cmdGetMinutiae.UseVisualStyleBackColor = False
        '
        'chkProHV
        '
        Me.chkProHV.BackColor = System.Drawing.SystemColors.Control
        Me.chkProHV.Checked = True
        Me.chkProHV.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkProHV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProHV.Location = New System.Drawing.Point(16, 24)
        Me.chkProHV.Name = "chkProHV"
        Me.chkProHV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkProHV.Size = New System.Drawing.Size(86, 25)
        Me.chkProHV.TabIndex = 169
        Me.chkProHV.TabStop = True
        Me.chkProHV.Text = "Protocolo HV"
        Me.chkProHV.UseVisualStyleBackColor = False
        '
        'chkProHD
        '
        Me.chkProHD.BackColor = System.Drawing.SystemColors.Control
        Me.chkProHD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkProHD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProHD.Location = New System.Drawing.Point(136, 24)
        Me.chkProHD.Name = "chkProHD"
        Me.chkProHD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkProHD.Size = New System.Drawing.Size(153, 25)
        Me.chkProHD.TabIndex = 168
        Me.chkProHD.TabStop = True
        Me.chkProHD.Text = "Protocolo HD (Obsoleto)"
        Me.chkProHD.UseVisualStyleBackColor = False
        '
        'cFrame_9
        '
        Me.cFrame_9.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_9.Controls.Add(Me.txtOutputFP)
        Me.cFrame_9.Controls.Add(Me.txtUART)
        Me.cFrame_9.Controls.Add(Me.cmdOutputUART)
        Me.cFrame_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_9.Location = New System.Drawing.Point(299, 11)
        Me.cFrame_9.Name = "cFrame_9"
        Me.cFrame_9.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_9.Size = New System.Drawing.Size(193, 68)
        Me.cFrame_9.TabIndex = 164
        Me.cFrame_9.TabStop = False
        Me.cFrame_9.Text = "Generic OutputFP"
        '
        'txtOutputFP
        '
        Me.txtOutputFP.AcceptsReturn = True
        Me.txtOutputFP.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutputFP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOutputFP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOutputFP.Location = New System.Drawing.Point(32, 16)
        Me.txtOutputFP.MaxLength = 0
        Me.txtOutputFP.Name = "txtOutputFP"
        Me.txtOutputFP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOutputFP.Size = New System.Drawing.Size(153, 21)
        Me.txtOutputFP.TabIndex = 167
        Me.txtOutputFP.Text = ">>"
        '
        'txtUART
        '
        Me.txtUART.AcceptsReturn = True
        Me.txtUART.BackColor = System.Drawing.SystemColors.Window
        Me.txtUART.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUART.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUART.Location = New System.Drawing.Point(8, 16)
        Me.txtUART.MaxLength = 0
        Me.txtUART.Name = "txtUART"
        Me.txtUART.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUART.Size = New System.Drawing.Size(25, 21)
        Me.txtUART.TabIndex = 166
        Me.txtUART.Text = "1"
        Me.txtUART.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOutputUART
        '
        Me.cmdOutputUART.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOutputUART.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOutputUART.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOutputUART.Location = New System.Drawing.Point(8, 40)
        Me.cmdOutputUART.Name = "cmdOutputUART"
        Me.cmdOutputUART.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOutputUART.Size = New System.Drawing.Size(177, 25)
        Me.cmdOutputUART.TabIndex = 165
        Me.cmdOutputUART.Text = "OutputUART"
        Me.cmdOutputUART.UseVisualStyleBackColor = False
        '
        'cFrame_14
        '
        Me.cFrame_14.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_14.Controls.Add(Me.cClearCrashInfo)
        Me.cFrame_14.Controls.Add(Me.cGetCrashInfo)
        Me.cFrame_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_14.Location = New System.Drawing.Point(240, 229)
        Me.cFrame_14.Name = "cFrame_14"
        Me.cFrame_14.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_14.Size = New System.Drawing.Size(153, 49)
        Me.cFrame_14.TabIndex = 182
        Me.cFrame_14.TabStop = False
        Me.cFrame_14.Text = "CrashInfo"
        '
        'cClearCrashInfo
        '
        Me.cClearCrashInfo.BackColor = System.Drawing.SystemColors.Control
        Me.cClearCrashInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cClearCrashInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cClearCrashInfo.Location = New System.Drawing.Point(73, 16)
        Me.cClearCrashInfo.Name = "cClearCrashInfo"
        Me.cClearCrashInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cClearCrashInfo.Size = New System.Drawing.Size(74, 25)
        Me.cClearCrashInfo.TabIndex = 184
        Me.cClearCrashInfo.Text = "ClearCrash"
        Me.cClearCrashInfo.UseVisualStyleBackColor = False
        '
        'cGetCrashInfo
        '
        Me.cGetCrashInfo.BackColor = System.Drawing.SystemColors.Control
        Me.cGetCrashInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cGetCrashInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cGetCrashInfo.Location = New System.Drawing.Point(7, 16)
        Me.cGetCrashInfo.Name = "cGetCrashInfo"
        Me.cGetCrashInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cGetCrashInfo.Size = New System.Drawing.Size(65, 25)
        Me.cGetCrashInfo.TabIndex = 183
        Me.cGetCrashInfo.Text = "GetCrash"
        Me.cGetCrashInfo.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.Controls.Add(Me.cFrame_10)
        Me.SSTab1_TabPage1.Controls.Add(Me.cFrame_18)
        Me.SSTab1_TabPage1.Controls.Add(Me.cFrame_16)
        Me.SSTab1_TabPage1.Controls.Add(Me.cFrame_17)
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(513, OF_INI_MIS_TIP_EDIT)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "NSearch - Gestão de utilizadores"
        '
        'cFrame_10
        '
        Me.cFrame_10.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_10.Controls.Add(Me.txtUserNum)
        Me.cFrame_10.Controls.Add(Me.cmdUserDel)
        Me.cFrame_10.Controls.Add(Me.cmdUserDelAll)
        Me.cFrame_10.Controls.Add(Me.txtUserId)
        Me.cFrame_10.Controls.Add(Me.cmdSaveDB)
        Me.cFrame_10.Controls.Add(Me.cmdLoadDB)
        Me.cFrame_10.Controls.Add(Me.cLabel_9)
        Me.cFrame_10.Controls.Add(Me.cLabel_8)
        Me.cFrame_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_10.Location = New System.Drawing.Point(16, 10)
        Me.cFrame_10.Name = "cFrame_10"
        Me.cFrame_10.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_10.Size = New System.Drawing.Size(281, 169)
        Me.cFrame_10.TabIndex = 173
        Me.cFrame_10.TabStop = False
        Me.cFrame_10.Text = "Base de dados de utilizadores - NSearch"
        '
        'txtUserNum
        '
        Me.txtUserNum.AcceptsReturn = True
        Me.txtUserNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUserNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserNum.Location = New System.Drawing.Point(208, 136)
        Me.txtUserNum.MaxLength = 0
        Me.txtUserNum.Name = "txtUserNum"
        Me.txtUserNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserNum.Size = New System.Drawing.Size(49, 21)
        Me.txtUserNum.TabIndex = 179
        Me.txtUserNum.TabStop = False
        Me.txtUserNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdUserDel
        '
        Me.cmdUserDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserDel.Location = New System.Drawing.Point(120, 32)
        Me.cmdUserDel.Name = "cmdUserDel"
        Me.cmdUserDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserDel.Size = New System.Drawing.Size(153, 25)
        Me.cmdUserDel.TabIndex = 178
        Me.cmdUserDel.Text = "Apagar utilizador"
        Me.cmdUserDel.UseVisualStyleBackColor = False
        '
        'cmdUserDelAll
        '
        Me.cmdUserDelAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserDelAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserDelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserDelAll.Location = New System.Drawing.Point(120, 56)
        Me.cmdUserDelAll.Name = "cmdUserDelAll"
        Me.cmdUserDelAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserDelAll.Size = New System.Drawing.Size(153, 25)
        Me.cmdUserDelAll.TabIndex = 177
        Me.cmdUserDelAll.Text = "Apagar todos os utilizadores"
        Me.cmdUserDelAll.UseVisualStyleBackColor = False
        '
        'txtUserId
        '
        Me.txtUserId.AcceptsReturn = True
        Me.txtUserId.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserId.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserId.Location = New System.Drawing.Point(16, 64)
        Me.txtUserId.MaxLength = 0
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserId.Size = New System.Drawing.Size(97, 30)
        Me.txtUserId.TabIndex = 176
        Me.txtUserId.Text = "001"
        Me.txtUserId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdSaveDB
        '
        Me.cmdSaveDB.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveDB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveDB.Location = New System.Drawing.Point(152, 104)
        Me.cmdSaveDB.Name = "cmdSaveDB"
        Me.cmdSaveDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveDB.Size = New System.Drawing.Size(105, 25)
        Me.cmdSaveDB.TabIndex = 175
        Me.cmdSaveDB.Text = "Save DB"
        Me.cmdSaveDB.UseVisualStyleBackColor = False
        '
        'cmdLoadDB
        '
        Me.cmdLoadDB.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoadDB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoadDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoadDB.Location = New System.Drawing.Point(16, 104)
        Me.cmdLoadDB.Name = "cmdLoadDB"
        Me.cmdLoadDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoadDB.Size = New System.Drawing.Size(105, 25)
        Me.cmdLoadDB.TabIndex = 174
        Me.cmdLoadDB.Text = "Load DB"
        Me.cmdLoadDB.UseVisualStyleBackColor = False
        '
        'cLabel_9
        '
        Me.cLabel_9.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_9.Location = New System.Drawing.Point(8, 138)
        Me.cLabel_9.Name = "cLabel_9"
        Me.cLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_9.Size = New System.Drawing.Size(193, 20)
        Me.cLabel_9.TabIndex = 181
        Me.cLabel_9.Text = "Número de impressões digitais na BD :"
        Me.cLabel_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cLabel_8
        '
        Me.cLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_8.Location = New System.Drawing.Point(11, 24)
        Me.cLabel_8.Name = "cLabel_8"
        Me.cLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_8.Size = New System.Drawing.Size(103, 33)
        Me.cLabel_8.TabIndex = 180
        Me.cLabel_8.Text = "USUARIO NÚMERO"
        Me.cLabel_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cFrame_18
        '
        Me.cFrame_18.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_18.Controls.Add(Me.txtQuality1)
        Me.cFrame_18.Controls.Add(Me.cmdGetTemplate)
        Me.cFrame_18.Controls.Add(Me.txtQuality2)
        Me.cFrame_18.Controls.Add(Me.cmdAddBio)
        Me.cFrame_18.Controls.Add(Me.cLabel_22)
        Me.cFrame_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_18.Location = New System.Drawing.Point(264, 187)
        Me.cFrame_18.Name = "cFrame_18"
        Me.cFrame_18.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_18.Size = New System.Drawing.Size(241, 169)
        Me.cFrame_18.TabIndex = 108
        Me.cFrame_18.TabStop = False
        Me.cFrame_18.Text = "Adicionar utilizador(Syletia2)"
        '
        'txtQuality1
        '
        Me.txtQuality1.AcceptsReturn = True
        Me.txtQuality1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQuality1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuality1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuality1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuality1.Location = New System.Drawing.Point(49, 78)
        Me.txtQuality1.MaxLength = 0
        Me.txtQuality1.Name = "txtQuality1"
        Me.txtQuality1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuality1.Size = New System.Drawing.Size(65, 33)
        Me.txtQuality1.TabIndex = 114
        Me.txtQuality1.Text = "---"
        Me.txtQuality1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdGetTemplate
        '
        Me.cmdGetTemplate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetTemplate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetTemplate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetTemplate.Location = New System.Drawing.Point(16, 24)
        Me.cmdGetTemplate.Name = "cmdGetTemplate"
        Me.cmdGetTemplate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetTemplate.Size = New System.Drawing.Size(209, 25)
        Me.cmdGetTemplate.TabIndex = 112
        Me.cmdGetTemplate.Text = "GetTemplate + GetQuality"
        Me.cmdGetTemplate.UseVisualStyleBackColor = False
        '
        'txtQuality2
        '
        Me.txtQuality2.AcceptsReturn = True
        Me.txtQuality2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQuality2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuality2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuality2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuality2.Location = New System.Drawing.Point(120, 78)
        Me.txtQuality2.MaxLength = 0
        Me.txtQuality2.Name = "txtQuality2"
        Me.txtQuality2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuality2.Size = New System.Drawing.Size(65, 33)
        Me.txtQuality2.TabIndex = 111
        Me.txtQuality2.Text = "---"
        Me.txtQuality2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAddBio
        '
        Me.cmdAddBio.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddBio.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddBio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddBio.Location = New System.Drawing.Point(16, 120)
        Me.cmdAddBio.Name = "cmdAddBio"
        Me.cmdAddBio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddBio.Size = New System.Drawing.Size(209, 33)
        Me.cmdAddBio.TabIndex = 110
        Me.cmdAddBio.Text = "Adicionar utilizador"
        Me.cmdAddBio.UseVisualStyleBackColor = False
        '
        'cLabel_22
        '
        Me.cLabel_22.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_22.Location = New System.Drawing.Point(16, 60)
        Me.cLabel_22.Name = "cLabel_22"
        Me.cLabel_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_22.Size = New System.Drawing.Size(193, 17)
        Me.cLabel_22.TabIndex = 113
        Me.cLabel_22.Text = "Qualidade de impressões(de 0 a 100)"
        '
        'cFrame_16
        '
        Me.cFrame_16.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_16.Controls.Add(Me.cmdWriteOp)
        Me.cFrame_16.Controls.Add(Me.cmdReadOp)
        Me.cFrame_16.Controls.Add(Me.txtNumAdaptive)
        Me.cFrame_16.Controls.Add(Me.chOpAdaptive)
        Me.cFrame_16.Controls.Add(Me.chOpLatent)
        Me.cFrame_16.Controls.Add(Me.cmdEnterMasterMode)
        Me.cFrame_16.Controls.Add(Me.cLabel_20)
        Me.cFrame_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_16.Location = New System.Drawing.Point(304, 11)
        Me.cFrame_16.Name = "cFrame_16"
        Me.cFrame_16.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_16.Size = New System.Drawing.Size(201, 169)
        Me.cFrame_16.TabIndex = 100
        Me.cFrame_16.TabStop = False
        Me.cFrame_16.Text = "Opções de Captura (Syletia2)"
        '
        'cmdWriteOp
        '
        Me.cmdWriteOp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWriteOp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWriteOp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWriteOp.Location = New System.Drawing.Point(16, 141)
        Me.cmdWriteOp.Name = "cmdWriteOp"
        Me.cmdWriteOp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWriteOp.Size = New System.Drawing.Size(169, 25)
        Me.cmdWriteOp.TabIndex = 106
        Me.cmdWriteOp.Text = "FIM44 - Escrever"
        Me.cmdWriteOp.UseVisualStyleBackColor = False
        '
        'cmdReadOp
        '
        Me.cmdReadOp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadOp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReadOp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReadOp.Location = New System.Drawing.Point(16, 116)
        Me.cmdReadOp.Name = "cmdReadOp"
        Me.cmdReadOp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReadOp.Size = New System.Drawing.Size(169, 25)
        Me.cmdReadOp.TabIndex = 105
        Me.cmdReadOp.Text = "FIM45 - Ler"
        Me.cmdReadOp.UseVisualStyleBackColor = False
        '
        'txtNumAdaptive
        '
        Me.txtNumAdaptive.AcceptsReturn = True
        Me.txtNumAdaptive.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumAdaptive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumAdaptive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumAdaptive.Location = New System.Drawing.Point(112, 92)
        Me.txtNumAdaptive.MaxLength = 4
        Me.txtNumAdaptive.Name = "txtNumAdaptive"
        Me.txtNumAdaptive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumAdaptive.Size = New System.Drawing.Size(41, 21)
        Me.txtNumAdaptive.TabIndex = 104
        Me.txtNumAdaptive.Text = "-"
        Me.txtNumAdaptive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chOpAdaptive
        '
        Me.chOpAdaptive.BackColor = System.Drawing.SystemColors.Control
        Me.chOpAdaptive.Cursor = System.Windows.Forms.Cursors.Default
        Me.chOpAdaptive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chOpAdaptive.Location = New System.Drawing.Point(72, 72)
        Me.chOpAdaptive.Name = "chOpAdaptive"
        Me.chOpAdaptive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chOpAdaptive.Size = New System.Drawing.Size(105, 17)
        Me.chOpAdaptive.TabIndex = 103
        Me.chOpAdaptive.Text = "Adaptative"
        Me.chOpAdaptive.UseVisualStyleBackColor = False
        '
        'chOpLatent
        '
        Me.chOpLatent.BackColor = System.Drawing.SystemColors.Control
        Me.chOpLatent.Cursor = System.Windows.Forms.Cursors.Default
        Me.chOpLatent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chOpLatent.Location = New System.Drawing.Point(72, 48)
        Me.chOpLatent.Name = "chOpLatent"
        Me.chOpLatent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chOpLatent.Size = New System.Drawing.Size(105, 17)
        Me.chOpLatent.TabIndex = 102
        Me.chOpLatent.Text = "Latent"
        Me.chOpLatent.UseVisualStyleBackColor = False
        '
        'cmdEnterMasterMode
        '
        Me.cmdEnterMasterMode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnterMasterMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnterMasterMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnterMasterMode.Location = New System.Drawing.Point(16, 19)
        Me.cmdEnterMasterMode.Name = "cmdEnterMasterMode"
        Me.cmdEnterMasterMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnterMasterMode.Size = New System.Drawing.Size(169, 25)
        Me.cmdEnterMasterMode.TabIndex = 101
        Me.cmdEnterMasterMode.Text = "Enter Master Mode"
        Me.cmdEnterMasterMode.UseVisualStyleBackColor = False
        '
        'cLabel_20
        '
        Me.cLabel_20.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_20.Location = New System.Drawing.Point(52, 95)
        Me.cLabel_20.Name = "cLabel_20"
        Me.cLabel_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_20.Size = New System.Drawing.Size(105, 17)
        Me.cLabel_20.TabIndex = 107
        Me.cLabel_20.Text = "Max. num. capturas:"
        '
        'cFrame_17
        '
        Me.cFrame_17.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_17.Controls.Add(Me.cmdGetHamsterTemplate)
        Me.cFrame_17.Controls.Add(Me.txtHamsterQuality)
        Me.cFrame_17.Controls.Add(Me.cmdAddHamster)
        Me.cFrame_17.Controls.Add(Me.cLabel_21)
        Me.cFrame_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_17.Location = New System.Drawing.Point(16, 187)
        Me.cFrame_17.Name = "cFrame_17"
        Me.cFrame_17.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_17.Size = New System.Drawing.Size(241, 169)
        Me.cFrame_17.TabIndex = 95
        Me.cFrame_17.TabStop = False
        Me.cFrame_17.Text = "Adicionar utilizador(Hamster)"
        '
        'cmdGetHamsterTemplate
        '
        Me.cmdGetHamsterTemplate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetHamsterTemplate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetHamsterTemplate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetHamsterTemplate.Location = New System.Drawing.Point(16, 24)
        Me.cmdGetHamsterTemplate.Name = "cmdGetHamsterTemplate"
        Me.cmdGetHamsterTemplate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetHamsterTemplate.Size = New System.Drawing.Size(209, 25)
        Me.cmdGetHamsterTemplate.TabIndex = 98
        Me.cmdGetHamsterTemplate.Text = "Capturar impresões + Avaliar Qualidade"
        Me.cmdGetHamsterTemplate.UseVisualStyleBackColor = False
        '
        'txtHamsterQuality
        '
        Me.txtHamsterQuality.AcceptsReturn = True
        Me.txtHamsterQuality.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHamsterQuality.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHamsterQuality.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHamsterQuality.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHamsterQuality.Location = New System.Drawing.Point(40, 72)
        Me.txtHamsterQuality.MaxLength = 0
        Me.txtHamsterQuality.Multiline = True
        Me.txtHamsterQuality.Name = "txtHamsterQuality"
        Me.txtHamsterQuality.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHamsterQuality.Size = New System.Drawing.Size(161, 41)
        Me.txtHamsterQuality.TabIndex = 97
        Me.txtHamsterQuality.Text = "1-2-3-4-5-6-7-8-9-0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1-2-3-4-5-6-7-8-9-0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtHamsterQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAddHamster
        '
        Me.cmdAddHamster.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddHamster.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddHamster.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddHamster.Location = New System.Drawing.Point(16, 120)
        Me.cmdAddHamster.Name = "cmdAddHamster"
        Me.cmdAddHamster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddHamster.Size = New System.Drawing.Size(209, 33)
        Me.cmdAddHamster.TabIndex = 96
        Me.cmdAddHamster.Text = "Adicionar utilizador"
        Me.cmdAddHamster.UseVisualStyleBackColor = False
        '
        'cLabel_21
        '
        Me.cLabel_21.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_21.Location = New System.Drawing.Point(16, 56)
        Me.cLabel_21.Name = "cLabel_21"
        Me.cLabel_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_21.Size = New System.Drawing.Size(209, 17)
        Me.cLabel_21.TabIndex = 99
        Me.cLabel_21.Text = "Qualidade de Impressões(de 0 a 5)"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.Controls.Add(Me.cFrame_11)
        Me.SSTab1_TabPage2.Controls.Add(Me.cFrame_12)
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(513, OF_INI_MIS_TIP_EDIT)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "NSearch - Identificação"
        '
        'cFrame_11
        '
        Me.cFrame_11.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_11.Controls.Add(Me.cmdUserIdentifyHamster)
        Me.cFrame_11.Controls.Add(Me.cmdUserIdentifySyleTia2)
        Me.cFrame_11.Controls.Add(Me.chkModoAuto)
        Me.cFrame_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_11.Location = New System.Drawing.Point(9, 11)
        Me.cFrame_11.Name = "cFrame_11"
        Me.cFrame_11.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_11.Size = New System.Drawing.Size(489, 153)
        Me.cFrame_11.TabIndex = 127
        Me.cFrame_11.TabStop = False
        Me.cFrame_11.Text = "Iniciar identificação"
        '
        'cmdUserIdentifyHamster
        '
        Me.cmdUserIdentifyHamster.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserIdentifyHamster.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserIdentifyHamster.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserIdentifyHamster.Location = New System.Drawing.Point(24, 40)
        Me.cmdUserIdentifyHamster.Name = "cmdUserIdentifyHamster"
        Me.cmdUserIdentifyHamster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserIdentifyHamster.Size = New System.Drawing.Size(209, 65)
        Me.cmdUserIdentifyHamster.TabIndex = 130
        Me.cmdUserIdentifyHamster.Text = "Identificar utilizador com Hamster"
        Me.cmdUserIdentifyHamster.UseVisualStyleBackColor = False
        '
        'cmdUserIdentifySyleTia2
        '
        Me.cmdUserIdentifySyleTia2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserIdentifySyleTia2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserIdentifySyleTia2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserIdentifySyleTia2.Location = New System.Drawing.Point(256, 40)
        Me.cmdUserIdentifySyleTia2.Name = "cmdUserIdentifySyleTia2"
        Me.cmdUserIdentifySyleTia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserIdentifySyleTia2.Size = New System.Drawing.Size(209, 65)
        Me.cmdUserIdentifySyleTia2.TabIndex = 129
        Me.cmdUserIdentifySyleTia2.Text = "Identificar utilizador com Syletia2"
        Me.cmdUserIdentifySyleTia2.UseVisualStyleBackColor = False
        '
        'chkModoAuto
        '
        Me.chkModoAuto.BackColor = System.Drawing.SystemColors.Control
        Me.chkModoAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkModoAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModoAuto.Location = New System.Drawing.Point(264, 112)
        Me.chkModoAuto.Name = "chkModoAuto"
        Me.chkModoAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkModoAuto.Size = New System.Drawing.Size(185, 25)
        Me.chkModoAuto.TabIndex = 128
        Me.chkModoAuto.Text = "Modo automático -- SyleTia2."
        Me.chkModoAuto.UseVisualStyleBackColor = False
        '
        'cFrame_12
        '
        Me.cFrame_12.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_12.Controls.Add(Me.cFrame_13)
        Me.cFrame_12.Controls.Add(Me.txtResult)
        Me.cFrame_12.Controls.Add(Me.cLabel_10)
        Me.cFrame_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_12.Location = New System.Drawing.Point(9, 171)
        Me.cFrame_12.Name = "cFrame_12"
        Me.cFrame_12.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_12.Size = New System.Drawing.Size(489, 185)
        Me.cFrame_12.TabIndex = 114
        Me.cFrame_12.TabStop = False
        Me.cFrame_12.Text = "Resultador da identificação"
        '
        'cFrame_13
        '
        Me.cFrame_13.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_13.Controls.Add(Me.txtTimeScan)
        Me.cFrame_13.Controls.Add(Me.txtTimeSearch)
        Me.cFrame_13.Controls.Add(Me.txtTimeTotal)
        Me.cFrame_13.Controls.Add(Me.cLabel_14)
        Me.cFrame_13.Controls.Add(Me.cLabel_11)
        Me.cFrame_13.Controls.Add(Me.cLabel_15)
        Me.cFrame_13.Controls.Add(Me.cLabel_12)
        Me.cFrame_13.Controls.Add(Me.cLabel_16)
        Me.cFrame_13.Controls.Add(Me.cLabel_13)
        Me.cFrame_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_13.Location = New System.Drawing.Point(8, 64)
        Me.cFrame_13.Name = "cFrame_13"
        Me.cFrame_13.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_13.Size = New System.Drawing.Size(473, 113)
        Me.cFrame_13.TabIndex = 116
        Me.cFrame_13.TabStop = False
        Me.cFrame_13.Text = "Tempo utilizado para a identificação"
        '
        'txtTimeScan
        '
        Me.txtTimeScan.AcceptsReturn = True
        Me.txtTimeScan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTimeScan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTimeScan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTimeScan.Location = New System.Drawing.Point(216, 24)
        Me.txtTimeScan.MaxLength = 0
        Me.txtTimeScan.Name = "txtTimeScan"
        Me.txtTimeScan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTimeScan.Size = New System.Drawing.Size(161, 21)
        Me.txtTimeScan.TabIndex = 119
        Me.txtTimeScan.TabStop = False
        '
        'txtTimeSearch
        '
        Me.txtTimeSearch.AcceptsReturn = True
        Me.txtTimeSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTimeSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTimeSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTimeSearch.Location = New System.Drawing.Point(216, 48)
        Me.txtTimeSearch.MaxLength = 0
        Me.txtTimeSearch.Name = "txtTimeSearch"
        Me.txtTimeSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTimeSearch.Size = New System.Drawing.Size(161, 21)
        Me.txtTimeSearch.TabIndex = 118
        Me.txtTimeSearch.TabStop = False
        '
        'txtTimeTotal
        '
        Me.txtTimeTotal.AcceptsReturn = True
        Me.txtTimeTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTimeTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTimeTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTimeTotal.Location = New System.Drawing.Point(216, 80)
        Me.txtTimeTotal.MaxLength = 0
        Me.txtTimeTotal.Name = "txtTimeTotal"
        Me.txtTimeTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTimeTotal.Size = New System.Drawing.Size(161, 21)
        Me.txtTimeTotal.TabIndex = 117
        Me.txtTimeTotal.TabStop = False
        '
        'cLabel_14
        '
        Me.cLabel_14.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_14.Location = New System.Drawing.Point(384, 26)
        Me.cLabel_14.Name = "cLabel_14"
        Me.cLabel_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_14.Size = New System.Drawing.Size(57, 16)
        Me.cLabel_14.TabIndex = 125
        Me.cLabel_14.Text = "segundos"
        '
        'cLabel_11
        '
        Me.cLabel_11.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_11.Location = New System.Drawing.Point(14, 26)
        Me.cLabel_11.Name = "cLabel_11"
        Me.cLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_11.Size = New System.Drawing.Size(201, 17)
        Me.cLabel_11.TabIndex = 124
        Me.cLabel_11.Text = "Tempo para procurar a impressão:"
        Me.cLabel_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cLabel_15
        '
        Me.cLabel_15.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_15.Location = New System.Drawing.Point(384, 50)
        Me.cLabel_15.Name = "cLabel_15"
        Me.cLabel_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_15.Size = New System.Drawing.Size(57, 17)
        Me.cLabel_15.TabIndex = 123
        Me.cLabel_15.Text = "segundos"
        '
        'cLabel_12
        '
        Me.cLabel_12.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_12.Location = New System.Drawing.Point(3, 50)
        Me.cLabel_12.Name = "cLabel_12"
        Me.cLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_12.Size = New System.Drawing.Size(213, 17)
        Me.cLabel_12.TabIndex = 122
        Me.cLabel_12.Text = "Tempo para a identificação da impressão :"
        Me.cLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cLabel_16
        '
        Me.cLabel_16.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_16.Location = New System.Drawing.Point(384, 80)
        Me.cLabel_16.Name = "cLabel_16"
        Me.cLabel_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_16.Size = New System.Drawing.Size(57, 16)
        Me.cLabel_16.TabIndex = 121
        Me.cLabel_16.Text = "segundos"
        '
        'cLabel_13
        '
        Me.cLabel_13.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_13.Location = New System.Drawing.Point(14, 82)
        Me.cLabel_13.Name = "cLabel_13"
        Me.cLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_13.Size = New System.Drawing.Size(201, 17)
        Me.cLabel_13.TabIndex = 120
        Me.cLabel_13.Text = "Tempo total:"
        Me.cLabel_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtResult
        '
        Me.txtResult.AcceptsReturn = True
        Me.txtResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtResult.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResult.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResult.Location = New System.Drawing.Point(256, 24)
        Me.txtResult.MaxLength = 0
        Me.txtResult.Name = "txtResult"
        Me.txtResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResult.Size = New System.Drawing.Size(97, 30)
        Me.txtResult.TabIndex = 115
        Me.txtResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cLabel_10
        '
        Me.cLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_10.Location = New System.Drawing.Point(40, 27)
        Me.cLabel_10.Name = "cLabel_10"
        Me.cLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_10.Size = New System.Drawing.Size(201, 25)
        Me.cLabel_10.TabIndex = 126
        Me.cLabel_10.Text = "Utilizador identificado:"
        Me.cLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmEquipOff
        '
        Me.frmEquipOff.BackColor = System.Drawing.SystemColors.Control
        Me.frmEquipOff.Controls.Add(Me.SSTab2)
        Me.frmEquipOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmEquipOff.Location = New System.Drawing.Point(144, 250)
        Me.frmEquipOff.Name = "frmEquipOff"
        Me.frmEquipOff.Padding = New System.Windows.Forms.Padding(0)
        Me.frmEquipOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmEquipOff.Size = New System.Drawing.Size(537, 425)
        Me.frmEquipOff.TabIndex = 225
        Me.frmEquipOff.TabStop = False
        Me.frmEquipOff.Text = "Equipamento Off-line"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
        Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab2.Location = New System.Drawing.Point(6, 25)
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.Size = New System.Drawing.Size(526, 389)
        Me.SSTab2.TabIndex = 13
        '
        '_SSTab2_TabPage0
        '
        Me._SSTab2_TabPage0.Controls.Add(Me.OF_cmdUnLock)
        Me._SSTab2_TabPage0.Controls.Add(Me.OF_cmdLock)
        Me._SSTab2_TabPage0.Controls.Add(Me.OF_cFrame_0)
        Me._SSTab2_TabPage0.Controls.Add(Me.OF_cFrame_4)
        Me._SSTab2_TabPage0.Controls.Add(Me.OF_cFrame_3)
        Me._SSTab2_TabPage0.Controls.Add(Me.OF_cFrame_2)
        Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
        Me._SSTab2_TabPage0.Size = New System.Drawing.Size(518, 363)
        Me._SSTab2_TabPage0.TabIndex = 0
        Me._SSTab2_TabPage0.Text = "Tab 0"
        '
        'OF_cmdUnLock
        '
        Me.OF_cmdUnLock.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdUnLock.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdUnLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdUnLock.Location = New System.Drawing.Point(149, 29)
        Me.OF_cmdUnLock.Name = "OF_cmdUnLock"
        Me.OF_cmdUnLock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdUnLock.Size = New System.Drawing.Size(105, 25)
        Me.OF_cmdUnLock.TabIndex = 15
        Me.OF_cmdUnLock.Text = "UnLock"
        Me.OF_cmdUnLock.UseVisualStyleBackColor = False
        '
        'OF_cmdLock
        '
        Me.OF_cmdLock.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdLock.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdLock.Location = New System.Drawing.Point(37, 29)
        Me.OF_cmdLock.Name = "OF_cmdLock"
        Me.OF_cmdLock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdLock.Size = New System.Drawing.Size(105, 25)
        Me.OF_cmdLock.TabIndex = 14
        Me.OF_cmdLock.Text = "Lock"
        Me.OF_cmdLock.UseVisualStyleBackColor = False
        '
        'OF_cFrame_0
        '
        Me.OF_cFrame_0.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_0.Controls.Add(Me.OF_cmdSetOfflineModeF)
        Me.OF_cFrame_0.Controls.Add(Me.OF_cmdSetOfflineModeN)
        Me.OF_cFrame_0.Controls.Add(Me.OF_cFrame_1)
        Me.OF_cFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_0.Location = New System.Drawing.Point(5, 77)
        Me.OF_cFrame_0.Name = "OF_cFrame_0"
        Me.OF_cFrame_0.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_0.Size = New System.Drawing.Size(273, 177)
        Me.OF_cFrame_0.TabIndex = 74
        Me.OF_cFrame_0.TabStop = False
        Me.OF_cFrame_0.Text = "Funcionamento Semi-Online"
        '
        'OF_cmdSetOfflineModeF
        '
        Me.OF_cmdSetOfflineModeF.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdSetOfflineModeF.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdSetOfflineModeF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdSetOfflineModeF.Location = New System.Drawing.Point(144, 32)
        Me.OF_cmdSetOfflineModeF.Name = "OF_cmdSetOfflineModeF"
        Me.OF_cmdSetOfflineModeF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdSetOfflineModeF.Size = New System.Drawing.Size(105, 25)
        Me.OF_cmdSetOfflineModeF.TabIndex = 17
        Me.OF_cmdSetOfflineModeF.Text = "Fun. OffLine"
        Me.OF_cmdSetOfflineModeF.UseVisualStyleBackColor = False
        '
        'OF_cmdSetOfflineModeN
        '
        Me.OF_cmdSetOfflineModeN.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdSetOfflineModeN.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdSetOfflineModeN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdSetOfflineModeN.Location = New System.Drawing.Point(32, 32)
        Me.OF_cmdSetOfflineModeN.Name = "OF_cmdSetOfflineModeN"
        Me.OF_cmdSetOfflineModeN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdSetOfflineModeN.Size = New System.Drawing.Size(105, 25)
        Me.OF_cmdSetOfflineModeN.TabIndex = 16
        Me.OF_cmdSetOfflineModeN.Text = "Fun. Semi-OnLine"
        Me.OF_cmdSetOfflineModeN.UseVisualStyleBackColor = False
        '
        'OF_cFrame_1
        '
        Me.OF_cFrame_1.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_1.Controls.Add(Me.OF_cmdAccessValidation)
        Me.OF_cFrame_1.Controls.Add(Me.OF_OptVal1)
        Me.OF_cFrame_1.Controls.Add(Me.OF_OptVal2)
        Me.OF_cFrame_1.Controls.Add(Me.OF_OptVal3)
        Me.OF_cFrame_1.Controls.Add(Me.OF_OptVal4)
        Me.OF_cFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_1.Location = New System.Drawing.Point(8, 72)
        Me.OF_cFrame_1.Name = "OF_cFrame_1"
        Me.OF_cFrame_1.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_1.Size = New System.Drawing.Size(257, 97)
        Me.OF_cFrame_1.TabIndex = 75
        Me.OF_cFrame_1.TabStop = False
        Me.OF_cFrame_1.Text = "SemiOnline - Validação automática"
        '
        'OF_cmdAccessValidation
        '
        Me.OF_cmdAccessValidation.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdAccessValidation.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdAccessValidation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdAccessValidation.Location = New System.Drawing.Point(64, 64)
        Me.OF_cmdAccessValidation.Name = "OF_cmdAccessValidation"
        Me.OF_cmdAccessValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdAccessValidation.Size = New System.Drawing.Size(129, 25)
        Me.OF_cmdAccessValidation.TabIndex = 22
        Me.OF_cmdAccessValidation.Text = "AccessValidation"
        Me.OF_cmdAccessValidation.UseVisualStyleBackColor = False
        '
        'OF_OptVal1
        '
        Me.OF_OptVal1.BackColor = System.Drawing.SystemColors.Control
        Me.OF_OptVal1.Checked = True
        Me.OF_OptVal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_OptVal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_OptVal1.Location = New System.Drawing.Point(24, 16)
        Me.OF_OptVal1.Name = "OF_OptVal1"
        Me.OF_OptVal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_OptVal1.Size = New System.Drawing.Size(113, 17)
        Me.OF_OptVal1.TabIndex = 18
        Me.OF_OptVal1.TabStop = True
        Me.OF_OptVal1.Text = "Validação 0x00"
        Me.OF_OptVal1.UseVisualStyleBackColor = False
        '
        'OF_OptVal2
        '
        Me.OF_OptVal2.BackColor = System.Drawing.SystemColors.Control
        Me.OF_OptVal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_OptVal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_OptVal2.Location = New System.Drawing.Point(144, 16)
        Me.OF_OptVal2.Name = "OF_OptVal2"
        Me.OF_OptVal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_OptVal2.Size = New System.Drawing.Size(105, 17)
        Me.OF_OptVal2.TabIndex = 19
        Me.OF_OptVal2.TabStop = True
        Me.OF_OptVal2.Text = "Validação 0x01"
        Me.OF_OptVal2.UseVisualStyleBackColor = False
        '
        'OF_OptVal3
        '
        Me.OF_OptVal3.BackColor = System.Drawing.SystemColors.Control
        Me.OF_OptVal3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_OptVal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_OptVal3.Location = New System.Drawing.Point(24, 40)
        Me.OF_OptVal3.Name = "OF_OptVal3"
        Me.OF_OptVal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_OptVal3.Size = New System.Drawing.Size(113, 17)
        Me.OF_OptVal3.TabIndex = 20
        Me.OF_OptVal3.TabStop = True
        Me.OF_OptVal3.Text = "Validação 0xFF"
        Me.OF_OptVal3.UseVisualStyleBackColor = False
        '
        'OF_OptVal4
        '
        Me.OF_OptVal4.BackColor = System.Drawing.SystemColors.Control
        Me.OF_OptVal4.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_OptVal4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_OptVal4.Location = New System.Drawing.Point(144, 40)
        Me.OF_OptVal4.Name = "OF_OptVal4"
        Me.OF_OptVal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_OptVal4.Size = New System.Drawing.Size(105, 17)
        Me.OF_OptVal4.TabIndex = 21
        Me.OF_OptVal4.TabStop = True
        Me.OF_OptVal4.Text = "Sem validação"
        Me.OF_OptVal4.UseVisualStyleBackColor = False
        '
        'OF_cFrame_4
        '
        Me.OF_cFrame_4.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_4.Controls.Add(Me.OF_cFrame_5)
        Me.OF_cFrame_4.Controls.Add(Me.OF_chkProHD)
        Me.OF_cFrame_4.Controls.Add(Me.OF_chkProHV)
        Me.OF_cFrame_4.Controls.Add(Me.OF_cmdGetMinutiae)
        Me.OF_cFrame_4.Controls.Add(Me.OF_cmdInstantMatching)
        Me.OF_cFrame_4.Controls.Add(Me.OF_cmd_FWVersion)
        Me.OF_cFrame_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_4.Location = New System.Drawing.Point(5, 256)
        Me.OF_cFrame_4.Name = "OF_cFrame_4"
        Me.OF_cFrame_4.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_4.Size = New System.Drawing.Size(505, 97)
        Me.OF_cFrame_4.TabIndex = 76
        Me.OF_cFrame_4.TabStop = False
        Me.OF_cFrame_4.Text = "OutputUART para FIM2030-HV"
        '
        'OF_cFrame_5
        '
        Me.OF_cFrame_5.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_5.Controls.Add(Me.OF_cmdOutputUART)
        Me.OF_cFrame_5.Controls.Add(Me.OF_txtUART)
        Me.OF_cFrame_5.Controls.Add(Me.OF_txtOutputFP)
        Me.OF_cFrame_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_5.Location = New System.Drawing.Point(304, 16)
        Me.OF_cFrame_5.Name = "OF_cFrame_5"
        Me.OF_cFrame_5.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_5.Size = New System.Drawing.Size(193, 73)
        Me.OF_cFrame_5.TabIndex = 77
        Me.OF_cFrame_5.TabStop = False
        Me.OF_cFrame_5.Text = "Generic OutputFP"
        '
        'OF_cmdOutputUART
        '
        Me.OF_cmdOutputUART.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdOutputUART.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdOutputUART.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdOutputUART.Location = New System.Drawing.Point(8, 40)
        Me.OF_cmdOutputUART.Name = "OF_cmdOutputUART"
        Me.OF_cmdOutputUART.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdOutputUART.Size = New System.Drawing.Size(177, 25)
        Me.OF_cmdOutputUART.TabIndex = 37
        Me.OF_cmdOutputUART.Text = "OutputUART"
        Me.OF_cmdOutputUART.UseVisualStyleBackColor = False
        '
        'OF_txtUART
        '
        Me.OF_txtUART.AcceptsReturn = True
        Me.OF_txtUART.BackColor = System.Drawing.SystemColors.Window
        Me.OF_txtUART.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OF_txtUART.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OF_txtUART.Location = New System.Drawing.Point(8, 16)
        Me.OF_txtUART.MaxLength = 0
        Me.OF_txtUART.Name = "OF_txtUART"
        Me.OF_txtUART.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_txtUART.Size = New System.Drawing.Size(33, 20)
        Me.OF_txtUART.TabIndex = 35
        Me.OF_txtUART.Text = "1"
        '
        'OF_txtOutputFP
        '
        Me.OF_txtOutputFP.AcceptsReturn = True
        Me.OF_txtOutputFP.BackColor = System.Drawing.SystemColors.Window
        Me.OF_txtOutputFP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OF_txtOutputFP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OF_txtOutputFP.Location = New System.Drawing.Point(48, 16)
        Me.OF_txtOutputFP.MaxLength = 0
        Me.OF_txtOutputFP.Name = "OF_txtOutputFP"
        Me.OF_txtOutputFP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_txtOutputFP.Size = New System.Drawing.Size(137, 20)
        Me.OF_txtOutputFP.TabIndex = 36
        Me.OF_txtOutputFP.Text = ">>"
        '
        'OF_chkProHD
        '
        Me.OF_chkProHD.BackColor = System.Drawing.SystemColors.Control
        Me.OF_chkProHD.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_chkProHD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_chkProHD.Location = New System.Drawing.Point(152, 24)
        Me.OF_chkProHD.Name = "OF_chkProHD"
        Me.OF_chkProHD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_chkProHD.Size = New System.Drawing.Size(137, 25)
        Me.OF_chkProHD.TabIndex = 31
        Me.OF_chkProHD.TabStop = True
        Me.OF_chkProHD.Text = "Protocolo HD (Obsoleto)"
        Me.OF_chkProHD.UseVisualStyleBackColor = False
        '
        'OF_chkProHV
        '
        Me.OF_chkProHV.BackColor = System.Drawing.SystemColors.Control
        Me.OF_chkProHV.Checked = True
        Me.OF_chkProHV.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_chkProHV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_chkProHV.Location = New System.Drawing.Point(16, 24)
        Me.OF_chkProHV.Name = "OF_chkProHV"
        Me.OF_chkProHV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_chkProHV.Size = New System.Drawing.Size(129, 25)
        Me.OF_chkProHV.TabIndex = 30
        Me.OF_chkProHV.TabStop = True
        Me.OF_chkProHV.Text = "Protocolo HV"
        Me.OF_chkProHV.UseVisualStyleBackColor = False
        '
        'OF_cmdGetMinutiae
        '
        Me.OF_cmdGetMinutiae.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdGetMinutiae.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdGetMinutiae.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdGetMinutiae.Location = New System.Drawing.Point(104, 56)
        Me.OF_cmdGetMinutiae.Name = "OF_cmdGetMinutiae"
        Me.OF_cmdGetMinutiae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdGetMinutiae.Size = New System.Drawing.Size(97, 25)
        Me.OF_cmdGetMinutiae.TabIndex = 33
        Me.OF_cmdGetMinutiae.Text = "Get_Minutiae"
        Me.OF_cmdGetMinutiae.UseVisualStyleBackColor = False
        '
        'OF_cmdInstantMatching
        '
        Me.OF_cmdInstantMatching.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdInstantMatching.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdInstantMatching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdInstantMatching.Location = New System.Drawing.Point(200, 56)
        Me.OF_cmdInstantMatching.Name = "OF_cmdInstantMatching"
        Me.OF_cmdInstantMatching.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdInstantMatching.Size = New System.Drawing.Size(97, 25)
        Me.OF_cmdInstantMatching.TabIndex = 34
        Me.OF_cmdInstantMatching.Text = "Instant_Matching"
        Me.OF_cmdInstantMatching.UseVisualStyleBackColor = False
        '
        'OF_cmd_FWVersion
        '
        Me.OF_cmd_FWVersion.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmd_FWVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmd_FWVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmd_FWVersion.Location = New System.Drawing.Point(8, 56)
        Me.OF_cmd_FWVersion.Name = "OF_cmd_FWVersion"
        Me.OF_cmd_FWVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmd_FWVersion.Size = New System.Drawing.Size(97, 25)
        Me.OF_cmd_FWVersion.TabIndex = 32
        Me.OF_cmd_FWVersion.Text = "FW_Version"
        Me.OF_cmd_FWVersion.UseVisualStyleBackColor = False
        '
        'OF_cFrame_3
        '
        Me.OF_cFrame_3.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_3.Controls.Add(Me.OF_CmdSetTimeHV)
        Me.OF_cFrame_3.Controls.Add(Me.OF_CmdGetTimeHV)
        Me.OF_cFrame_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_3.Location = New System.Drawing.Point(OF_INI_MIS_CHECK, 141)
        Me.OF_cFrame_3.Name = "OF_cFrame_3"
        Me.OF_cFrame_3.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_3.Size = New System.Drawing.Size(225, 113)
        Me.OF_cFrame_3.TabIndex = 78
        Me.OF_cFrame_3.TabStop = False
        Me.OF_cFrame_3.Text = "FIM20xx - Mais comandos"
        '
        'OF_CmdSetTimeHV
        '
        Me.OF_CmdSetTimeHV.BackColor = System.Drawing.SystemColors.Control
        Me.OF_CmdSetTimeHV.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_CmdSetTimeHV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_CmdSetTimeHV.Location = New System.Drawing.Point(48, 32)
        Me.OF_CmdSetTimeHV.Name = "OF_CmdSetTimeHV"
        Me.OF_CmdSetTimeHV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_CmdSetTimeHV.Size = New System.Drawing.Size(137, 25)
        Me.OF_CmdSetTimeHV.TabIndex = 28
        Me.OF_CmdSetTimeHV.Text = "SetTimeHV"
        Me.OF_CmdSetTimeHV.UseVisualStyleBackColor = False
        '
        'OF_CmdGetTimeHV
        '
        Me.OF_CmdGetTimeHV.BackColor = System.Drawing.SystemColors.Control
        Me.OF_CmdGetTimeHV.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_CmdGetTimeHV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_CmdGetTimeHV.Location = New System.Drawing.Point(48, 72)
        Me.OF_CmdGetTimeHV.Name = "OF_CmdGetTimeHV"
        Me.OF_CmdGetTimeHV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_CmdGetTimeHV.Size = New System.Drawing.Size(137, 25)
        Me.OF_CmdGetTimeHV.TabIndex = 29
        Me.OF_CmdGetTimeHV.Text = "GetTimeHV"
        Me.OF_CmdGetTimeHV.UseVisualStyleBackColor = False
        '
        'OF_cFrame_2
        '
        Me.OF_cFrame_2.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_2.Controls.Add(Me.OF_CmdDelAllTALog)
        Me.OF_cFrame_2.Controls.Add(Me.OF_txtTALog2)
        Me.OF_cFrame_2.Controls.Add(Me.OF_txtTALog1)
        Me.OF_cFrame_2.Controls.Add(Me.OF_cmdGetTALog)
        Me.OF_cFrame_2.Controls.Add(Me.OF_cmdGetTALogCount)
        Me.OF_cFrame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_2.Location = New System.Drawing.Point(OF_INI_MIS_CHECK, 13)
        Me.OF_cFrame_2.Name = "OF_cFrame_2"
        Me.OF_cFrame_2.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_2.Size = New System.Drawing.Size(225, 121)
        Me.OF_cFrame_2.TabIndex = 79
        Me.OF_cFrame_2.TabStop = False
        Me.OF_cFrame_2.Text = "FIM20xx - Gestão de Logs"
        '
        'OF_CmdDelAllTALog
        '
        Me.OF_CmdDelAllTALog.BackColor = System.Drawing.SystemColors.Control
        Me.OF_CmdDelAllTALog.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_CmdDelAllTALog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_CmdDelAllTALog.Location = New System.Drawing.Point(20, 85)
        Me.OF_CmdDelAllTALog.Name = "OF_CmdDelAllTALog"
        Me.OF_CmdDelAllTALog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_CmdDelAllTALog.Size = New System.Drawing.Size(197, 25)
        Me.OF_CmdDelAllTALog.TabIndex = 24
        Me.OF_CmdDelAllTALog.Text = "DelAllTALog"
        Me.OF_CmdDelAllTALog.UseVisualStyleBackColor = False
        '
        'OF_txtTALog2
        '
        Me.OF_txtTALog2.AcceptsReturn = True
        Me.OF_txtTALog2.BackColor = System.Drawing.SystemColors.Window
        Me.OF_txtTALog2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OF_txtTALog2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OF_txtTALog2.Location = New System.Drawing.Point(67, 57)
        Me.OF_txtTALog2.MaxLength = 4
        Me.OF_txtTALog2.Name = "OF_txtTALog2"
        Me.OF_txtTALog2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_txtTALog2.Size = New System.Drawing.Size(40, 20)
        Me.OF_txtTALog2.TabIndex = 26
        Me.OF_txtTALog2.Text = "&H01"
        Me.OF_txtTALog2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OF_txtTALog1
        '
        Me.OF_txtTALog1.AcceptsReturn = True
        Me.OF_txtTALog1.BackColor = System.Drawing.SystemColors.Window
        Me.OF_txtTALog1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OF_txtTALog1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OF_txtTALog1.Location = New System.Drawing.Point(20, 57)
        Me.OF_txtTALog1.MaxLength = 4
        Me.OF_txtTALog1.Name = "OF_txtTALog1"
        Me.OF_txtTALog1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_txtTALog1.Size = New System.Drawing.Size(41, 20)
        Me.OF_txtTALog1.TabIndex = 25
        Me.OF_txtTALog1.Text = "&H00"
        Me.OF_txtTALog1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OF_cmdGetTALog
        '
        Me.OF_cmdGetTALog.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdGetTALog.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdGetTALog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdGetTALog.Location = New System.Drawing.Point(120, 57)
        Me.OF_cmdGetTALog.Name = "OF_cmdGetTALog"
        Me.OF_cmdGetTALog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdGetTALog.Size = New System.Drawing.Size(97, 25)
        Me.OF_cmdGetTALog.TabIndex = 27
        Me.OF_cmdGetTALog.Text = "GetTALog"
        Me.OF_cmdGetTALog.UseVisualStyleBackColor = False
        '
        'OF_cmdGetTALogCount
        '
        Me.OF_cmdGetTALogCount.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdGetTALogCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdGetTALogCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdGetTALogCount.Location = New System.Drawing.Point(16, 25)
        Me.OF_cmdGetTALogCount.Name = "OF_cmdGetTALogCount"
        Me.OF_cmdGetTALogCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdGetTALogCount.Size = New System.Drawing.Size(201, 25)
        Me.OF_cmdGetTALogCount.TabIndex = 23
        Me.OF_cmdGetTALogCount.Text = "GetTALogCount"
        Me.OF_cmdGetTALogCount.UseVisualStyleBackColor = False
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.Controls.Add(Me.OF_cFrame_7)
        Me.SSTab2_TabPage1.Controls.Add(Me.OF_cFrame_6)
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(518, 363)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Tab 1"
        '
        'OF_cFrame_7
        '
        Me.OF_cFrame_7.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_7.Controls.Add(Me.OF_cFrame_9)
        Me.OF_cFrame_7.Controls.Add(Me.OF_cFrame_8)
        Me.OF_cFrame_7.Controls.Add(Me.OF_cFrame_10)
        Me.OF_cFrame_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_7.Location = New System.Drawing.Point(8, 181)
        Me.OF_cFrame_7.Name = "OF_cFrame_7"
        Me.OF_cFrame_7.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_7.Size = New System.Drawing.Size(505, 177)
        Me.OF_cFrame_7.TabIndex = 82
        Me.OF_cFrame_7.TabStop = False
        Me.OF_cFrame_7.Text = "Biometria"
        '
        'OF_cFrame_9
        '
        Me.OF_cFrame_9.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_9.Controls.Add(Me.OF_cmdGetKBio1)
        Me.OF_cFrame_9.Controls.Add(Me.OF_cmdGetKBio2)
        Me.OF_cFrame_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_9.Location = New System.Drawing.Point(8, 96)
        Me.OF_cFrame_9.Name = "OF_cFrame_9"
        Me.OF_cFrame_9.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_9.Size = New System.Drawing.Size(201, 73)
        Me.OF_cFrame_9.TabIndex = 86
        Me.OF_cFrame_9.TabStop = False
        Me.OF_cFrame_9.Text = "Capturar FP's com Kbio2"
        '
        'OF_cmdGetKBio1
        '
        Me.OF_cmdGetKBio1.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdGetKBio1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdGetKBio1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdGetKBio1.Location = New System.Drawing.Point(23, 20)
        Me.OF_cmdGetKBio1.Name = "OF_cmdGetKBio1"
        Me.OF_cmdGetKBio1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdGetKBio1.Size = New System.Drawing.Size(73, 46)
        Me.OF_cmdGetKBio1.TabIndex = 46
        Me.OF_cmdGetKBio1.Text = "FP 1"
        Me.OF_cmdGetKBio1.UseVisualStyleBackColor = False
        '
        'OF_cmdGetKBio2
        '
        Me.OF_cmdGetKBio2.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdGetKBio2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdGetKBio2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdGetKBio2.Location = New System.Drawing.Point(103, 20)
        Me.OF_cmdGetKBio2.Name = "OF_cmdGetKBio2"
        Me.OF_cmdGetKBio2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdGetKBio2.Size = New System.Drawing.Size(73, 46)
        Me.OF_cmdGetKBio2.TabIndex = 47
        Me.OF_cmdGetKBio2.Text = "FP 2"
        Me.OF_cmdGetKBio2.UseVisualStyleBackColor = False
        '
        'OF_cFrame_8
        '
        Me.OF_cFrame_8.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_8.Controls.Add(Me.OF_cmdGetHamster)
        Me.OF_cFrame_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_8.Location = New System.Drawing.Point(8, 16)
        Me.OF_cFrame_8.Name = "OF_cFrame_8"
        Me.OF_cFrame_8.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_8.Size = New System.Drawing.Size(201, 73)
        Me.OF_cFrame_8.TabIndex = 85
        Me.OF_cFrame_8.TabStop = False
        Me.OF_cFrame_8.Text = "Caputurar FP's com Hamster"
        '
        'OF_cmdGetHamster
        '
        Me.OF_cmdGetHamster.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdGetHamster.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdGetHamster.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdGetHamster.Location = New System.Drawing.Point(24, 24)
        Me.OF_cmdGetHamster.Name = "OF_cmdGetHamster"
        Me.OF_cmdGetHamster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdGetHamster.Size = New System.Drawing.Size(153, 33)
        Me.OF_cmdGetHamster.TabIndex = 45
        Me.OF_cmdGetHamster.Text = "FP's"
        Me.OF_cmdGetHamster.UseVisualStyleBackColor = False
        '
        'OF_cFrame_10
        '
        Me.OF_cFrame_10.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_10.Controls.Add(Me.OF_cFPUserDelAll)
        Me.OF_cFrame_10.Controls.Add(Me.OF_cFPUserAdd)
        Me.OF_cFrame_10.Controls.Add(Me.OF_cFPUserDel)
        Me.OF_cFrame_10.Controls.Add(Me.OF_cFPUserGetList)
        Me.OF_cFrame_10.Controls.Add(Me.OF_tFPUserId)
        Me.OF_cFrame_10.Controls.Add(Me.OF_cLabel_1)
        Me.OF_cFrame_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_10.Location = New System.Drawing.Point(216, 16)
        Me.OF_cFrame_10.Name = "OF_cFrame_10"
        Me.OF_cFrame_10.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_10.Size = New System.Drawing.Size(273, 153)
        Me.OF_cFrame_10.TabIndex = 83
        Me.OF_cFrame_10.TabStop = False
        Me.OF_cFrame_10.Text = "FIM20xx - Gestão de utilizadores biométricos"
        '
        'OF_cFPUserDelAll
        '
        Me.OF_cFPUserDelAll.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFPUserDelAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cFPUserDelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFPUserDelAll.Location = New System.Drawing.Point(144, 104)
        Me.OF_cFPUserDelAll.Name = "OF_cFPUserDelAll"
        Me.OF_cFPUserDelAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFPUserDelAll.Size = New System.Drawing.Size(105, 25)
        Me.OF_cFPUserDelAll.TabIndex = 52
        Me.OF_cFPUserDelAll.Text = "UserDelAll"
        Me.OF_cFPUserDelAll.UseVisualStyleBackColor = False
        '
        'OF_cFPUserAdd
        '
        Me.OF_cFPUserAdd.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFPUserAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cFPUserAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFPUserAdd.Location = New System.Drawing.Point(24, 72)
        Me.OF_cFPUserAdd.Name = "OF_cFPUserAdd"
        Me.OF_cFPUserAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFPUserAdd.Size = New System.Drawing.Size(105, 25)
        Me.OF_cFPUserAdd.TabIndex = 49
        Me.OF_cFPUserAdd.Text = "UserAdd"
        Me.OF_cFPUserAdd.UseVisualStyleBackColor = False
        '
        'OF_cFPUserDel
        '
        Me.OF_cFPUserDel.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFPUserDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cFPUserDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFPUserDel.Location = New System.Drawing.Point(24, 104)
        Me.OF_cFPUserDel.Name = "OF_cFPUserDel"
        Me.OF_cFPUserDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFPUserDel.Size = New System.Drawing.Size(105, 25)
        Me.OF_cFPUserDel.TabIndex = 51
        Me.OF_cFPUserDel.Text = "UserDel"
        Me.OF_cFPUserDel.UseVisualStyleBackColor = False
        '
        'OF_cFPUserGetList
        '
        Me.OF_cFPUserGetList.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFPUserGetList.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cFPUserGetList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFPUserGetList.Location = New System.Drawing.Point(144, 72)
        Me.OF_cFPUserGetList.Name = "OF_cFPUserGetList"
        Me.OF_cFPUserGetList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFPUserGetList.Size = New System.Drawing.Size(105, 25)
        Me.OF_cFPUserGetList.TabIndex = 50
        Me.OF_cFPUserGetList.Text = "UserGetList"
        Me.OF_cFPUserGetList.UseVisualStyleBackColor = False
        '
        'OF_tFPUserId
        '
        Me.OF_tFPUserId.AcceptsReturn = True
        Me.OF_tFPUserId.BackColor = System.Drawing.SystemColors.Window
        Me.OF_tFPUserId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OF_tFPUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OF_tFPUserId.Location = New System.Drawing.Point(176, 32)
        Me.OF_tFPUserId.MaxLength = 10
        Me.OF_tFPUserId.Name = "OF_tFPUserId"
        Me.OF_tFPUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_tFPUserId.Size = New System.Drawing.Size(81, 20)
        Me.OF_tFPUserId.TabIndex = 48
        Me.OF_tFPUserId.Text = "0123456789"
        '
        'OF_cLabel_1
        '
        Me.OF_cLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cLabel_1.Location = New System.Drawing.Point(32, 32)
        Me.OF_cLabel_1.Name = "OF_cLabel_1"
        Me.OF_cLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cLabel_1.Size = New System.Drawing.Size(145, 17)
        Me.OF_cLabel_1.TabIndex = 84
        Me.OF_cLabel_1.Text = "UserID (10 dígitos hexa.):"
        '
        'OF_cFrame_6
        '
        Me.OF_cFrame_6.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cFrame_6.Controls.Add(Me.OF_tUserId)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cUserChk)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cUserGet)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cUserNum)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cUserDelAll)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cUserDel)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cUserAdd)
        Me.OF_cFrame_6.Controls.Add(Me.OF_cLabel_0)
        Me.OF_cFrame_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cFrame_6.Location = New System.Drawing.Point(120, 29)
        Me.OF_cFrame_6.Name = "OF_cFrame_6"
        Me.OF_cFrame_6.Padding = New System.Windows.Forms.Padding(0)
        Me.OF_cFrame_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cFrame_6.Size = New System.Drawing.Size(289, 128)
        Me.OF_cFrame_6.TabIndex = 80
        Me.OF_cFrame_6.TabStop = False
        Me.OF_cFrame_6.Text = "Gestão de utilizadores de proximidade"
        '
        'OF_tUserId
        '
        Me.OF_tUserId.AcceptsReturn = True
        Me.OF_tUserId.BackColor = System.Drawing.SystemColors.Window
        Me.OF_tUserId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OF_tUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OF_tUserId.Location = New System.Drawing.Point(168, 24)
        Me.OF_tUserId.MaxLength = 10
        Me.OF_tUserId.Name = "OF_tUserId"
        Me.OF_tUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_tUserId.Size = New System.Drawing.Size(81, 20)
        Me.OF_tUserId.TabIndex = 38
        Me.OF_tUserId.Text = "0123456789"
        '
        'OF_cUserChk
        '
        Me.OF_cUserChk.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cUserChk.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cUserChk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cUserChk.Location = New System.Drawing.Point(16, 56)
        Me.OF_cUserChk.Name = "OF_cUserChk"
        Me.OF_cUserChk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cUserChk.Size = New System.Drawing.Size(81, 25)
        Me.OF_cUserChk.TabIndex = 39
        Me.OF_cUserChk.Text = "UserChk"
        Me.OF_cUserChk.UseVisualStyleBackColor = False
        '
        'OF_cUserGet
        '
        Me.OF_cUserGet.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cUserGet.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cUserGet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cUserGet.Location = New System.Drawing.Point(104, 88)
        Me.OF_cUserGet.Name = "OF_cUserGet"
        Me.OF_cUserGet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cUserGet.Size = New System.Drawing.Size(81, 25)
        Me.OF_cUserGet.TabIndex = 43
        Me.OF_cUserGet.Text = "UserGet"
        Me.OF_cUserGet.UseVisualStyleBackColor = False
        '
        'OF_cUserNum
        '
        Me.OF_cUserNum.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cUserNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cUserNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cUserNum.Location = New System.Drawing.Point(16, 88)
        Me.OF_cUserNum.Name = "OF_cUserNum"
        Me.OF_cUserNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cUserNum.Size = New System.Drawing.Size(81, 25)
        Me.OF_cUserNum.TabIndex = 42
        Me.OF_cUserNum.Text = "UserNum"
        Me.OF_cUserNum.UseVisualStyleBackColor = False
        '
        'OF_cUserDelAll
        '
        Me.OF_cUserDelAll.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cUserDelAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cUserDelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cUserDelAll.Location = New System.Drawing.Point(192, 88)
        Me.OF_cUserDelAll.Name = "OF_cUserDelAll"
        Me.OF_cUserDelAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cUserDelAll.Size = New System.Drawing.Size(81, 25)
        Me.OF_cUserDelAll.TabIndex = 44
        Me.OF_cUserDelAll.Text = "UserDelAll"
        Me.OF_cUserDelAll.UseVisualStyleBackColor = False
        '
        'OF_cUserDel
        '
        Me.OF_cUserDel.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cUserDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cUserDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cUserDel.Location = New System.Drawing.Point(192, 56)
        Me.OF_cUserDel.Name = "OF_cUserDel"
        Me.OF_cUserDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cUserDel.Size = New System.Drawing.Size(81, 25)
        Me.OF_cUserDel.TabIndex = 41
        Me.OF_cUserDel.Text = "UserDel"
        Me.OF_cUserDel.UseVisualStyleBackColor = False
        '
        'OF_cUserAdd
        '
        Me.OF_cUserAdd.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cUserAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cUserAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cUserAdd.Location = New System.Drawing.Point(104, 56)
        Me.OF_cUserAdd.Name = "OF_cUserAdd"
        Me.OF_cUserAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cUserAdd.Size = New System.Drawing.Size(81, 25)
        Me.OF_cUserAdd.TabIndex = 40
        Me.OF_cUserAdd.Text = "UserAdd"
        Me.OF_cUserAdd.UseVisualStyleBackColor = False
        '
        'OF_cLabel_0
        '
        Me.OF_cLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cLabel_0.Location = New System.Drawing.Point(32, 24)
        Me.OF_cLabel_0.Name = "OF_cLabel_0"
        Me.OF_cLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cLabel_0.Size = New System.Drawing.Size(129, 17)
        Me.OF_cLabel_0.TabIndex = 81
        Me.OF_cLabel_0.Text = "UserID (10 dígitos hexa.):"
        '
        'SSTab2_TabPage2
        '
        Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage2.Controls.Add(Me.OF_cmdMarCancel)
        Me.SSTab2_TabPage2.Controls.Add(Me.OF_cmdMarLoad)
        Me.SSTab2_TabPage2.Controls.Add(Me.OF_cmdMarSave)
        Me.SSTab2_TabPage2.Controls.Add(Me.OF_cmdMarClear)
        Me.SSTab2_TabPage2.Controls.Add(Me.OF_DataGrid1)
        Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
        Me.SSTab2_TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.SSTab2_TabPage2.Size = New System.Drawing.Size(518, 363)
        Me.SSTab2_TabPage2.TabIndex = 2
        Me.SSTab2_TabPage2.Text = "Tab 2"
        '
        'OF_cmdMarCancel
        '
        Me.OF_cmdMarCancel.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdMarCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdMarCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdMarCancel.Location = New System.Drawing.Point(266, 310)
        Me.OF_cmdMarCancel.Name = "OF_cmdMarCancel"
        Me.OF_cmdMarCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdMarCancel.Size = New System.Drawing.Size(120, 43)
        Me.OF_cmdMarCancel.TabIndex = 61
        Me.OF_cmdMarCancel.Text = "Cancelar Leitura"
        Me.OF_cmdMarCancel.UseVisualStyleBackColor = False
        '
        'OF_cmdMarLoad
        '
        Me.OF_cmdMarLoad.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdMarLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdMarLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdMarLoad.Location = New System.Drawing.Point(6, 310)
        Me.OF_cmdMarLoad.Name = "OF_cmdMarLoad"
        Me.OF_cmdMarLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdMarLoad.Size = New System.Drawing.Size(120, 43)
        Me.OF_cmdMarLoad.TabIndex = 57
        Me.OF_cmdMarLoad.Text = "Ler todas as mensagens"
        Me.OF_cmdMarLoad.UseVisualStyleBackColor = False
        '
        'OF_cmdMarSave
        '
        Me.OF_cmdMarSave.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdMarSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdMarSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdMarSave.Location = New System.Drawing.Point(135, 310)
        Me.OF_cmdMarSave.Name = "OF_cmdMarSave"
        Me.OF_cmdMarSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdMarSave.Size = New System.Drawing.Size(120, 43)
        Me.OF_cmdMarSave.TabIndex = 58
        Me.OF_cmdMarSave.Text = "Guardar todas as mensagens"
        Me.OF_cmdMarSave.UseVisualStyleBackColor = False
        '
        'OF_cmdMarClear
        '
        Me.OF_cmdMarClear.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdMarClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdMarClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdMarClear.Location = New System.Drawing.Point(393, 310)
        Me.OF_cmdMarClear.Name = "OF_cmdMarClear"
        Me.OF_cmdMarClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdMarClear.Size = New System.Drawing.Size(120, 43)
        Me.OF_cmdMarClear.TabIndex = 59
        Me.OF_cmdMarClear.Text = "Limpar"
        Me.OF_cmdMarClear.UseVisualStyleBackColor = False
        '
        'OF_DataGrid1
        '
        Me.OF_DataGrid1.AllowUserToOrderColumns = True
        Me.OF_DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OF_DataGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        Me.OF_DataGrid1.Location = New System.Drawing.Point(6, 11)
        Me.OF_DataGrid1.Name = "OF_DataGrid1"
        Me.OF_DataGrid1.Size = New System.Drawing.Size(508, 293)
        Me.OF_DataGrid1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Num."
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "CI"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 25
        '
        'Column3
        '
        Me.Column3.HeaderText = "IdLog"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "Op"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 25
        '
        'Column5
        '
        Me.Column5.HeaderText = "R1"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 25
        '
        'Column6
        '
        Me.Column6.HeaderText = "R2"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 25
        '
        'Column7
        '
        Me.Column7.HeaderText = "Time-Info"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "FPID"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 145
        '
        'cLabel_29
        '
        Me.cLabel_29.AutoSize = True
        Me.cLabel_29.BackColor = System.Drawing.Color.White
        Me.cLabel_29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cLabel_29.Controls.Add(Me.Picture1)
        Me.cLabel_29.Controls.Add(Me.Label18)
        Me.cLabel_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_29.Location = New System.Drawing.Point(351, 25)
        Me.cLabel_29.Name = "cLabel_29"
        Me.cLabel_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_29.Size = New System.Drawing.Size(329, 124)
        Me.cLabel_29.TabIndex = 234
        Me.cLabel_29.TabStop = True
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(42, 15)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(248, 78)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Picture1.TabIndex = 59
        Me.Picture1.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(174, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(145, 17)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = "www.bravero.example"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cIdioma07
        '
        Me.cIdioma07.Location = New System.Drawing.Point(408, 5)
        Me.cIdioma07.Name = "cIdioma07"
        Me.cIdioma07.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma07.TabIndex = 233
        Me.cIdioma07.TabStop = False
        '
        'cIdioma06
        '
        Me.cIdioma06.Location = New System.Drawing.Point(448, 5)
        Me.cIdioma06.Name = "cIdioma06"
        Me.cIdioma06.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma06.TabIndex = 232
        Me.cIdioma06.TabStop = False
        '
        'cIdioma05
        '
        Me.cIdioma05.Location = New System.Drawing.Point(488, 5)
        Me.cIdioma05.Name = "cIdioma05"
        Me.cIdioma05.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma05.TabIndex = 231
        Me.cIdioma05.TabStop = False
        '
        'cIdioma04
        '
        Me.cIdioma04.Location = New System.Drawing.Point(528, 5)
        Me.cIdioma04.Name = "cIdioma04"
        Me.cIdioma04.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma04.TabIndex = 230
        Me.cIdioma04.TabStop = False
        '
        'comtab
        '
        Me.comtab.Controls.Add(Me.serialcom)
        Me.comtab.Controls.Add(Me.tcptab)
        Me.comtab.Controls.Add(Me.udptab)
        Me.comtab.Controls.Add(Me.ksptab)
        Me.comtab.Controls.Add(Me.kspserver)
        Me.comtab.Location = New System.Drawing.Point(12, 12)
        Me.comtab.Name = "comtab"
        Me.comtab.SelectedIndex = 0
        Me.comtab.Size = New System.Drawing.Size(328, 137)
        Me.comtab.TabIndex = 221
        '
        'serialcom
        '
        Me.serialcom.BackColor = System.Drawing.SystemColors.Control
        Me.serialcom.Controls.Add(Me.clabel_33)
        Me.serialcom.Controls.Add(Me.cEditVelCOM)
        Me.serialcom.Controls.Add(Me.clabel_25)
        Me.serialcom.Controls.Add(Me.clabel_24)
        Me.serialcom.Controls.Add(Me.cEditCfgCOM)
        Me.serialcom.Controls.Add(Me.cmdOpenCOM)
        Me.serialcom.Controls.Add(Me.cmdCloseCOM)
        Me.serialcom.Location = New System.Drawing.Point(4, 22)
        Me.serialcom.Name = "serialcom"
        Me.serialcom.Padding = New System.Windows.Forms.Padding(3)
        Me.serialcom.Size = New System.Drawing.Size(320, 111)
        Me.serialcom.TabIndex = 0
        Me.serialcom.Text = "Serial COM"
        '
        'clabel_33
        '
        Me.clabel_33.AutoSize = True
        Me.clabel_33.Location = New System.Drawing.Point(8, 93)
        Me.clabel_33.Name = "clabel_33"
        Me.clabel_33.Size = New System.Drawing.Size(0, 13)
        Me.clabel_33.TabIndex = 16
        '
        'cEditVelCOM
        '
        Me.cEditVelCOM.BackColor = System.Drawing.SystemColors.Window
        Me.cEditVelCOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cEditVelCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cEditVelCOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cEditVelCOM.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cEditVelCOM.Location = New System.Drawing.Point(89, 51)
        Me.cEditVelCOM.Name = "cEditVelCOM"
        Me.cEditVelCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cEditVelCOM.Size = New System.Drawing.Size(87, 21)
        Me.cEditVelCOM.TabIndex = 8
        '
        'clabel_25
        '
        Me.clabel_25.Location = New System.Drawing.Point(11, 51)
        Me.clabel_25.Name = "clabel_25"
        Me.clabel_25.Size = New System.Drawing.Size(78, 17)
        Me.clabel_25.TabIndex = 15
        Me.clabel_25.Text = "Baud Rate : "
        Me.clabel_25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clabel_24
        '
        Me.clabel_24.Location = New System.Drawing.Point(11, 24)
        Me.clabel_24.Name = "clabel_24"
        Me.clabel_24.Size = New System.Drawing.Size(72, 16)
        Me.clabel_24.TabIndex = 14
        Me.clabel_24.Text = "Porta :"
        Me.clabel_24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cEditCfgCOM
        '
        Me.cEditCfgCOM.AcceptsReturn = True
        Me.cEditCfgCOM.BackColor = System.Drawing.SystemColors.Window
        Me.cEditCfgCOM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cEditCfgCOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cEditCfgCOM.Location = New System.Drawing.Point(89, 24)
        Me.cEditCfgCOM.MaxLength = 2
        Me.cEditCfgCOM.Name = "cEditCfgCOM"
        Me.cEditCfgCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cEditCfgCOM.Size = New System.Drawing.Size(25, 20)
        Me.cEditCfgCOM.TabIndex = 7
        Me.cEditCfgCOM.Text = "1"
        Me.cEditCfgCOM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOpenCOM
        '
        Me.cmdOpenCOM.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenCOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenCOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenCOM.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenCOM.Name = "cmdOpenCOM"
        Me.cmdOpenCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenCOM.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenCOM.TabIndex = 9
        Me.cmdOpenCOM.Text = "Abrir COM"
        Me.cmdOpenCOM.UseVisualStyleBackColor = False
        '
        'cmdCloseCOM
        '
        Me.cmdCloseCOM.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseCOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseCOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseCOM.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseCOM.Name = "cmdCloseCOM"
        Me.cmdCloseCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseCOM.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseCOM.TabIndex = 10
        Me.cmdCloseCOM.Text = "Encerrar COM"
        Me.cmdCloseCOM.UseVisualStyleBackColor = False
        '
        'tcptab
        '
        Me.tcptab.BackColor = System.Drawing.SystemColors.Control
        Me.tcptab.Controls.Add(Me.cLabel_34)
        Me.tcptab.Controls.Add(Me.clabel_26)
        Me.tcptab.Controls.Add(Me.cmdCloseTCP)
        Me.tcptab.Controls.Add(Me.cEditCfgTCP)
        Me.tcptab.Controls.Add(Me.cmdOpenTCP)
        Me.tcptab.Location = New System.Drawing.Point(4, 22)
        Me.tcptab.Name = "tcptab"
        Me.tcptab.Padding = New System.Windows.Forms.Padding(3)
        Me.tcptab.Size = New System.Drawing.Size(320, 111)
        Me.tcptab.TabIndex = 1
        Me.tcptab.Text = "TCP"
        '
        'cLabel_34
        '
        Me.cLabel_34.AutoSize = True
        Me.cLabel_34.Location = New System.Drawing.Point(8, 93)
        Me.cLabel_34.Name = "cLabel_34"
        Me.cLabel_34.Size = New System.Drawing.Size(0, 13)
        Me.cLabel_34.TabIndex = 20
        '
        'clabel_26
        '
        Me.clabel_26.Location = New System.Drawing.Point(11, 24)
        Me.clabel_26.Name = "clabel_26"
        Me.clabel_26.Size = New System.Drawing.Size(166, 15)
        Me.clabel_26.TabIndex = 19
        Me.clabel_26.Text = "Endereço IP do Treminal :"
        '
        'cmdCloseTCP
        '
        Me.cmdCloseTCP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseTCP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseTCP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseTCP.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseTCP.Name = "cmdCloseTCP"
        Me.cmdCloseTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseTCP.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseTCP.TabIndex = 14
        Me.cmdCloseTCP.Text = "Encerrar "
        Me.cmdCloseTCP.UseVisualStyleBackColor = False
        '
        'cEditCfgTCP
        '
        Me.cEditCfgTCP.AcceptsReturn = True
        Me.cEditCfgTCP.BackColor = System.Drawing.SystemColors.Window
        Me.cEditCfgTCP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cEditCfgTCP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cEditCfgTCP.Location = New System.Drawing.Point(39, 44)
        Me.cEditCfgTCP.MaxLength = 15
        Me.cEditCfgTCP.Name = "cEditCfgTCP"
        Me.cEditCfgTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cEditCfgTCP.Size = New System.Drawing.Size(113, 20)
        Me.cEditCfgTCP.TabIndex = 12
        Me.cEditCfgTCP.Text = "172.26.0.249"
        Me.cEditCfgTCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOpenTCP
        '
        Me.cmdOpenTCP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenTCP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenTCP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenTCP.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenTCP.Name = "cmdOpenTCP"
        Me.cmdOpenTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenTCP.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenTCP.TabIndex = 13
        Me.cmdOpenTCP.Text = "Abrir COM (TCP)"
        Me.cmdOpenTCP.UseVisualStyleBackColor = False
        '
        'udptab
        '
        Me.udptab.BackColor = System.Drawing.SystemColors.Control
        Me.udptab.Controls.Add(Me.cLabel_35)
        Me.udptab.Controls.Add(Me.cLabel_23)
        Me.udptab.Controls.Add(Me.cmdCloseUDP)
        Me.udptab.Controls.Add(Me.cEditCfgUDP)
        Me.udptab.Controls.Add(Me.cmdOpenUDP)
        Me.udptab.Location = New System.Drawing.Point(4, 22)
        Me.udptab.Name = "udptab"
        Me.udptab.Padding = New System.Windows.Forms.Padding(3)
        Me.udptab.Size = New System.Drawing.Size(320, 111)
        Me.udptab.TabIndex = 2
        Me.udptab.Text = "UDP"
        '
        'cLabel_35
        '
        Me.cLabel_35.AutoSize = True
        Me.cLabel_35.Location = New System.Drawing.Point(8, 93)
        Me.cLabel_35.Name = "cLabel_35"
        Me.cLabel_35.Size = New System.Drawing.Size(0, 13)
        Me.cLabel_35.TabIndex = 19
        '
        'cLabel_23
        '
        Me.cLabel_23.Location = New System.Drawing.Point(11, 24)
        Me.cLabel_23.Name = "cLabel_23"
        Me.cLabel_23.Size = New System.Drawing.Size(155, 16)
        Me.cLabel_23.TabIndex = 18
        Me.cLabel_23.Text = "Endereço IP do Treminal :"
        '
        'cmdCloseUDP
        '
        Me.cmdCloseUDP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseUDP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseUDP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseUDP.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseUDP.Name = "cmdCloseUDP"
        Me.cmdCloseUDP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseUDP.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseUDP.TabIndex = 17
        Me.cmdCloseUDP.Text = "Encerrar UDP"
        Me.cmdCloseUDP.UseVisualStyleBackColor = False
        '
        'cEditCfgUDP
        '
        Me.cEditCfgUDP.AcceptsReturn = True
        Me.cEditCfgUDP.BackColor = System.Drawing.SystemColors.Window
        Me.cEditCfgUDP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cEditCfgUDP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cEditCfgUDP.Location = New System.Drawing.Point(39, 44)
        Me.cEditCfgUDP.MaxLength = 15
        Me.cEditCfgUDP.Name = "cEditCfgUDP"
        Me.cEditCfgUDP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cEditCfgUDP.Size = New System.Drawing.Size(113, 20)
        Me.cEditCfgUDP.TabIndex = 15
        Me.cEditCfgUDP.Text = "192.168.123.10"
        Me.cEditCfgUDP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOpenUDP
        '
        Me.cmdOpenUDP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenUDP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenUDP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenUDP.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenUDP.Name = "cmdOpenUDP"
        Me.cmdOpenUDP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenUDP.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenUDP.TabIndex = 16
        Me.cmdOpenUDP.Text = "Abrir UDP"
        Me.cmdOpenUDP.UseVisualStyleBackColor = False
        '
        'ksptab
        '
        Me.ksptab.BackColor = System.Drawing.SystemColors.Control
        Me.ksptab.Controls.Add(Me.cLabel_36)
        Me.ksptab.Controls.Add(Me.sLocalPort)
        Me.ksptab.Controls.Add(Me.txtNodeId)
        Me.ksptab.Controls.Add(Me.cmdOpenKSP)
        Me.ksptab.Controls.Add(Me.txtAppId)
        Me.ksptab.Controls.Add(Me.cmdCloseKSP)
        Me.ksptab.Controls.Add(Me.cEditKSP)
        Me.ksptab.Controls.Add(Me.cLabel_19)
        Me.ksptab.Controls.Add(Me.cLabel_18)
        Me.ksptab.Controls.Add(Me.cLabel_27)
        Me.ksptab.Controls.Add(Me.cLabel_28)
        Me.ksptab.Location = New System.Drawing.Point(4, 22)
        Me.ksptab.Name = "ksptab"
        Me.ksptab.Padding = New System.Windows.Forms.Padding(3)
        Me.ksptab.Size = New System.Drawing.Size(320, 111)
        Me.ksptab.TabIndex = 3
        Me.ksptab.Text = "KSP"
        '
        'cLabel_36
        '
        Me.cLabel_36.AutoSize = True
        Me.cLabel_36.Location = New System.Drawing.Point(8, 93)
        Me.cLabel_36.Name = "cLabel_36"
        Me.cLabel_36.Size = New System.Drawing.Size(0, 13)
        Me.cLabel_36.TabIndex = 216
        '
        'sLocalPort
        '
        Me.sLocalPort.AcceptsReturn = True
        Me.sLocalPort.BackColor = System.Drawing.SystemColors.Window
        Me.sLocalPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sLocalPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sLocalPort.Location = New System.Drawing.Point(148, 39)
        Me.sLocalPort.MaxLength = 0
        Me.sLocalPort.Name = "sLocalPort"
        Me.sLocalPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sLocalPort.Size = New System.Drawing.Size(41, 20)
        Me.sLocalPort.TabIndex = 18
        Me.sLocalPort.Text = "6001"
        Me.sLocalPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNodeId
        '
        Me.txtNodeId.AcceptsReturn = True
        Me.txtNodeId.BackColor = System.Drawing.SystemColors.Window
        Me.txtNodeId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNodeId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNodeId.Location = New System.Drawing.Point(163, 65)
        Me.txtNodeId.MaxLength = 0
        Me.txtNodeId.Name = "txtNodeId"
        Me.txtNodeId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNodeId.Size = New System.Drawing.Size(25, 20)
        Me.txtNodeId.TabIndex = 20
        Me.txtNodeId.Text = "1"
        Me.txtNodeId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOpenKSP
        '
        Me.cmdOpenKSP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenKSP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenKSP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenKSP.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenKSP.Name = "cmdOpenKSP"
        Me.cmdOpenKSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenKSP.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenKSP.TabIndex = 21
        Me.cmdOpenKSP.Text = "Abrir KSP"
        Me.cmdOpenKSP.UseVisualStyleBackColor = False
        '
        'txtAppId
        '
        Me.txtAppId.AcceptsReturn = True
        Me.txtAppId.BackColor = System.Drawing.SystemColors.Window
        Me.txtAppId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAppId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAppId.Location = New System.Drawing.Point(64, 65)
        Me.txtAppId.MaxLength = 0
        Me.txtAppId.Name = "txtAppId"
        Me.txtAppId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAppId.Size = New System.Drawing.Size(25, 20)
        Me.txtAppId.TabIndex = 19
        Me.txtAppId.Text = "14"
        Me.txtAppId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCloseKSP
        '
        Me.cmdCloseKSP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseKSP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseKSP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseKSP.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseKSP.Name = "cmdCloseKSP"
        Me.cmdCloseKSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseKSP.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseKSP.TabIndex = 22
        Me.cmdCloseKSP.Text = "Encerrar KSP"
        Me.cmdCloseKSP.UseVisualStyleBackColor = False
        '
        'cEditKSP
        '
        Me.cEditKSP.AcceptsReturn = True
        Me.cEditKSP.BackColor = System.Drawing.SystemColors.Window
        Me.cEditKSP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cEditKSP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cEditKSP.Location = New System.Drawing.Point(86, 15)
        Me.cEditKSP.MaxLength = 15
        Me.cEditKSP.Name = "cEditKSP"
        Me.cEditKSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cEditKSP.Size = New System.Drawing.Size(104, 20)
        Me.cEditKSP.TabIndex = 17
        Me.cEditKSP.Text = "192.168.123.255"
        Me.cEditKSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cLabel_19
        '
        Me.cLabel_19.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_19.Location = New System.Drawing.Point(95, 65)
        Me.cLabel_19.Name = "cLabel_19"
        Me.cLabel_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_19.Size = New System.Drawing.Size(66, 18)
        Me.cLabel_19.TabIndex = 211
        Me.cLabel_19.Text = "NodeId :"
        Me.cLabel_19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_18
        '
        Me.cLabel_18.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_18.Location = New System.Drawing.Point(11, 65)
        Me.cLabel_18.Name = "cLabel_18"
        Me.cLabel_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_18.Size = New System.Drawing.Size(51, 17)
        Me.cLabel_18.TabIndex = 210
        Me.cLabel_18.Text = "AppId :"
        Me.cLabel_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_27
        '
        Me.cLabel_27.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_27.Location = New System.Drawing.Point(3, 14)
        Me.cLabel_27.Name = "cLabel_27"
        Me.cLabel_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_27.Size = New System.Drawing.Size(82, 18)
        Me.cLabel_27.TabIndex = 214
        Me.cLabel_27.Text = "IP Broadcast :"
        Me.cLabel_27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_28
        '
        Me.cLabel_28.Location = New System.Drawing.Point(42, 42)
        Me.cLabel_28.Name = "cLabel_28"
        Me.cLabel_28.Size = New System.Drawing.Size(100, 13)
        Me.cLabel_28.TabIndex = 215
        Me.cLabel_28.Text = "Porto de escuta :"
        Me.cLabel_28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kspserver
        '
        Me.kspserver.BackColor = System.Drawing.SystemColors.Control
        Me.kspserver.Controls.Add(Me.cLabel_37)
        Me.kspserver.Controls.Add(Me.txtNodeId2)
        Me.kspserver.Controls.Add(Me.txtAppId2)
        Me.kspserver.Controls.Add(Me.cLabel_32)
        Me.kspserver.Controls.Add(Me.cLabel_31)
        Me.kspserver.Controls.Add(Me.txtLocPortSvr)
        Me.kspserver.Controls.Add(Me.clabel_30)
        Me.kspserver.Controls.Add(Me.cmdCloseServer)
        Me.kspserver.Controls.Add(Me.cmdOpenServer)
        Me.kspserver.Location = New System.Drawing.Point(4, 22)
        Me.kspserver.Name = "kspserver"
        Me.kspserver.Padding = New System.Windows.Forms.Padding(3)
        Me.kspserver.Size = New System.Drawing.Size(320, 111)
        Me.kspserver.TabIndex = 4
        Me.kspserver.Text = "KSP Server"
        '
        'cLabel_37
        '
        Me.cLabel_37.AutoSize = True
        Me.cLabel_37.Location = New System.Drawing.Point(8, 93)
        Me.cLabel_37.Name = "cLabel_37"
        Me.cLabel_37.Size = New System.Drawing.Size(0, 13)
        Me.cLabel_37.TabIndex = 224
        '
        'txtNodeId2
        '
        Me.txtNodeId2.AcceptsReturn = True
        Me.txtNodeId2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNodeId2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNodeId2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNodeId2.Location = New System.Drawing.Point(159, 65)
        Me.txtNodeId2.MaxLength = 0
        Me.txtNodeId2.Name = "txtNodeId2"
        Me.txtNodeId2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNodeId2.Size = New System.Drawing.Size(25, 20)
        Me.txtNodeId2.TabIndex = 25
        Me.txtNodeId2.Text = "1"
        Me.txtNodeId2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAppId2
        '
        Me.txtAppId2.AcceptsReturn = True
        Me.txtAppId2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAppId2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAppId2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAppId2.Location = New System.Drawing.Point(60, 65)
        Me.txtAppId2.MaxLength = 0
        Me.txtAppId2.Name = "txtAppId2"
        Me.txtAppId2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAppId2.Size = New System.Drawing.Size(25, 20)
        Me.txtAppId2.TabIndex = 24
        Me.txtAppId2.Text = "14"
        Me.txtAppId2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cLabel_32
        '
        Me.cLabel_32.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_32.Location = New System.Drawing.Point(91, 65)
        Me.cLabel_32.Name = "cLabel_32"
        Me.cLabel_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_32.Size = New System.Drawing.Size(65, 17)
        Me.cLabel_32.TabIndex = 223
        Me.cLabel_32.Text = "NodeId :"
        Me.cLabel_32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_31
        '
        Me.cLabel_31.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_31.Location = New System.Drawing.Point(6, 65)
        Me.cLabel_31.Name = "cLabel_31"
        Me.cLabel_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_31.Size = New System.Drawing.Size(52, 17)
        Me.cLabel_31.TabIndex = 222
        Me.cLabel_31.Text = "AppId :"
        Me.cLabel_31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocPortSvr
        '
        Me.txtLocPortSvr.AcceptsReturn = True
        Me.txtLocPortSvr.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocPortSvr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLocPortSvr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLocPortSvr.Location = New System.Drawing.Point(144, 23)
        Me.txtLocPortSvr.MaxLength = 0
        Me.txtLocPortSvr.Name = "txtLocPortSvr"
        Me.txtLocPortSvr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLocPortSvr.Size = New System.Drawing.Size(41, 20)
        Me.txtLocPortSvr.TabIndex = 23
        Me.txtLocPortSvr.Text = "6601"
        Me.txtLocPortSvr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'clabel_30
        '
        Me.clabel_30.Location = New System.Drawing.Point(20, 23)
        Me.clabel_30.Name = "clabel_30"
        Me.clabel_30.Size = New System.Drawing.Size(120, 15)
        Me.clabel_30.TabIndex = 219
        Me.clabel_30.Text = "Porto de Escuta :"
        Me.clabel_30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCloseServer
        '
        Me.cmdCloseServer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseServer.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseServer.Name = "cmdCloseServer"
        Me.cmdCloseServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseServer.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseServer.TabIndex = 27
        Me.cmdCloseServer.Text = "Encerrar servidor TCP"
        Me.cmdCloseServer.UseVisualStyleBackColor = False
        '
        'cmdOpenServer
        '
        Me.cmdOpenServer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenServer.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenServer.Name = "cmdOpenServer"
        Me.cmdOpenServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenServer.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenServer.TabIndex = 26
        Me.cmdOpenServer.Text = "Abrir servidor TCP"
        Me.cmdOpenServer.UseVisualStyleBackColor = False
        '
        'cIdioma03
        '
        Me.cIdioma03.Location = New System.Drawing.Point(568, 5)
        Me.cIdioma03.Name = "cIdioma03"
        Me.cIdioma03.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma03.TabIndex = 229
        Me.cIdioma03.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(441, 682)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 13)
        Me.Label1.TabIndex = 226
        Me.Label1.Text = "V1.01 - 25/01/11 - XYZ/QRS - BRAVERO Group"
        '
        'cIdioma02
        '
        Me.cIdioma02.Location = New System.Drawing.Point(608, 5)
        Me.cIdioma02.Name = "cIdioma02"
        Me.cIdioma02.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma02.TabIndex = 228
        Me.cIdioma02.TabStop = False
        '
        'cIdioma01
        '
        Me.cIdioma01.Location = New System.Drawing.Point(648, 5)
        Me.cIdioma01.Name = "cIdioma01"
        Me.cIdioma01.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma01.TabIndex = 227
        Me.cIdioma01.TabStop = False
        '
        'cFrame_2
        '
        Me.cFrame_2.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_2.Controls.Add(Me.cmdSetUpSyleTia2)
        Me.cFrame_2.Controls.Add(Me.cmdConfig)
        Me.cFrame_2.Controls.Add(Me.cmdTestNodeLink)
        Me.cFrame_2.Controls.Add(Me.cmdHotReset)
        Me.cFrame_2.Controls.Add(Me.cmdGetFrwVersion)
        Me.cFrame_2.Controls.Add(Me.cmdActivate0)
        Me.cFrame_2.Controls.Add(Me.cmdActivate1)
        Me.cFrame_2.Controls.Add(Me.cmdActivate2)
        Me.cFrame_2.Controls.Add(Me.cmdActivate3)
        Me.cFrame_2.Controls.Add(Me.cmdActivateRele)
        Me.cFrame_2.Controls.Add(Me.cmdTxDigitalInput)
        Me.cFrame_2.Controls.Add(Me.cmdSetUpKBio2On)
        Me.cFrame_2.Controls.Add(Me.OF_cmdSetUpKBio2)
        Me.cFrame_2.Controls.Add(Me.chkCompletVersion)
        Me.cFrame_2.Controls.Add(Me.chkAutoWriteDisplay)
        Me.cFrame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_2.Location = New System.Drawing.Point(9, 250)
        Me.cFrame_2.Name = "cFrame_2"
        Me.cFrame_2.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_2.Size = New System.Drawing.Size(131, 425)
        Me.cFrame_2.TabIndex = 223
        Me.cFrame_2.TabStop = False
        Me.cFrame_2.Text = "Comandos"
        '
        'cmdSetUpSyleTia2
        '
        Me.cmdSetUpSyleTia2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetUpSyleTia2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetUpSyleTia2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetUpSyleTia2.Location = New System.Drawing.Point(8, 17)
        Me.cmdSetUpSyleTia2.Name = "cmdSetUpSyleTia2"
        Me.cmdSetUpSyleTia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetUpSyleTia2.Size = New System.Drawing.Size(113, 25)
        Me.cmdSetUpSyleTia2.TabIndex = 201
        Me.cmdSetUpSyleTia2.Text = "SetUpSyleTia2"
        Me.cmdSetUpSyleTia2.UseVisualStyleBackColor = False
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConfig.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfig.Location = New System.Drawing.Point(8, 386)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfig.Size = New System.Drawing.Size(113, 25)
        Me.cmdConfig.TabIndex = 199
        Me.cmdConfig.Text = "Configuração"
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'cmdTestNodeLink
        '
        Me.cmdTestNodeLink.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTestNodeLink.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTestNodeLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTestNodeLink.Location = New System.Drawing.Point(8, 100)
        Me.cmdTestNodeLink.Name = "cmdTestNodeLink"
        Me.cmdTestNodeLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTestNodeLink.Size = New System.Drawing.Size(113, 25)
        Me.cmdTestNodeLink.TabIndex = 198
        Me.cmdTestNodeLink.Text = "Test Node Link"
        Me.cmdTestNodeLink.UseVisualStyleBackColor = False
        '
        'cmdHotReset
        '
        Me.cmdHotReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHotReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHotReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHotReset.Location = New System.Drawing.Point(8, 124)
        Me.cmdHotReset.Name = "cmdHotReset"
        Me.cmdHotReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHotReset.Size = New System.Drawing.Size(113, 25)
        Me.cmdHotReset.TabIndex = 197
        Me.cmdHotReset.Text = "Hot Reset"
        Me.cmdHotReset.UseVisualStyleBackColor = False
        '
        'cmdGetFrwVersion
        '
        Me.cmdGetFrwVersion.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetFrwVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetFrwVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetFrwVersion.Location = New System.Drawing.Point(8, 148)
        Me.cmdGetFrwVersion.Name = "cmdGetFrwVersion"
        Me.cmdGetFrwVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetFrwVersion.Size = New System.Drawing.Size(113, 25)
        Me.cmdGetFrwVersion.TabIndex = 196
        Me.cmdGetFrwVersion.Text = "Get FW Version"
        Me.cmdGetFrwVersion.UseVisualStyleBackColor = False
        '
        'cmdActivate0
        '
        Me.cmdActivate0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate0.Location = New System.Drawing.Point(8, 183)
        Me.cmdActivate0.Name = "cmdActivate0"
        Me.cmdActivate0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate0.Size = New System.Drawing.Size(113, 25)
        Me.cmdActivate0.TabIndex = 195
        Me.cmdActivate0.Text = "Led verde"
        Me.cmdActivate0.UseVisualStyleBackColor = False
        '
        'cmdActivate1
        '
        Me.cmdActivate1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate1.Location = New System.Drawing.Point(8, 207)
        Me.cmdActivate1.Name = "cmdActivate1"
        Me.cmdActivate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate1.Size = New System.Drawing.Size(113, 25)
        Me.cmdActivate1.TabIndex = 194
        Me.cmdActivate1.Text = "Led Vermelho"
        Me.cmdActivate1.UseVisualStyleBackColor = False
        '
        'cmdActivate2
        '
        Me.cmdActivate2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate2.Location = New System.Drawing.Point(8, 231)
        Me.cmdActivate2.Name = "cmdActivate2"
        Me.cmdActivate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate2.Size = New System.Drawing.Size(113, 25)
        Me.cmdActivate2.TabIndex = 193
        Me.cmdActivate2.Text = "Buzzer ext."
        Me.cmdActivate2.UseVisualStyleBackColor = False
        '
        'cmdActivate3
        '
        Me.cmdActivate3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate3.Location = New System.Drawing.Point(8, 255)
        Me.cmdActivate3.Name = "cmdActivate3"
        Me.cmdActivate3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate3.Size = New System.Drawing.Size(113, 25)
        Me.cmdActivate3.TabIndex = 192
        Me.cmdActivate3.Text = "Buzzer int."
        Me.cmdActivate3.UseVisualStyleBackColor = False
        '
        'cmdActivateRele
        '
        Me.cmdActivateRele.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivateRele.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivateRele.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivateRele.Location = New System.Drawing.Point(8, 279)
        Me.cmdActivateRele.Name = "cmdActivateRele"
        Me.cmdActivateRele.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivateRele.Size = New System.Drawing.Size(113, 25)
        Me.cmdActivateRele.TabIndex = 191
        Me.cmdActivateRele.Text = "Rele"
        Me.cmdActivateRele.UseVisualStyleBackColor = False
        '
        'cmdTxDigitalInput
        '
        Me.cmdTxDigitalInput.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTxDigitalInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTxDigitalInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTxDigitalInput.Location = New System.Drawing.Point(8, 303)
        Me.cmdTxDigitalInput.Name = "cmdTxDigitalInput"
        Me.cmdTxDigitalInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTxDigitalInput.Size = New System.Drawing.Size(113, 25)
        Me.cmdTxDigitalInput.TabIndex = 190
        Me.cmdTxDigitalInput.Text = "Tx Digital Input"
        Me.cmdTxDigitalInput.UseVisualStyleBackColor = False
        '
        'cmdSetUpKBio2On
        '
        Me.cmdSetUpKBio2On.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetUpKBio2On.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetUpKBio2On.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetUpKBio2On.Location = New System.Drawing.Point(8, 41)
        Me.cmdSetUpKBio2On.Name = "cmdSetUpKBio2On"
        Me.cmdSetUpKBio2On.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetUpKBio2On.Size = New System.Drawing.Size(113, 25)
        Me.cmdSetUpKBio2On.TabIndex = 189
        Me.cmdSetUpKBio2On.Text = "SetUpKBio2-OnLine"
        Me.cmdSetUpKBio2On.UseVisualStyleBackColor = False
        '
        'OF_cmdSetUpKBio2
        '
        Me.OF_cmdSetUpKBio2.BackColor = System.Drawing.SystemColors.Control
        Me.OF_cmdSetUpKBio2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OF_cmdSetUpKBio2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OF_cmdSetUpKBio2.Location = New System.Drawing.Point(8, 65)
        Me.OF_cmdSetUpKBio2.Name = "OF_cmdSetUpKBio2"
        Me.OF_cmdSetUpKBio2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OF_cmdSetUpKBio2.Size = New System.Drawing.Size(113, 25)
        Me.OF_cmdSetUpKBio2.TabIndex = 188
        Me.OF_cmdSetUpKBio2.Text = "SetUpKBio2-OffLine"
        Me.OF_cmdSetUpKBio2.UseVisualStyleBackColor = False
        '
        'chkCompletVersion
        '
        Me.chkCompletVersion.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompletVersion.Checked = True
        Me.chkCompletVersion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCompletVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCompletVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompletVersion.Location = New System.Drawing.Point(12, 330)
        Me.chkCompletVersion.Name = "chkCompletVersion"
        Me.chkCompletVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCompletVersion.Size = New System.Drawing.Size(113, 32)
        Me.chkCompletVersion.TabIndex = 187
        Me.chkCompletVersion.Text = "FWVer. completo"
        Me.chkCompletVersion.UseVisualStyleBackColor = False
        '
        'chkAutoWriteDisplay
        '
        Me.chkAutoWriteDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutoWriteDisplay.Checked = True
        Me.chkAutoWriteDisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoWriteDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoWriteDisplay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoWriteDisplay.Location = New System.Drawing.Point(11, 358)
        Me.chkAutoWriteDisplay.Name = "chkAutoWriteDisplay"
        Me.chkAutoWriteDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoWriteDisplay.Size = New System.Drawing.Size(113, 23)
        Me.chkAutoWriteDisplay.TabIndex = 186
        Me.chkAutoWriteDisplay.Text = "AutoWriteDisplay"
        Me.chkAutoWriteDisplay.UseVisualStyleBackColor = False
        '
        'cFrame_1
        '
        Me.cFrame_1.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_1.Controls.Add(Me.cmdClean)
        Me.cFrame_1.Controls.Add(Me.txtEvent)
        Me.cFrame_1.Controls.Add(Me.txtStatus)
        Me.cFrame_1.Controls.Add(Me.txtStatusHamster)
        Me.cFrame_1.Controls.Add(Me.cLabel_0)
        Me.cFrame_1.Controls.Add(Me.cLabel_1)
        Me.cFrame_1.Controls.Add(Me.cLabel_2)
        Me.cFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_1.Location = New System.Drawing.Point(8, 154)
        Me.cFrame_1.Name = "cFrame_1"
        Me.cFrame_1.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_1.Size = New System.Drawing.Size(673, 94)
        Me.cFrame_1.TabIndex = 222
        Me.cFrame_1.TabStop = False
        Me.cFrame_1.Text = "Informação"
        '
        'cmdClean
        '
        Me.cmdClean.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClean.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClean.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClean.Location = New System.Drawing.Point(568, 19)
        Me.cmdClean.Name = "cmdClean"
        Me.cmdClean.Size = New System.Drawing.Size(89, 65)
        Me.cmdClean.TabIndex = 12
        Me.cmdClean.Text = "Limpar"
        Me.cmdClean.UseVisualStyleBackColor = False
        '
        'txtEvent
        '
        Me.txtEvent.AcceptsReturn = True
        Me.txtEvent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEvent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEvent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEvent.Location = New System.Drawing.Point(80, 19)
        Me.txtEvent.MaxLength = 0
        Me.txtEvent.Name = "txtEvent"
        Me.txtEvent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEvent.Size = New System.Drawing.Size(481, 20)
        Me.txtEvent.TabIndex = 64
        Me.txtEvent.TabStop = False
        '
        'txtStatus
        '
        Me.txtStatus.AcceptsReturn = True
        Me.txtStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatus.Location = New System.Drawing.Point(138, 43)
        Me.txtStatus.MaxLength = 0
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatus.Size = New System.Drawing.Size(423, 20)
        Me.txtStatus.TabIndex = 63
        Me.txtStatus.TabStop = False
        '
        'txtStatusHamster
        '
        Me.txtStatusHamster.AcceptsReturn = True
        Me.txtStatusHamster.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtStatusHamster.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatusHamster.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatusHamster.Location = New System.Drawing.Point(138, 67)
        Me.txtStatusHamster.MaxLength = 0
        Me.txtStatusHamster.Name = "txtStatusHamster"
        Me.txtStatusHamster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatusHamster.Size = New System.Drawing.Size(423, 20)
        Me.txtStatusHamster.TabIndex = 62
        Me.txtStatusHamster.TabStop = False
        '
        'cLabel_0
        '
        Me.cLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_0.Location = New System.Drawing.Point(16, 19)
        Me.cLabel_0.Name = "cLabel_0"
        Me.cLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_0.Size = New System.Drawing.Size(65, 17)
        Me.cLabel_0.TabIndex = 67
        Me.cLabel_0.Text = "Eventos:"
        '
        'cLabel_1
        '
        Me.cLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_1.Location = New System.Drawing.Point(16, 43)
        Me.cLabel_1.Name = "cLabel_1"
        Me.cLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_1.Size = New System.Drawing.Size(124, 20)
        Me.cLabel_1.TabIndex = 66
        Me.cLabel_1.Text = "Resposta das funções :"
        '
        'cLabel_2
        '
        Me.cLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_2.Location = New System.Drawing.Point(16, 67)
        Me.cLabel_2.Name = "cLabel_2"
        Me.cLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_2.Size = New System.Drawing.Size(89, 17)
        Me.cLabel_2.TabIndex = 65
        Me.cLabel_2.Text = "Status Hamster:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmDemoSyleTia2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 704)
        Me.Controls.Add(Me.cLabel_17)
        Me.Controls.Add(Me.dllversion)
        Me.Controls.Add(Me.frmEquipOn)
        Me.Controls.Add(Me.frmEquipOff)
        Me.Controls.Add(Me.cLabel_29)
        Me.Controls.Add(Me.cIdioma07)
        Me.Controls.Add(Me.cIdioma06)
        Me.Controls.Add(Me.cIdioma05)
        Me.Controls.Add(Me.cIdioma04)
        Me.Controls.Add(Me.comtab)
        Me.Controls.Add(Me.cIdioma03)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cIdioma02)
        Me.Controls.Add(Me.cIdioma01)
        Me.Controls.Add(Me.cFrame_2)
        Me.Controls.Add(Me.cFrame_1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDemoSyleTia2"
        Me.Text = "SyleTia2 - Programa demostración"
        Me.frmEquipOn.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.cFrame_3.ResumeLayout(False)
        Me.cFrame_3.PerformLayout()
        Me.cFrame_4.ResumeLayout(False)
        Me.cFrame_4.PerformLayout()
        Me.cFrame_7.ResumeLayout(False)
        Me.cFrame_5.ResumeLayout(False)
        Me.cFrame_5.PerformLayout()
        Me.cFrame_6.ResumeLayout(False)
        Me.cFrame_6.PerformLayout()
        Me.cFrame_8.ResumeLayout(False)
        Me.cFrame_9.ResumeLayout(False)
        Me.cFrame_9.PerformLayout()
        Me.cFrame_14.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.cFrame_10.ResumeLayout(False)
        Me.cFrame_10.PerformLayout()
        Me.cFrame_18.ResumeLayout(False)
        Me.cFrame_18.PerformLayout()
        Me.cFrame_16.ResumeLayout(False)
        Me.cFrame_16.PerformLayout()
        Me.cFrame_17.ResumeLayout(False)
        Me.cFrame_17.PerformLayout()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.cFrame_11.ResumeLayout(False)
        Me.cFrame_12.ResumeLayout(False)
        Me.cFrame_12.PerformLayout()
        Me.cFrame_13.ResumeLayout(False)
        Me.cFrame_13.PerformLayout()
        Me.frmEquipOff.ResumeLayout(False)
        Me.SSTab2.ResumeLayout(False)
        Me._SSTab2_TabPage0.ResumeLayout(False)
        Me.OF_cFrame_0.ResumeLayout(False)
        Me.OF_cFrame_1.ResumeLayout(False)
        Me.OF_cFrame_4.ResumeLayout(False)
        Me.OF_cFrame_5.ResumeLayout(False)
        Me.OF_cFrame_5.PerformLayout()
        Me.OF_cFrame_3.ResumeLayout(False)
        Me.OF_cFrame_2.ResumeLayout(False)
        Me.OF_cFrame_2.PerformLayout()
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.OF_cFrame_7.ResumeLayout(False)
        Me.OF_cFrame_9.ResumeLayout(False)
        Me.OF_cFrame_8.ResumeLayout(False)
        Me.OF_cFrame_10.ResumeLayout(False)
        Me.OF_cFrame_10.PerformLayout()
        Me.OF_cFrame_6.ResumeLayout(False)
        Me.OF_cFrame_6.PerformLayout()
        Me.SSTab2_TabPage2.ResumeLayout(False)
        CType(Me.OF_DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cLabel_29.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.comtab.ResumeLayout(False)
        Me.serialcom.ResumeLayout(False)
        Me.serialcom.PerformLayout()
        Me.tcptab.ResumeLayout(False)
        Me.tcptab.PerformLayout()
        Me.udptab.ResumeLayout(False)
        Me.udptab.PerformLayout()
        Me.ksptab.ResumeLayout(False)
        Me.ksptab.PerformLayout()
        Me.kspserver.ResumeLayout(False)
        Me.kspserver.PerformLayout()
        CType(Me.cIdioma03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cFrame_2.ResumeLayout(False)
        Me.cFrame_1.ResumeLayout(False)
        Me.cFrame_1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
