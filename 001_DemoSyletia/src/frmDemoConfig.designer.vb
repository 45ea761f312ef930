Partial Class frmDemoConfig
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDemoConfig))
		Me.lInfoEquip = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.cmdGetConfigNet = New System.Windows.Forms.Button()
		Me.cmdEnviaCfgNet_1 = New System.Windows.Forms.Button()
		Me.eParCfgNet_1 = New System.Windows.Forms.TextBox()
		Me.eParCfgNet_2 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_2 = New System.Windows.Forms.Button()
		Me.eParCfgNet_3 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_3 = New System.Windows.Forms.Button()
		Me.eParCfgNet_4 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_4 = New System.Windows.Forms.Button()
		Me.eParCfgNet_5 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_5 = New System.Windows.Forms.Button()
		Me.eParCfgNet_6 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_6 = New System.Windows.Forms.Button()
		Me.eParCfgNet_7 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_7 = New System.Windows.Forms.Button()
		Me.eParCfgNet_8 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_8 = New System.Windows.Forms.Button()
		Me.eParCfgNet_9 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_9 = New System.Windows.Forms.Button()
		Me.eParCfgNet_10 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_10 = New System.Windows.Forms.Button()
		Me.eParCfgNet_11 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_11 = New System.Windows.Forms.Button()
		Me.eParCfgNet_12 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_12 = New System.Windows.Forms.Button()
		Me.eParCfgNet_13 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_13 = New System.Windows.Forms.Button()
		Me.eParCfgNet_14 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_14 = New System.Windows.Forms.Button()
		Me.eParCfgNet_15 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_15 = New System.Windows.Forms.Button()
		Me.cmdFactoryConfig1 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfgNet_16 = New System.Windows.Forms.Button()
		Me.eParCfgNet_16 = New System.Windows.Forms.TextBox()
		Me.eParCfgNet_17 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfgNet_17 = New System.Windows.Forms.Button()
		Me.lParCfgNet_1 = New System.Windows.Forms.Label()
		Me.lParCfgNet_2 = New System.Windows.Forms.Label()
		Me.lParCfgNet_3 = New System.Windows.Forms.Label()
		Me.lParCfgNet_4 = New System.Windows.Forms.Label()
		Me.lParCfgNet_5 = New System.Windows.Forms.Label()
		Me.lParCfgNet_6 = New System.Windows.Forms.Label()
		Me.lParCfgNet_7 = New System.Windows.Forms.Label()
		Me.lParCfgNet_8 = New System.Windows.Forms.Label()
		Me.lParCfgNet_9 = New System.Windows.Forms.Label()
		Me.lParCfgNet_10 = New System.Windows.Forms.Label()
		Me.lParCfgNet_11 = New System.Windows.Forms.Label()
		Me.lParCfgNet_12 = New System.Windows.Forms.Label()
		Me.lParCfgNet_13 = New System.Windows.Forms.Label()
		Me.lParCfgNet_14 = New System.Windows.Forms.Label()
		Me.lParCfgNet_15 = New System.Windows.Forms.Label()
		Me.lParCfgNet_16 = New System.Windows.Forms.Label()
		Me.lParCfgNet_17 = New System.Windows.Forms.Label()
		Me.cmdApplyConfig = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.cmdFactoryConfig0 = New System.Windows.Forms.Button()
		Me.cmdGetConfig = New System.Windows.Forms.Button()
		Me.eParCfg_10 = New System.Windows.Forms.TextBox()
		Me.eParCfg_11 = New System.Windows.Forms.TextBox()
		Me.eParCfg_12 = New System.Windows.Forms.TextBox()
		Me.eParCfg_13 = New System.Windows.Forms.TextBox()
		Me.eParCfg_14 = New System.Windows.Forms.TextBox()
		Me.eParCfg_15 = New System.Windows.Forms.TextBox()
		Me.eParCfg_16 = New System.Windows.Forms.TextBox()
		Me.eParCfg_17 = New System.Windows.Forms.TextBox()
		Me.eParCfg_18 = New System.Windows.Forms.TextBox()
		Me.eParCfg_19 = New System.Windows.Forms.TextBox()
		Me.eParCfg_20 = New System.Windows.Forms.TextBox()
		Me.eParCfg_21 = New System.Windows.Forms.TextBox()
		Me.eParCfg_22 = New System.Windows.Forms.TextBox()
		Me.eParCfg_23 = New System.Windows.Forms.TextBox()
		Me.eParCfg_24 = New System.Windows.Forms.TextBox()
		Me.eParCfg_25 = New System.Windows.Forms.TextBox()
		Me.eParCfg_26 = New System.Windows.Forms.TextBox()
		Me.eParCfg_27 = New System.Windows.Forms.TextBox()
		Me.eParCfg_28 = New System.Windows.Forms.TextBox()
		Me.eParCfg_29 = New System.Windows.Forms.TextBox()
		Me.eParCfg_30 = New System.Windows.Forms.TextBox()
		Me.eParCfg_31 = New System.Windows.Forms.TextBox()
		Me.eParCfg_32 = New System.Windows.Forms.TextBox()
		Me.eParCfg_33 = New System.Windows.Forms.TextBox()
		Me.eParCfg_34 = New System.Windows.Forms.TextBox()
		Me.eParCfg_35 = New System.Windows.Forms.TextBox()
		Me.eParCfg_36 = New System.Windows.Forms.TextBox()
		Me.eParCfg_37 = New System.Windows.Forms.TextBox()
		Me.eParCfg_38 = New System.Windows.Forms.TextBox()
		Me.eParCfg_39 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_0 = New System.Windows.Forms.Button()
		Me.eParCfg_0 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_1 = New System.Windows.Forms.Button()
		Me.eParCfg_1 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_2 = New System.Windows.Forms.Button()
		Me.eParCfg_2 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_3 = New System.Windows.Forms.Button()
		Me.eParCfg_3 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_4 = New System.Windows.Forms.Button()
		Me.eParCfg_4 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_5 = New System.Windows.Forms.Button()
		Me.eParCfg_5 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_6 = New System.Windows.Forms.Button()
		Me.eParCfg_6 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_7 = New System.Windows.Forms.Button()
		Me.eParCfg_7 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_8 = New System.Windows.Forms.Button()
		Me.eParCfg_8 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_9 = New System.Windows.Forms.Button()
		Me.eParCfg_9 = New System.Windows.Forms.TextBox()
		Me.cmdEnviaCfg_10 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_11 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_12 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_13 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_14 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_15 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_16 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_17 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_18 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_19 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_20 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_21 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_22 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_23 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_24 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_25 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_26 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_27 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_28 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_29 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_30 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_31 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_32 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_33 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_34 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_35 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_36 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_37 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_38 = New System.Windows.Forms.Button()
		Me.cmdEnviaCfg_39 = New System.Windows.Forms.Button()
		Me.lParCfg_9 = New System.Windows.Forms.Label()
		Me.lParCfg_8 = New System.Windows.Forms.Label()
		Me.lParCfg_7 = New System.Windows.Forms.Label()
		Me.lParCfg_6 = New System.Windows.Forms.Label()
		Me.lParCfg_5 = New System.Windows.Forms.Label()
		Me.lParCfg_4 = New System.Windows.Forms.Label()
		Me.lParCfg_3 = New System.Windows.Forms.Label()
		Me.lParCfg_2 = New System.Windows.Forms.Label()
		Me.lParCfg_1 = New System.Windows.Forms.Label()
		Me.lParCfg_0 = New System.Windows.Forms.Label()
		Me.lParCfg_10 = New System.Windows.Forms.Label()
		Me.lParCfg_11 = New System.Windows.Forms.Label()
		Me.lParCfg_12 = New System.Windows.Forms.Label()
		Me.lParCfg_13 = New System.Windows.Forms.Label()
		Me.lParCfg_14 = New System.Windows.Forms.Label()
		Me.lParCfg_15 = New System.Windows.Forms.Label()
		Me.lParCfg_16 = New System.Windows.Forms.Label()
		Me.lParCfg_17 = New System.Windows.Forms.Label()
		Me.lParCfg_18 = New System.Windows.Forms.Label()
		Me.lParCfg_19 = New System.Windows.Forms.Label()
		Me.lParCfg_20 = New System.Windows.Forms.Label()
		Me.lParCfg_21 = New System.Windows.Forms.Label()
		Me.lParCfg_22 = New System.Windows.Forms.Label()
		Me.lParCfg_23 = New System.Windows.Forms.Label()
		Me.lParCfg_24 = New System.Windows.Forms.Label()
		Me.lParCfg_25 = New System.Windows.Forms.Label()
		Me.lParCfg_26 = New System.Windows.Forms.Label()
		Me.lParCfg_27 = New System.Windows.Forms.Label()
		Me.lParCfg_28 = New System.Windows.Forms.Label()
		Me.lParCfg_29 = New System.Windows.Forms.Label()
		Me.lParCfg_30 = New System.Windows.Forms.Label()
		Me.lParCfg_31 = New System.Windows.Forms.Label()
		Me.lParCfg_32 = New System.Windows.Forms.Label()
		Me.lParCfg_33 = New System.Windows.Forms.Label()
		Me.lParCfg_34 = New System.Windows.Forms.Label()
		Me.lParCfg_35 = New System.Windows.Forms.Label()
		Me.lParCfg_36 = New System.Windows.Forms.Label()
		Me.lParCfg_37 = New System.Windows.Forms.Label()
		Me.lParCfg_38 = New System.Windows.Forms.Label()
		Me.lParCfg_39 = New System.Windows.Forms.Label()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lInfoEquip
		'
		Me.lInfoEquip.BackColor = System.Drawing.SystemColors.Control
		Me.lInfoEquip.Cursor = System.Windows.Forms.Cursors.Default
		Me.lInfoEquip.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lInfoEquip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lInfoEquip.Location = New System.Drawing.Point(187, 5)
		Me.lInfoEquip.Name = "lInfoEquip"
		Me.lInfoEquip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lInfoEquip.Size = New System.Drawing.Size(313, 17)
		Me.lInfoEquip.TabIndex = 193
		Me.lInfoEquip.Text = "----"
		Me.lInfoEquip.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cmdGetConfigNet)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_1)
		Me.Frame2.Controls.Add(Me.eParCfgNet_1)
		Me.Frame2.Controls.Add(Me.eParCfgNet_2)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_2)
		Me.Frame2.Controls.Add(Me.eParCfgNet_3)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_3)
		Me.Frame2.Controls.Add(Me.eParCfgNet_4)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_4)
		Me.Frame2.Controls.Add(Me.eParCfgNet_5)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_5)
		Me.Frame2.Controls.Add(Me.eParCfgNet_6)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_6)
		Me.Frame2.Controls.Add(Me.eParCfgNet_7)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_7)
		Me.Frame2.Controls.Add(Me.eParCfgNet_8)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_8)
		Me.Frame2.Controls.Add(Me.eParCfgNet_9)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_9)
		Me.Frame2.Controls.Add(Me.eParCfgNet_10)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_10)
		Me.Frame2.Controls.Add(Me.eParCfgNet_11)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_11)
		Me.Frame2.Controls.Add(Me.eParCfgNet_12)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_12)
		Me.Frame2.Controls.Add(Me.eParCfgNet_13)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_13)
		Me.Frame2.Controls.Add(Me.eParCfgNet_14)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_14)
		Me.Frame2.Controls.Add(Me.eParCfgNet_15)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_15)
		Me.Frame2.Controls.Add(Me.cmdFactoryConfig1)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_16)
		Me.Frame2.Controls.Add(Me.eParCfgNet_16)
		Me.Frame2.Controls.Add(Me.eParCfgNet_17)
		Me.Frame2.Controls.Add(Me.cmdEnviaCfgNet_17)
		Me.Frame2.Controls.Add(Me.lParCfgNet_1)
		Me.Frame2.Controls.Add(Me.lParCfgNet_2)
		Me.Frame2.Controls.Add(Me.lParCfgNet_3)
		Me.Frame2.Controls.Add(Me.lParCfgNet_4)
		Me.Frame2.Controls.Add(Me.lParCfgNet_5)
		Me.Frame2.Controls.Add(Me.lParCfgNet_6)
		Me.Frame2.Controls.Add(Me.lParCfgNet_7)
		Me.Frame2.Controls.Add(Me.lParCfgNet_8)
		Me.Frame2.Controls.Add(Me.lParCfgNet_9)
		Me.Frame2.Controls.Add(Me.lParCfgNet_10)
		Me.Frame2.Controls.Add(Me.lParCfgNet_11)
		Me.Frame2.Controls.Add(Me.lParCfgNet_12)
		Me.Frame2.Controls.Add(Me.lParCfgNet_13)
		Me.Frame2.Controls.Add(Me.lParCfgNet_14)
		Me.Frame2.Controls.Add(Me.lParCfgNet_15)
		Me.Frame2.Controls.Add(Me.lParCfgNet_16)
		Me.Frame2.Controls.Add(Me.lParCfgNet_17)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(356, 29)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(321, 427)
		Me.Frame2.TabIndex = 192
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Parâmetros de Configuração de Rede"
		'
		'cmdGetConfigNet
		'
		Me.cmdGetConfigNet.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetConfigNet.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetConfigNet.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetConfigNet.Location = New System.Drawing.Point(16, 353)
		Me.cmdGetConfigNet.Name = "cmdGetConfigNet"
		Me.cmdGetConfigNet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetConfigNet.Size = New System.Drawing.Size(289, 29)
		Me.cmdGetConfigNet.TabIndex = 160
		Me.cmdGetConfigNet.Text = "Ler configuração de Rede"
		Me.cmdGetConfigNet.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfgNet_1
		'
		Me.cmdEnviaCfgNet_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_1.Location = New System.Drawing.Point(264, 24)
		Me.cmdEnviaCfgNet_1.Name = "cmdEnviaCfgNet_1"
		Me.cmdEnviaCfgNet_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_1.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_1.TabIndex = 159
		Me.cmdEnviaCfgNet_1.Text = ">>"
		Me.cmdEnviaCfgNet_1.UseVisualStyleBackColor = False
		'
		'eParCfgNet_1
		'
		Me.eParCfgNet_1.AcceptsReturn = True
		Me.eParCfgNet_1.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_1.Location = New System.Drawing.Point(104, 24)
		Me.eParCfgNet_1.MaxLength = 0
		Me.eParCfgNet_1.Name = "eParCfgNet_1"
		Me.eParCfgNet_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_1.Size = New System.Drawing.Size(174, 20)
		Me.eParCfgNet_1.TabIndex = 158
		'
		'eParCfgNet_2
		'
		Me.eParCfgNet_2.AcceptsReturn = True
		Me.eParCfgNet_2.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_2.Location = New System.Drawing.Point(104, 43)
		Me.eParCfgNet_2.MaxLength = 0
		Me.eParCfgNet_2.Name = "eParCfgNet_2"
		Me.eParCfgNet_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_2.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_2.TabIndex = 157
		'
		'cmdEnviaCfgNet_2
		'
		Me.cmdEnviaCfgNet_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_2.Location = New System.Drawing.Point(264, 43)
		Me.cmdEnviaCfgNet_2.Name = "cmdEnviaCfgNet_2"
		Me.cmdEnviaCfgNet_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_2.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_2.TabIndex = 156
		Me.cmdEnviaCfgNet_2.Text = ">>"
		Me.cmdEnviaCfgNet_2.UseVisualStyleBackColor = False
		'
		'eParCfgNet_3
		'
		Me.eParCfgNet_3.AcceptsReturn = True
		Me.eParCfgNet_3.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_3.Location = New System.Drawing.Point(104, 62)
		Me.eParCfgNet_3.MaxLength = 0
		Me.eParCfgNet_3.Name = "eParCfgNet_3"
		Me.eParCfgNet_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_3.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_3.TabIndex = 155
		'
		'cmdEnviaCfgNet_3
		'
		Me.cmdEnviaCfgNet_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_3.Location = New System.Drawing.Point(264, 62)
		Me.cmdEnviaCfgNet_3.Name = "cmdEnviaCfgNet_3"
		Me.cmdEnviaCfgNet_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_3.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_3.TabIndex = 154
		Me.cmdEnviaCfgNet_3.Text = ">>"
		Me.cmdEnviaCfgNet_3.UseVisualStyleBackColor = False
		'
		'eParCfgNet_4
		'
		Me.eParCfgNet_4.AcceptsReturn = True
		Me.eParCfgNet_4.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_4.Location = New System.Drawing.Point(104, 81)
		Me.eParCfgNet_4.MaxLength = 0
		Me.eParCfgNet_4.Name = "eParCfgNet_4"
		Me.eParCfgNet_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_4.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_4.TabIndex = 153
		'
		'cmdEnviaCfgNet_4
		'
		Me.cmdEnviaCfgNet_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_4.Location = New System.Drawing.Point(264, 81)
		Me.cmdEnviaCfgNet_4.Name = "cmdEnviaCfgNet_4"
		Me.cmdEnviaCfgNet_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_4.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_4.TabIndex = 152
		Me.cmdEnviaCfgNet_4.Text = ">>"
		Me.cmdEnviaCfgNet_4.UseVisualStyleBackColor = False
		'
		'eParCfgNet_5
		'
		Me.eParCfgNet_5.AcceptsReturn = True
		Me.eParCfgNet_5.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_5.Location = New System.Drawing.Point(104, 100)
		Me.eParCfgNet_5.MaxLength = 0
		Me.eParCfgNet_5.Name = "eParCfgNet_5"
		Me.eParCfgNet_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_5.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_5.TabIndex = 151
		'
		'cmdEnviaCfgNet_5
		'
		Me.cmdEnviaCfgNet_5.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_5.Location = New System.Drawing.Point(264, 100)
		Me.cmdEnviaCfgNet_5.Name = "cmdEnviaCfgNet_5"
		Me.cmdEnviaCfgNet_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_5.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_5.TabIndex = 150
		Me.cmdEnviaCfgNet_5.Text = ">>"
		Me.cmdEnviaCfgNet_5.UseVisualStyleBackColor = False
		'
		'eParCfgNet_6
		'
		Me.eParCfgNet_6.AcceptsReturn = True
		Me.eParCfgNet_6.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_6.Location = New System.Drawing.Point(104, 119)
		Me.eParCfgNet_6.MaxLength = 0
		Me.eParCfgNet_6.Name = "eParCfgNet_6"
		Me.eParCfgNet_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_6.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_6.TabIndex = 149
		'
		'cmdEnviaCfgNet_6
		'
		Me.cmdEnviaCfgNet_6.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_6.Location = New System.Drawing.Point(264, 119)
		Me.cmdEnviaCfgNet_6.Name = "cmdEnviaCfgNet_6"
		Me.cmdEnviaCfgNet_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_6.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_6.TabIndex = 148
		Me.cmdEnviaCfgNet_6.Text = ">>"
		Me.cmdEnviaCfgNet_6.UseVisualStyleBackColor = False
		'
		'eParCfgNet_7
		'
		Me.eParCfgNet_7.AcceptsReturn = True
		Me.eParCfgNet_7.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_7.Location = New System.Drawing.Point(104, 138)
		Me.eParCfgNet_7.MaxLength = 0
		Me.eParCfgNet_7.Name = "eParCfgNet_7"
		Me.eParCfgNet_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_7.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_7.TabIndex = 147
		'
		'cmdEnviaCfgNet_7
		'
		Me.cmdEnviaCfgNet_7.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_7.Location = New System.Drawing.Point(264, 138)
		Me.cmdEnviaCfgNet_7.Name = "cmdEnviaCfgNet_7"
		Me.cmdEnviaCfgNet_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_7.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_7.TabIndex = 146
		Me.cmdEnviaCfgNet_7.Text = ">>"
		Me.cmdEnviaCfgNet_7.UseVisualStyleBackColor = False
		'
		'eParCfgNet_8
		'
		Me.eParCfgNet_8.AcceptsReturn = True
		Me.eParCfgNet_8.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_8.Location = New System.Drawing.Point(104, 157)
		Me.eParCfgNet_8.MaxLength = 0
		Me.eParCfgNet_8.Name = "eParCfgNet_8"
		Me.eParCfgNet_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_8.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_8.TabIndex = 145
		'
		'cmdEnviaCfgNet_8
		'
		Me.cmdEnviaCfgNet_8.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_8.Location = New System.Drawing.Point(264, 157)
		Me.cmdEnviaCfgNet_8.Name = "cmdEnviaCfgNet_8"
		Me.cmdEnviaCfgNet_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_8.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_8.TabIndex = 144
		Me.cmdEnviaCfgNet_8.Text = ">>"
		Me.cmdEnviaCfgNet_8.UseVisualStyleBackColor = False
		'
		'eParCfgNet_9
		'
		Me.eParCfgNet_9.AcceptsReturn = True
		Me.eParCfgNet_9.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_9.Location = New System.Drawing.Point(104, 176)
		Me.eParCfgNet_9.MaxLength = 0
		Me.eParCfgNet_9.Name = "eParCfgNet_9"
		Me.eParCfgNet_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_9.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_9.TabIndex = 143
		'
		'cmdEnviaCfgNet_9
		'
		Me.cmdEnviaCfgNet_9.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_9.Location = New System.Drawing.Point(264, 176)
		Me.cmdEnviaCfgNet_9.Name = "cmdEnviaCfgNet_9"
		Me.cmdEnviaCfgNet_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_9.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_9.TabIndex = 142
		Me.cmdEnviaCfgNet_9.Text = ">>"
		Me.cmdEnviaCfgNet_9.UseVisualStyleBackColor = False
		'
		'eParCfgNet_10
		'
		Me.eParCfgNet_10.AcceptsReturn = True
		Me.eParCfgNet_10.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_10.Location = New System.Drawing.Point(104, 195)
		Me.eParCfgNet_10.MaxLength = 0
		Me.eParCfgNet_10.Name = "eParCfgNet_10"
		Me.eParCfgNet_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_10.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_10.TabIndex = 141
		'
		'cmdEnviaCfgNet_10
		'
		Me.cmdEnviaCfgNet_10.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_10.Location = New System.Drawing.Point(264, 195)
		Me.cmdEnviaCfgNet_10.Name = "cmdEnviaCfgNet_10"
		Me.cmdEnviaCfgNet_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_10.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_10.TabIndex = 140
		Me.cmdEnviaCfgNet_10.Text = ">>"
		Me.cmdEnviaCfgNet_10.UseVisualStyleBackColor = False
		'
		'eParCfgNet_11
		'
		Me.eParCfgNet_11.AcceptsReturn = True
		Me.eParCfgNet_11.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_11.Location = New System.Drawing.Point(104, 214)
		Me.eParCfgNet_11.MaxLength = 0
		Me.eParCfgNet_11.Name = "eParCfgNet_11"
		Me.eParCfgNet_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_11.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_11.TabIndex = 139
		'
		'cmdEnviaCfgNet_11
		'
		Me.cmdEnviaCfgNet_11.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_11.Location = New System.Drawing.Point(264, 214)
		Me.cmdEnviaCfgNet_11.Name = "cmdEnviaCfgNet_11"
		Me.cmdEnviaCfgNet_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_11.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_11.TabIndex = 138
		Me.cmdEnviaCfgNet_11.Text = ">>"
		Me.cmdEnviaCfgNet_11.UseVisualStyleBackColor = False
		'
		'eParCfgNet_12
		'
		Me.eParCfgNet_12.AcceptsReturn = True
		Me.eParCfgNet_12.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_12.Location = New System.Drawing.Point(104, 233)
		Me.eParCfgNet_12.MaxLength = 0
		Me.eParCfgNet_12.Name = "eParCfgNet_12"
		Me.eParCfgNet_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_12.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_12.TabIndex = 137
		'
		'cmdEnviaCfgNet_12
		'
		Me.cmdEnviaCfgNet_12.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_12.Location = New System.Drawing.Point(264, 233)
		Me.cmdEnviaCfgNet_12.Name = "cmdEnviaCfgNet_12"
		Me.cmdEnviaCfgNet_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_12.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_12.TabIndex = 136
		Me.cmdEnviaCfgNet_12.Text = ">>"
		Me.cmdEnviaCfgNet_12.UseVisualStyleBackColor = False
		'
		'eParCfgNet_13
		'
		Me.eParCfgNet_13.AcceptsReturn = True
		Me.eParCfgNet_13.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_13.Location = New System.Drawing.Point(104, 252)
		Me.eParCfgNet_13.MaxLength = 0
		Me.eParCfgNet_13.Name = "eParCfgNet_13"
		Me.eParCfgNet_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_13.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_13.TabIndex = 135
		'
		'cmdEnviaCfgNet_13
		'
		Me.cmdEnviaCfgNet_13.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_13.Location = New System.Drawing.Point(264, 252)
		Me.cmdEnviaCfgNet_13.Name = "cmdEnviaCfgNet_13"
		Me.cmdEnviaCfgNet_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_13.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_13.TabIndex = 134
		Me.cmdEnviaCfgNet_13.Text = ">>"
		Me.cmdEnviaCfgNet_13.UseVisualStyleBackColor = False
		'
		'eParCfgNet_14
		'
		Me.eParCfgNet_14.AcceptsReturn = True
		Me.eParCfgNet_14.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_14.Location = New System.Drawing.Point(104, 271)
		Me.eParCfgNet_14.MaxLength = 0
		Me.eParCfgNet_14.Name = "eParCfgNet_14"
		Me.eParCfgNet_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_14.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_14.TabIndex = 133
		'
		'cmdEnviaCfgNet_14
		'
		Me.cmdEnviaCfgNet_14.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_14.Location = New System.Drawing.Point(264, 271)
		Me.cmdEnviaCfgNet_14.Name = "cmdEnviaCfgNet_14"
		Me.cmdEnviaCfgNet_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_14.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_14.TabIndex = 132
		Me.cmdEnviaCfgNet_14.Text = ">>"
		Me.cmdEnviaCfgNet_14.UseVisualStyleBackColor = False
		'
		'eParCfgNet_15
		'
		Me.eParCfgNet_15.AcceptsReturn = True
		Me.eParCfgNet_15.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_15.Location = New System.Drawing.Point(104, 290)
		Me.eParCfgNet_15.MaxLength = 0
		Me.eParCfgNet_15.Name = "eParCfgNet_15"
		Me.eParCfgNet_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_15.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_15.TabIndex = 131
		'
		'cmdEnviaCfgNet_15
		'
		Me.cmdEnviaCfgNet_15.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_15.Location = New System.Drawing.Point(264, 290)
		Me.cmdEnviaCfgNet_15.Name = "cmdEnviaCfgNet_15"
		Me.cmdEnviaCfgNet_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_15.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_15.TabIndex = 130
		Me.cmdEnviaCfgNet_15.Text = ">>"
		Me.cmdEnviaCfgNet_15.UseVisualStyleBackColor = False
		'
		'cmdFactoryConfig1
		'
		Me.cmdFactoryConfig1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFactoryConfig1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFactoryConfig1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFactoryConfig1.Location = New System.Drawing.Point(16, 385)
		Me.cmdFactoryConfig1.Name = "cmdFactoryConfig1"
		Me.cmdFactoryConfig1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFactoryConfig1.Size = New System.Drawing.Size(289, 29)
		Me.cmdFactoryConfig1.TabIndex = 129
		Me.cmdFactoryConfig1.Text = "Carregar valores de Fabricante(Parâmetros de Rede)"
		Me.cmdFactoryConfig1.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfgNet_16
		'
		Me.cmdEnviaCfgNet_16.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_16.Location = New System.Drawing.Point(264, 309)
		Me.cmdEnviaCfgNet_16.Name = "cmdEnviaCfgNet_16"
		Me.cmdEnviaCfgNet_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_16.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_16.TabIndex = 128
		Me.cmdEnviaCfgNet_16.Text = ">>"
		Me.cmdEnviaCfgNet_16.UseVisualStyleBackColor = False
		'
		'eParCfgNet_16
		'
		Me.eParCfgNet_16.AcceptsReturn = True
		Me.eParCfgNet_16.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_16.Location = New System.Drawing.Point(104, 309)
		Me.eParCfgNet_16.MaxLength = 0
		Me.eParCfgNet_16.Name = "eParCfgNet_16"
		Me.eParCfgNet_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_16.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_16.TabIndex = 127
		'
		'eParCfgNet_17
		'
		Me.eParCfgNet_17.AcceptsReturn = True
		Me.eParCfgNet_17.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfgNet_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfgNet_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfgNet_17.Location = New System.Drawing.Point(104, 328)
		Me.eParCfgNet_17.MaxLength = 0
		Me.eParCfgNet_17.Name = "eParCfgNet_17"
		Me.eParCfgNet_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfgNet_17.Size = New System.Drawing.Size(161, 20)
		Me.eParCfgNet_17.TabIndex = 126
		'
		'cmdEnviaCfgNet_17
		'
		Me.cmdEnviaCfgNet_17.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfgNet_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfgNet_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfgNet_17.Location = New System.Drawing.Point(264, 328)
		Me.cmdEnviaCfgNet_17.Name = "cmdEnviaCfgNet_17"
		Me.cmdEnviaCfgNet_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfgNet_17.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfgNet_17.TabIndex = 125
		Me.cmdEnviaCfgNet_17.Text = ">>"
		Me.cmdEnviaCfgNet_17.UseVisualStyleBackColor = False
		'
		'lParCfgNet_1
		'
		Me.lParCfgNet_1.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_1.Location = New System.Drawing.Point(32, 24)
		Me.lParCfgNet_1.Name = "lParCfgNet_1"
		Me.lParCfgNet_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_1.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_1.TabIndex = 177
		Me.lParCfgNet_1.Text = "B1.----:"
		'
		'lParCfgNet_2
		'
		Me.lParCfgNet_2.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_2.Location = New System.Drawing.Point(32, 43)
		Me.lParCfgNet_2.Name = "lParCfgNet_2"
		Me.lParCfgNet_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_2.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_2.TabIndex = 176
		Me.lParCfgNet_2.Text = "B1.----:"
		'
		'lParCfgNet_3
		'
		Me.lParCfgNet_3.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_3.Location = New System.Drawing.Point(32, 62)
		Me.lParCfgNet_3.Name = "lParCfgNet_3"
		Me.lParCfgNet_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_3.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_3.TabIndex = 175
		Me.lParCfgNet_3.Text = "B1.----:"
		'
		'lParCfgNet_4
		'
		Me.lParCfgNet_4.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_4.Location = New System.Drawing.Point(32, 81)
		Me.lParCfgNet_4.Name = "lParCfgNet_4"
		Me.lParCfgNet_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_4.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_4.TabIndex = 174
		Me.lParCfgNet_4.Text = "B1.----:"
		'
		'lParCfgNet_5
		'
		Me.lParCfgNet_5.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_5.Location = New System.Drawing.Point(32, 100)
		Me.lParCfgNet_5.Name = "lParCfgNet_5"
		Me.lParCfgNet_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_5.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_5.TabIndex = 173
		Me.lParCfgNet_5.Text = "B1.----:"
		'
		'lParCfgNet_6
		'
		Me.lParCfgNet_6.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_6.Location = New System.Drawing.Point(32, 119)
		Me.lParCfgNet_6.Name = "lParCfgNet_6"
		Me.lParCfgNet_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_6.Size = New System.Drawing.Size(73, 20)
		Me.lParCfgNet_6.TabIndex = 172
		Me.lParCfgNet_6.Text = "B1.----:"
		'
		'lParCfgNet_7
		'
		Me.lParCfgNet_7.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_7.Location = New System.Drawing.Point(32, 138)
		Me.lParCfgNet_7.Name = "lParCfgNet_7"
		Me.lParCfgNet_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_7.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_7.TabIndex = 171
		Me.lParCfgNet_7.Text = "B1.----:"
		'
		'lParCfgNet_8
		'
		Me.lParCfgNet_8.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_8.Location = New System.Drawing.Point(32, 157)
		Me.lParCfgNet_8.Name = "lParCfgNet_8"
		Me.lParCfgNet_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_8.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_8.TabIndex = 170
		Me.lParCfgNet_8.Text = "B1.----:"
		'
		'lParCfgNet_9
		'
		Me.lParCfgNet_9.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_9.Location = New System.Drawing.Point(32, 176)
		Me.lParCfgNet_9.Name = "lParCfgNet_9"
		Me.lParCfgNet_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_9.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_9.TabIndex = 169
		Me.lParCfgNet_9.Text = "B1.----:"
		'
		'lParCfgNet_10
		'
		Me.lParCfgNet_10.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_10.Location = New System.Drawing.Point(32, 195)
		Me.lParCfgNet_10.Name = "lParCfgNet_10"
		Me.lParCfgNet_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_10.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_10.TabIndex = 168
		Me.lParCfgNet_10.Text = "B1.----:"
		'
		'lParCfgNet_11
		'
		Me.lParCfgNet_11.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_11.Location = New System.Drawing.Point(32, 214)
		Me.lParCfgNet_11.Name = "lParCfgNet_11"
		Me.lParCfgNet_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_11.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_11.TabIndex = 167
		Me.lParCfgNet_11.Text = "B1.----:"
		'
		'lParCfgNet_12
		'
		Me.lParCfgNet_12.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_12.Location = New System.Drawing.Point(32, 233)
		Me.lParCfgNet_12.Name = "lParCfgNet_12"
		Me.lParCfgNet_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_12.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_12.TabIndex = 166
		Me.lParCfgNet_12.Text = "B1.----:"
		'
		'lParCfgNet_13
		'
		Me.lParCfgNet_13.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_13.Location = New System.Drawing.Point(32, 252)
		Me.lParCfgNet_13.Name = "lParCfgNet_13"
		Me.lParCfgNet_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_13.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_13.TabIndex = 165
		Me.lParCfgNet_13.Text = "B1.----:"
		'
		'lParCfgNet_14
		'
		Me.lParCfgNet_14.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_14.Location = New System.Drawing.Point(32, 271)
		Me.lParCfgNet_14.Name = "lParCfgNet_14"
		Me.lParCfgNet_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_14.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_14.TabIndex = 164
		Me.lParCfgNet_14.Text = "B1.----:"
		'
		'lParCfgNet_15
		'
		Me.lParCfgNet_15.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_15.Location = New System.Drawing.Point(32, 290)
		Me.lParCfgNet_15.Name = "lParCfgNet_15"
		Me.lParCfgNet_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_15.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_15.TabIndex = 163
		Me.lParCfgNet_15.Text = "B1.----:"
		'
		'lParCfgNet_16
		'
		Me.lParCfgNet_16.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_16.Location = New System.Drawing.Point(32, 309)
		Me.lParCfgNet_16.Name = "lParCfgNet_16"
		Me.lParCfgNet_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_16.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_16.TabIndex = 162
		Me.lParCfgNet_16.Text = "B1.----:"
		'
		'lParCfgNet_17
		'
		Me.lParCfgNet_17.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfgNet_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfgNet_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfgNet_17.Location = New System.Drawing.Point(32, 328)
		Me.lParCfgNet_17.Name = "lParCfgNet_17"
		Me.lParCfgNet_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfgNet_17.Size = New System.Drawing.Size(73, 17)
		Me.lParCfgNet_17.TabIndex = 161
		Me.lParCfgNet_17.Text = "B1.----:"
		'
		'cmdApplyConfig
		'
		Me.cmdApplyConfig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdApplyConfig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdApplyConfig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdApplyConfig.Location = New System.Drawing.Point(372, 468)
		Me.cmdApplyConfig.Name = "cmdApplyConfig"
		Me.cmdApplyConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdApplyConfig.Size = New System.Drawing.Size(289, 37)
		Me.cmdApplyConfig.TabIndex = 191
		Me.cmdApplyConfig.Text = "ApplyConfig --- Aplicar configuración "
		Me.cmdApplyConfig.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmdFactoryConfig0)
		Me.Frame1.Controls.Add(Me.cmdGetConfig)
		Me.Frame1.Controls.Add(Me.eParCfg_10)
		Me.Frame1.Controls.Add(Me.eParCfg_11)
		Me.Frame1.Controls.Add(Me.eParCfg_12)
		Me.Frame1.Controls.Add(Me.eParCfg_13)
		Me.Frame1.Controls.Add(Me.eParCfg_14)
		Me.Frame1.Controls.Add(Me.eParCfg_15)
		Me.Frame1.Controls.Add(Me.eParCfg_16)
		Me.Frame1.Controls.Add(Me.eParCfg_17)
		Me.Frame1.Controls.Add(Me.eParCfg_18)
		Me.Frame1.Controls.Add(Me.eParCfg_19)
		Me.Frame1.Controls.Add(Me.eParCfg_20)
		Me.Frame1.Controls.Add(Me.eParCfg_21)
		Me.Frame1.Controls.Add(Me.eParCfg_22)
		Me.Frame1.Controls.Add(Me.eParCfg_23)
		Me.Frame1.Controls.Add(Me.eParCfg_24)
		Me.Frame1.Controls.Add(Me.eParCfg_25)
		Me.Frame1.Controls.Add(Me.eParCfg_26)
		Me.Frame1.Controls.Add(Me.eParCfg_27)
		Me.Frame1.Controls.Add(Me.eParCfg_28)
		Me.Frame1.Controls.Add(Me.eParCfg_29)
		Me.Frame1.Controls.Add(Me.eParCfg_30)
		Me.Frame1.Controls.Add(Me.eParCfg_31)
		Me.Frame1.Controls.Add(Me.eParCfg_32)
		Me.Frame1.Controls.Add(Me.eParCfg_33)
		Me.Frame1.Controls.Add(Me.eParCfg_34)
		Me.Frame1.Controls.Add(Me.eParCfg_35)
		Me.Frame1.Controls.Add(Me.eParCfg_36)
		Me.Frame1.Controls.Add(Me.eParCfg_37)
		Me.Frame1.Controls.Add(Me.eParCfg_38)
		Me.Frame1.Controls.Add(Me.eParCfg_39)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_0)
		Me.Frame1.Controls.Add(Me.eParCfg_0)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_1)
		Me.Frame1.Controls.Add(Me.eParCfg_1)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_2)
		Me.Frame1.Controls.Add(Me.eParCfg_2)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_3)
		Me.Frame1.Controls.Add(Me.eParCfg_3)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_4)
		Me.Frame1.Controls.Add(Me.eParCfg_4)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_5)
		Me.Frame1.Controls.Add(Me.eParCfg_5)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_6)
		Me.Frame1.Controls.Add(Me.eParCfg_6)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_7)
		Me.Frame1.Controls.Add(Me.eParCfg_7)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_8)
		Me.Frame1.Controls.Add(Me.eParCfg_8)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_9)
		Me.Frame1.Controls.Add(Me.eParCfg_9)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_10)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_11)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_12)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_13)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_14)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_15)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_16)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_17)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_18)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_19)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_20)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_21)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_22)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_23)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_24)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_25)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_26)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_27)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_28)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_29)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_30)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_31)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_32)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_33)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_34)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_35)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_36)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_37)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_38)
		Me.Frame1.Controls.Add(Me.cmdEnviaCfg_39)
		Me.Frame1.Controls.Add(Me.lParCfg_9)
		Me.Frame1.Controls.Add(Me.lParCfg_8)
		Me.Frame1.Controls.Add(Me.lParCfg_7)
		Me.Frame1.Controls.Add(Me.lParCfg_6)
		Me.Frame1.Controls.Add(Me.lParCfg_5)
		Me.Frame1.Controls.Add(Me.lParCfg_4)
		Me.Frame1.Controls.Add(Me.lParCfg_3)
		Me.Frame1.Controls.Add(Me.lParCfg_2)
		Me.Frame1.Controls.Add(Me.lParCfg_1)
		Me.Frame1.Controls.Add(Me.lParCfg_0)
		Me.Frame1.Controls.Add(Me.lParCfg_10)
		Me.Frame1.Controls.Add(Me.lParCfg_11)
		Me.Frame1.Controls.Add(Me.lParCfg_12)
		Me.Frame1.Controls.Add(Me.lParCfg_13)
		Me.Frame1.Controls.Add(Me.lParCfg_14)
		Me.Frame1.Controls.Add(Me.lParCfg_15)
		Me.Frame1.Controls.Add(Me.lParCfg_16)
		Me.Frame1.Controls.Add(Me.lParCfg_17)
		Me.Frame1.Controls.Add(Me.lParCfg_18)
		Me.Frame1.Controls.Add(Me.lParCfg_19)
		Me.Frame1.Controls.Add(Me.lParCfg_20)
		Me.Frame1.Controls.Add(Me.lParCfg_21)
		Me.Frame1.Controls.Add(Me.lParCfg_22)
		Me.Frame1.Controls.Add(Me.lParCfg_23)
		Me.Frame1.Controls.Add(Me.lParCfg_24)
		Me.Frame1.Controls.Add(Me.lParCfg_25)
		Me.Frame1.Controls.Add(Me.lParCfg_26)
		Me.Frame1.Controls.Add(Me.lParCfg_27)
		Me.Frame1.Controls.Add(Me.lParCfg_28)
		Me.Frame1.Controls.Add(Me.lParCfg_29)
		Me.Frame1.Controls.Add(Me.lParCfg_30)
		Me.Frame1.Controls.Add(Me.lParCfg_31)
		Me.Frame1.Controls.Add(Me.lParCfg_32)
		Me.Frame1.Controls.Add(Me.lParCfg_33)
		Me.Frame1.Controls.Add(Me.lParCfg_34)
		Me.Frame1.Controls.Add(Me.lParCfg_35)
		Me.Frame1.Controls.Add(Me.lParCfg_36)
		Me.Frame1.Controls.Add(Me.lParCfg_37)
		Me.Frame1.Controls.Add(Me.lParCfg_38)
		Me.Frame1.Controls.Add(Me.lParCfg_39)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 29)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(337, 483)
		Me.Frame1.TabIndex = 190
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Parâmetros de Configuração"
		'
		'cmdFactoryConfig0
		'
		Me.cmdFactoryConfig0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFactoryConfig0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFactoryConfig0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFactoryConfig0.Location = New System.Drawing.Point(8, 446)
		Me.cmdFactoryConfig0.Name = "cmdFactoryConfig0"
		Me.cmdFactoryConfig0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFactoryConfig0.Size = New System.Drawing.Size(313, 29)
		Me.cmdFactoryConfig0.TabIndex = 81
		Me.cmdFactoryConfig0.Text = "Carregar valores de Fabricante(Parâmetros gerais)"
		Me.cmdFactoryConfig0.UseVisualStyleBackColor = False
		'
		'cmdGetConfig
		'
		Me.cmdGetConfig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetConfig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetConfig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetConfig.Location = New System.Drawing.Point(8, 411)
		Me.cmdGetConfig.Name = "cmdGetConfig"
		Me.cmdGetConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetConfig.Size = New System.Drawing.Size(313, 29)
		Me.cmdGetConfig.TabIndex = 80
		Me.cmdGetConfig.Text = "Ler a configuração do equiapmento"
		Me.cmdGetConfig.UseVisualStyleBackColor = False
		'
		'eParCfg_10
		'
		Me.eParCfg_10.AcceptsReturn = True
		Me.eParCfg_10.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_10.Location = New System.Drawing.Point(88, 214)
		Me.eParCfg_10.MaxLength = 0
		Me.eParCfg_10.Name = "eParCfg_10"
		Me.eParCfg_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_10.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_10.TabIndex = 20
		'
		'eParCfg_11
		'
		Me.eParCfg_11.AcceptsReturn = True
		Me.eParCfg_11.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_11.Location = New System.Drawing.Point(88, 233)
		Me.eParCfg_11.MaxLength = 0
		Me.eParCfg_11.Name = "eParCfg_11"
		Me.eParCfg_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_11.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_11.TabIndex = 22
		'
		'eParCfg_12
		'
		Me.eParCfg_12.AcceptsReturn = True
		Me.eParCfg_12.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_12.Location = New System.Drawing.Point(88, 249)
		Me.eParCfg_12.MaxLength = 0
		Me.eParCfg_12.Name = "eParCfg_12"
		Me.eParCfg_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_12.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_12.TabIndex = 24
		'
		'eParCfg_13
		'
		Me.eParCfg_13.AcceptsReturn = True
		Me.eParCfg_13.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_13.Location = New System.Drawing.Point(88, 268)
		Me.eParCfg_13.MaxLength = 0
		Me.eParCfg_13.Name = "eParCfg_13"
		Me.eParCfg_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_13.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_13.TabIndex = 26
		'
		'eParCfg_14
		'
		Me.eParCfg_14.AcceptsReturn = True
		Me.eParCfg_14.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_14.Location = New System.Drawing.Point(88, 287)
		Me.eParCfg_14.MaxLength = 0
		Me.eParCfg_14.Name = "eParCfg_14"
		Me.eParCfg_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_14.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_14.TabIndex = 28
		'
		'eParCfg_15
		'
		Me.eParCfg_15.AcceptsReturn = True
		Me.eParCfg_15.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_15.Location = New System.Drawing.Point(88, 306)
		Me.eParCfg_15.MaxLength = 0
		Me.eParCfg_15.Name = "eParCfg_15"
		Me.eParCfg_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_15.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_15.TabIndex = 30
		'
		'eParCfg_16
		'
		Me.eParCfg_16.AcceptsReturn = True
		Me.eParCfg_16.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_16.Location = New System.Drawing.Point(88, 325)
		Me.eParCfg_16.MaxLength = 0
		Me.eParCfg_16.Name = "eParCfg_16"
		Me.eParCfg_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_16.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_16.TabIndex = 32
		'
		'eParCfg_17
		'
		Me.eParCfg_17.AcceptsReturn = True
		Me.eParCfg_17.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_17.Location = New System.Drawing.Point(88, 344)
		Me.eParCfg_17.MaxLength = 0
		Me.eParCfg_17.Name = "eParCfg_17"
		Me.eParCfg_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_17.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_17.TabIndex = 34
		'
		'eParCfg_18
		'
		Me.eParCfg_18.AcceptsReturn = True
		Me.eParCfg_18.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_18.Location = New System.Drawing.Point(88, 363)
		Me.eParCfg_18.MaxLength = 0
		Me.eParCfg_18.Name = "eParCfg_18"
		Me.eParCfg_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_18.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_18.TabIndex = 36
		'
		'eParCfg_19
		'
		Me.eParCfg_19.AcceptsReturn = True
		Me.eParCfg_19.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_19.Location = New System.Drawing.Point(88, 382)
		Me.eParCfg_19.MaxLength = 0
		Me.eParCfg_19.Name = "eParCfg_19"
		Me.eParCfg_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_19.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_19.TabIndex = 38
		'
		'eParCfg_20
		'
		Me.eParCfg_20.AcceptsReturn = True
		Me.eParCfg_20.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_20.Location = New System.Drawing.Point(248, 24)
		Me.eParCfg_20.MaxLength = 0
		Me.eParCfg_20.Name = "eParCfg_20"
		Me.eParCfg_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_20.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_20.TabIndex = 40
		'
		'eParCfg_21
		'
		Me.eParCfg_21.AcceptsReturn = True
		Me.eParCfg_21.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_21.Location = New System.Drawing.Point(248, 43)
		Me.eParCfg_21.MaxLength = 0
		Me.eParCfg_21.Name = "eParCfg_21"
		Me.eParCfg_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_21.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_21.TabIndex = 42
		'
		'eParCfg_22
		'
		Me.eParCfg_22.AcceptsReturn = True
		Me.eParCfg_22.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_22.Location = New System.Drawing.Point(248, 62)
		Me.eParCfg_22.MaxLength = 0
		Me.eParCfg_22.Name = "eParCfg_22"
		Me.eParCfg_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_22.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_22.TabIndex = 44
		'
		'eParCfg_23
		'
		Me.eParCfg_23.AcceptsReturn = True
		Me.eParCfg_23.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_23.Location = New System.Drawing.Point(248, 81)
		Me.eParCfg_23.MaxLength = 0
		Me.eParCfg_23.Name = "eParCfg_23"
		Me.eParCfg_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_23.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_23.TabIndex = 46
		'
		'eParCfg_24
		'
		Me.eParCfg_24.AcceptsReturn = True
		Me.eParCfg_24.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_24.Location = New System.Drawing.Point(248, 100)
		Me.eParCfg_24.MaxLength = 0
		Me.eParCfg_24.Name = "eParCfg_24"
		Me.eParCfg_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_24.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_24.TabIndex = 48
		'
		'eParCfg_25
		'
		Me.eParCfg_25.AcceptsReturn = True
		Me.eParCfg_25.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_25.Location = New System.Drawing.Point(248, 119)
		Me.eParCfg_25.MaxLength = 0
		Me.eParCfg_25.Name = "eParCfg_25"
		Me.eParCfg_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_25.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_25.TabIndex = 50
		'
		'eParCfg_26
		'
		Me.eParCfg_26.AcceptsReturn = True
		Me.eParCfg_26.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_26.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_26.Location = New System.Drawing.Point(248, 138)
		Me.eParCfg_26.MaxLength = 0
		Me.eParCfg_26.Name = "eParCfg_26"
		Me.eParCfg_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_26.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_26.TabIndex = 52
		'
		'eParCfg_27
		'
		Me.eParCfg_27.AcceptsReturn = True
		Me.eParCfg_27.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_27.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_27.Location = New System.Drawing.Point(248, 157)
		Me.eParCfg_27.MaxLength = 0
		Me.eParCfg_27.Name = "eParCfg_27"
		Me.eParCfg_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_27.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_27.TabIndex = 54
		'
		'eParCfg_28
		'
		Me.eParCfg_28.AcceptsReturn = True
		Me.eParCfg_28.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_28.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_28.Location = New System.Drawing.Point(248, 176)
		Me.eParCfg_28.MaxLength = 0
		Me.eParCfg_28.Name = "eParCfg_28"
		Me.eParCfg_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_28.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_28.TabIndex = 56
		'
		'eParCfg_29
		'
		Me.eParCfg_29.AcceptsReturn = True
		Me.eParCfg_29.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_29.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_29.Location = New System.Drawing.Point(248, 195)
		Me.eParCfg_29.MaxLength = 0
		Me.eParCfg_29.Name = "eParCfg_29"
		Me.eParCfg_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_29.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_29.TabIndex = 58
		'
		'eParCfg_30
		'
		Me.eParCfg_30.AcceptsReturn = True
		Me.eParCfg_30.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_30.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_30.Location = New System.Drawing.Point(248, 214)
		Me.eParCfg_30.MaxLength = 0
		Me.eParCfg_30.Name = "eParCfg_30"
		Me.eParCfg_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_30.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_30.TabIndex = 60
		'
		'eParCfg_31
		'
		Me.eParCfg_31.AcceptsReturn = True
		Me.eParCfg_31.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_31.Location = New System.Drawing.Point(248, 233)
		Me.eParCfg_31.MaxLength = 0
		Me.eParCfg_31.Name = "eParCfg_31"
		Me.eParCfg_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_31.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_31.TabIndex = 62
		'
		'eParCfg_32
		'
		Me.eParCfg_32.AcceptsReturn = True
		Me.eParCfg_32.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_32.Location = New System.Drawing.Point(248, 252)
		Me.eParCfg_32.MaxLength = 0
		Me.eParCfg_32.Name = "eParCfg_32"
		Me.eParCfg_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_32.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_32.TabIndex = 64
		'
		'eParCfg_33
		'
		Me.eParCfg_33.AcceptsReturn = True
		Me.eParCfg_33.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_33.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_33.Location = New System.Drawing.Point(248, 271)
		Me.eParCfg_33.MaxLength = 0
		Me.eParCfg_33.Name = "eParCfg_33"
		Me.eParCfg_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_33.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_33.TabIndex = 66
		'
		'eParCfg_34
		'
		Me.eParCfg_34.AcceptsReturn = True
		Me.eParCfg_34.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_34.Location = New System.Drawing.Point(248, 290)
		Me.eParCfg_34.MaxLength = 0
		Me.eParCfg_34.Name = "eParCfg_34"
		Me.eParCfg_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_34.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_34.TabIndex = 68
		'
		'eParCfg_35
		'
		Me.eParCfg_35.AcceptsReturn = True
		Me.eParCfg_35.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_35.Location = New System.Drawing.Point(248, 309)
		Me.eParCfg_35.MaxLength = 0
		Me.eParCfg_35.Name = "eParCfg_35"
		Me.eParCfg_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_35.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_35.TabIndex = 70
		'
		'eParCfg_36
		'
		Me.eParCfg_36.AcceptsReturn = True
		Me.eParCfg_36.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_36.Location = New System.Drawing.Point(248, 328)
		Me.eParCfg_36.MaxLength = 0
		Me.eParCfg_36.Name = "eParCfg_36"
		Me.eParCfg_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_36.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_36.TabIndex = 72
		'
		'eParCfg_37
		'
		Me.eParCfg_37.AcceptsReturn = True
		Me.eParCfg_37.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_37.Location = New System.Drawing.Point(248, 347)
		Me.eParCfg_37.MaxLength = 0
		Me.eParCfg_37.Name = "eParCfg_37"
		Me.eParCfg_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_37.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_37.TabIndex = 74
		'
		'eParCfg_38
		'
		Me.eParCfg_38.AcceptsReturn = True
		Me.eParCfg_38.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_38.Location = New System.Drawing.Point(248, 366)
		Me.eParCfg_38.MaxLength = 0
		Me.eParCfg_38.Name = "eParCfg_38"
		Me.eParCfg_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_38.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_38.TabIndex = 76
		'
		'eParCfg_39
		'
		Me.eParCfg_39.AcceptsReturn = True
		Me.eParCfg_39.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_39.Location = New System.Drawing.Point(248, 385)
		Me.eParCfg_39.MaxLength = 0
		Me.eParCfg_39.Name = "eParCfg_39"
		Me.eParCfg_39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_39.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_39.TabIndex = 78
		'
		'cmdEnviaCfg_0
		'
		Me.cmdEnviaCfg_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_0.Location = New System.Drawing.Point(136, 24)
		Me.cmdEnviaCfg_0.Name = "cmdEnviaCfg_0"
		Me.cmdEnviaCfg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_0.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_0.TabIndex = 1
		Me.cmdEnviaCfg_0.Text = ">>"
		Me.cmdEnviaCfg_0.UseVisualStyleBackColor = False
		'
		'eParCfg_0
		'
		Me.eParCfg_0.AcceptsReturn = True
		Me.eParCfg_0.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_0.Location = New System.Drawing.Point(88, 24)
		Me.eParCfg_0.MaxLength = 0
		Me.eParCfg_0.Name = "eParCfg_0"
		Me.eParCfg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_0.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_0.TabIndex = 0
		'
		'cmdEnviaCfg_1
		'
		Me.cmdEnviaCfg_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_1.Location = New System.Drawing.Point(136, 43)
		Me.cmdEnviaCfg_1.Name = "cmdEnviaCfg_1"
		Me.cmdEnviaCfg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_1.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_1.TabIndex = 3
		Me.cmdEnviaCfg_1.Text = ">>"
		Me.cmdEnviaCfg_1.UseVisualStyleBackColor = False
		'
		'eParCfg_1
		'
		Me.eParCfg_1.AcceptsReturn = True
		Me.eParCfg_1.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_1.Location = New System.Drawing.Point(88, 43)
		Me.eParCfg_1.MaxLength = 0
		Me.eParCfg_1.Name = "eParCfg_1"
		Me.eParCfg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_1.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_1.TabIndex = 2
		'
		'cmdEnviaCfg_2
		'
		Me.cmdEnviaCfg_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_2.Location = New System.Drawing.Point(136, 61)
		Me.cmdEnviaCfg_2.Name = "cmdEnviaCfg_2"
		Me.cmdEnviaCfg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_2.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_2.TabIndex = 5
		Me.cmdEnviaCfg_2.Text = ">>"
		Me.cmdEnviaCfg_2.UseVisualStyleBackColor = False
		'
		'eParCfg_2
		'
		Me.eParCfg_2.AcceptsReturn = True
		Me.eParCfg_2.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_2.Location = New System.Drawing.Point(88, 62)
		Me.eParCfg_2.MaxLength = 0
		Me.eParCfg_2.Name = "eParCfg_2"
		Me.eParCfg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_2.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_2.TabIndex = 4
		'
		'cmdEnviaCfg_3
		'
		Me.cmdEnviaCfg_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_3.Location = New System.Drawing.Point(136, 81)
		Me.cmdEnviaCfg_3.Name = "cmdEnviaCfg_3"
		Me.cmdEnviaCfg_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_3.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_3.TabIndex = 7
		Me.cmdEnviaCfg_3.Text = ">>"
		Me.cmdEnviaCfg_3.UseVisualStyleBackColor = False
		'
		'eParCfg_3
		'
		Me.eParCfg_3.AcceptsReturn = True
		Me.eParCfg_3.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_3.Location = New System.Drawing.Point(88, 81)
		Me.eParCfg_3.MaxLength = 0
		Me.eParCfg_3.Name = "eParCfg_3"
		Me.eParCfg_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_3.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_3.TabIndex = 6
		'
		'cmdEnviaCfg_4
		'
		Me.cmdEnviaCfg_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_4.Location = New System.Drawing.Point(136, 100)
		Me.cmdEnviaCfg_4.Name = "cmdEnviaCfg_4"
		Me.cmdEnviaCfg_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_4.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_4.TabIndex = 9
		Me.cmdEnviaCfg_4.Text = ">>"
		Me.cmdEnviaCfg_4.UseVisualStyleBackColor = False
		'
		'eParCfg_4
		'
		Me.eParCfg_4.AcceptsReturn = True
		Me.eParCfg_4.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_4.Location = New System.Drawing.Point(88, 100)
		Me.eParCfg_4.MaxLength = 0
		Me.eParCfg_4.Name = "eParCfg_4"
		Me.eParCfg_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_4.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_4.TabIndex = 8
		'
		'cmdEnviaCfg_5
		'
		Me.cmdEnviaCfg_5.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_5.Location = New System.Drawing.Point(136, 119)
		Me.cmdEnviaCfg_5.Name = "cmdEnviaCfg_5"
		Me.cmdEnviaCfg_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_5.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_5.TabIndex = 11
		Me.cmdEnviaCfg_5.Text = ">>"
		Me.cmdEnviaCfg_5.UseVisualStyleBackColor = False
		'
		'eParCfg_5
		'
		Me.eParCfg_5.AcceptsReturn = True
		Me.eParCfg_5.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_5.Location = New System.Drawing.Point(88, 119)
		Me.eParCfg_5.MaxLength = 0
		Me.eParCfg_5.Name = "eParCfg_5"
		Me.eParCfg_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_5.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_5.TabIndex = 10
		'
		'cmdEnviaCfg_6
		'
		Me.cmdEnviaCfg_6.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_6.Location = New System.Drawing.Point(136, 138)
		Me.cmdEnviaCfg_6.Name = "cmdEnviaCfg_6"
		Me.cmdEnviaCfg_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_6.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_6.TabIndex = 13
		Me.cmdEnviaCfg_6.Text = ">>"
		Me.cmdEnviaCfg_6.UseVisualStyleBackColor = False
		'
		'eParCfg_6
		'
		Me.eParCfg_6.AcceptsReturn = True
		Me.eParCfg_6.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_6.Location = New System.Drawing.Point(88, 138)
		Me.eParCfg_6.MaxLength = 0
		Me.eParCfg_6.Name = "eParCfg_6"
		Me.eParCfg_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_6.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_6.TabIndex = 12
		'
		'cmdEnviaCfg_7
		'
		Me.cmdEnviaCfg_7.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_7.Location = New System.Drawing.Point(136, 157)
		Me.cmdEnviaCfg_7.Name = "cmdEnviaCfg_7"
		Me.cmdEnviaCfg_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_7.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_7.TabIndex = 15
		Me.cmdEnviaCfg_7.Text = ">>"
		Me.cmdEnviaCfg_7.UseVisualStyleBackColor = False
		'
		'eParCfg_7
		'
		Me.eParCfg_7.AcceptsReturn = True
		Me.eParCfg_7.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_7.Location = New System.Drawing.Point(88, 157)
		Me.eParCfg_7.MaxLength = 0
		Me.eParCfg_7.Name = "eParCfg_7"
		Me.eParCfg_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_7.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_7.TabIndex = 14
		'
		'cmdEnviaCfg_8
		'
		Me.cmdEnviaCfg_8.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_8.Location = New System.Drawing.Point(136, 176)
		Me.cmdEnviaCfg_8.Name = "cmdEnviaCfg_8"
		Me.cmdEnviaCfg_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_8.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_8.TabIndex = 17
		Me.cmdEnviaCfg_8.Text = ">>"
		Me.cmdEnviaCfg_8.UseVisualStyleBackColor = False
		'
		'eParCfg_8
		'
		Me.eParCfg_8.AcceptsReturn = True
		Me.eParCfg_8.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_8.Location = New System.Drawing.Point(88, 176)
		Me.eParCfg_8.MaxLength = 0
		Me.eParCfg_8.Name = "eParCfg_8"
		Me.eParCfg_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_8.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_8.TabIndex = 16
		'
		'cmdEnviaCfg_9
		'
		Me.cmdEnviaCfg_9.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_9.Location = New System.Drawing.Point(136, 195)
		Me.cmdEnviaCfg_9.Name = "cmdEnviaCfg_9"
		Me.cmdEnviaCfg_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_9.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_9.TabIndex = 19
		Me.cmdEnviaCfg_9.Text = ">>"
		Me.cmdEnviaCfg_9.UseVisualStyleBackColor = False
		'
		'eParCfg_9
		'
		Me.eParCfg_9.AcceptsReturn = True
		Me.eParCfg_9.BackColor = System.Drawing.SystemColors.Window
		Me.eParCfg_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParCfg_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParCfg_9.Location = New System.Drawing.Point(88, 195)
		Me.eParCfg_9.MaxLength = 0
		Me.eParCfg_9.Name = "eParCfg_9"
		Me.eParCfg_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParCfg_9.Size = New System.Drawing.Size(49, 20)
		Me.eParCfg_9.TabIndex = 18
		'
		'cmdEnviaCfg_10
		'
		Me.cmdEnviaCfg_10.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_10.Location = New System.Drawing.Point(136, 214)
		Me.cmdEnviaCfg_10.Name = "cmdEnviaCfg_10"
		Me.cmdEnviaCfg_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_10.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_10.TabIndex = 21
		Me.cmdEnviaCfg_10.Text = ">>"
		Me.cmdEnviaCfg_10.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_11
		'
		Me.cmdEnviaCfg_11.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_11.Location = New System.Drawing.Point(136, 233)
		Me.cmdEnviaCfg_11.Name = "cmdEnviaCfg_11"
		Me.cmdEnviaCfg_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_11.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_11.TabIndex = 23
		Me.cmdEnviaCfg_11.Text = ">>"
		Me.cmdEnviaCfg_11.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_12
		'
		Me.cmdEnviaCfg_12.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_12.Location = New System.Drawing.Point(136, 249)
		Me.cmdEnviaCfg_12.Name = "cmdEnviaCfg_12"
		Me.cmdEnviaCfg_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_12.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_12.TabIndex = 25
		Me.cmdEnviaCfg_12.Text = ">>"
		Me.cmdEnviaCfg_12.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_13
		'
		Me.cmdEnviaCfg_13.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_13.Location = New System.Drawing.Point(136, 268)
		Me.cmdEnviaCfg_13.Name = "cmdEnviaCfg_13"
		Me.cmdEnviaCfg_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_13.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_13.TabIndex = 27
		Me.cmdEnviaCfg_13.Text = ">>"
		Me.cmdEnviaCfg_13.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_14
		'
		Me.cmdEnviaCfg_14.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_14.Location = New System.Drawing.Point(136, 287)
		Me.cmdEnviaCfg_14.Name = "cmdEnviaCfg_14"
		Me.cmdEnviaCfg_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_14.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_14.TabIndex = 29
		Me.cmdEnviaCfg_14.Text = ">>"
		Me.cmdEnviaCfg_14.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_15
		'
		Me.cmdEnviaCfg_15.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_15.Location = New System.Drawing.Point(136, 306)
		Me.cmdEnviaCfg_15.Name = "cmdEnviaCfg_15"
		Me.cmdEnviaCfg_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_15.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_15.TabIndex = 31
		Me.cmdEnviaCfg_15.Text = ">>"
		Me.cmdEnviaCfg_15.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_16
		'
		Me.cmdEnviaCfg_16.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_16.Location = New System.Drawing.Point(136, 325)
		Me.cmdEnviaCfg_16.Name = "cmdEnviaCfg_16"
		Me.cmdEnviaCfg_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_16.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_16.TabIndex = 33
		Me.cmdEnviaCfg_16.Text = ">>"
		Me.cmdEnviaCfg_16.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_17
		'
		Me.cmdEnviaCfg_17.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_17.Location = New System.Drawing.Point(136, 344)
		Me.cmdEnviaCfg_17.Name = "cmdEnviaCfg_17"
		Me.cmdEnviaCfg_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_17.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_17.TabIndex = 35
		Me.cmdEnviaCfg_17.Text = ">>"
		Me.cmdEnviaCfg_17.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_18
		'
		Me.cmdEnviaCfg_18.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_18.Location = New System.Drawing.Point(136, 363)
		Me.cmdEnviaCfg_18.Name = "cmdEnviaCfg_18"
		Me.cmdEnviaCfg_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_18.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_18.TabIndex = 37
		Me.cmdEnviaCfg_18.Text = ">>"
		Me.cmdEnviaCfg_18.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_19
		'
		Me.cmdEnviaCfg_19.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_19.Location = New System.Drawing.Point(136, 382)
		Me.cmdEnviaCfg_19.Name = "cmdEnviaCfg_19"
		Me.cmdEnviaCfg_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_19.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_19.TabIndex = 39
		Me.cmdEnviaCfg_19.Text = ">>"
		Me.cmdEnviaCfg_19.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_20
		'
		Me.cmdEnviaCfg_20.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_20.Location = New System.Drawing.Point(296, 24)
		Me.cmdEnviaCfg_20.Name = "cmdEnviaCfg_20"
		Me.cmdEnviaCfg_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_20.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_20.TabIndex = 41
		Me.cmdEnviaCfg_20.Text = ">>"
		Me.cmdEnviaCfg_20.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_21
		'
		Me.cmdEnviaCfg_21.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_21.Location = New System.Drawing.Point(296, 43)
		Me.cmdEnviaCfg_21.Name = "cmdEnviaCfg_21"
		Me.cmdEnviaCfg_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_21.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_21.TabIndex = 43
		Me.cmdEnviaCfg_21.Text = ">>"
		Me.cmdEnviaCfg_21.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_22
		'
		Me.cmdEnviaCfg_22.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_22.Location = New System.Drawing.Point(296, 62)
		Me.cmdEnviaCfg_22.Name = "cmdEnviaCfg_22"
		Me.cmdEnviaCfg_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_22.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_22.TabIndex = 45
		Me.cmdEnviaCfg_22.Text = ">>"
		Me.cmdEnviaCfg_22.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_23
		'
		Me.cmdEnviaCfg_23.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_23.Location = New System.Drawing.Point(296, 81)
		Me.cmdEnviaCfg_23.Name = "cmdEnviaCfg_23"
		Me.cmdEnviaCfg_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_23.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_23.TabIndex = 47
		Me.cmdEnviaCfg_23.Text = ">>"
		Me.cmdEnviaCfg_23.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_24
		'
		Me.cmdEnviaCfg_24.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_24.Location = New System.Drawing.Point(296, 100)
		Me.cmdEnviaCfg_24.Name = "cmdEnviaCfg_24"
		Me.cmdEnviaCfg_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_24.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_24.TabIndex = 49
		Me.cmdEnviaCfg_24.Text = ">>"
		Me.cmdEnviaCfg_24.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_25
		'
		Me.cmdEnviaCfg_25.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_25.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_25.Location = New System.Drawing.Point(296, 119)
		Me.cmdEnviaCfg_25.Name = "cmdEnviaCfg_25"
		Me.cmdEnviaCfg_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_25.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_25.TabIndex = 51
		Me.cmdEnviaCfg_25.Text = ">>"
		Me.cmdEnviaCfg_25.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_26
		'
		Me.cmdEnviaCfg_26.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_26.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_26.Location = New System.Drawing.Point(296, 138)
		Me.cmdEnviaCfg_26.Name = "cmdEnviaCfg_26"
		Me.cmdEnviaCfg_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_26.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_26.TabIndex = 53
		Me.cmdEnviaCfg_26.Text = ">>"
		Me.cmdEnviaCfg_26.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_27
		'
		Me.cmdEnviaCfg_27.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_27.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_27.Location = New System.Drawing.Point(296, 157)
		Me.cmdEnviaCfg_27.Name = "cmdEnviaCfg_27"
		Me.cmdEnviaCfg_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_27.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_27.TabIndex = 55
		Me.cmdEnviaCfg_27.Text = ">>"
		Me.cmdEnviaCfg_27.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_28
		'
		Me.cmdEnviaCfg_28.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_28.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_28.Location = New System.Drawing.Point(296, 176)
		Me.cmdEnviaCfg_28.Name = "cmdEnviaCfg_28"
		Me.cmdEnviaCfg_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_28.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_28.TabIndex = 57
		Me.cmdEnviaCfg_28.Text = ">>"
		Me.cmdEnviaCfg_28.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_29
		'
		Me.cmdEnviaCfg_29.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_29.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_29.Location = New System.Drawing.Point(296, 195)
		Me.cmdEnviaCfg_29.Name = "cmdEnviaCfg_29"
		Me.cmdEnviaCfg_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_29.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_29.TabIndex = 59
		Me.cmdEnviaCfg_29.Text = ">>"
		Me.cmdEnviaCfg_29.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_30
		'
		Me.cmdEnviaCfg_30.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_30.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_30.Location = New System.Drawing.Point(296, 214)
		Me.cmdEnviaCfg_30.Name = "cmdEnviaCfg_30"
		Me.cmdEnviaCfg_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_30.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_30.TabIndex = 61
		Me.cmdEnviaCfg_30.Text = ">>"
		Me.cmdEnviaCfg_30.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_31
		'
		Me.cmdEnviaCfg_31.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_31.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_31.Location = New System.Drawing.Point(296, 233)
		Me.cmdEnviaCfg_31.Name = "cmdEnviaCfg_31"
		Me.cmdEnviaCfg_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_31.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_31.TabIndex = 63
		Me.cmdEnviaCfg_31.Text = ">>"
		Me.cmdEnviaCfg_31.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_32
		'
		Me.cmdEnviaCfg_32.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_32.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_32.Location = New System.Drawing.Point(296, 252)
		Me.cmdEnviaCfg_32.Name = "cmdEnviaCfg_32"
		Me.cmdEnviaCfg_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_32.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_32.TabIndex = 65
		Me.cmdEnviaCfg_32.Text = ">>"
		Me.cmdEnviaCfg_32.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_33
		'
		Me.cmdEnviaCfg_33.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_33.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_33.Location = New System.Drawing.Point(296, 271)
		Me.cmdEnviaCfg_33.Name = "cmdEnviaCfg_33"
		Me.cmdEnviaCfg_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_33.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_33.TabIndex = 67
		Me.cmdEnviaCfg_33.Text = ">>"
		Me.cmdEnviaCfg_33.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_34
		'
		Me.cmdEnviaCfg_34.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_34.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_34.Location = New System.Drawing.Point(296, 290)
		Me.cmdEnviaCfg_34.Name = "cmdEnviaCfg_34"
		Me.cmdEnviaCfg_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_34.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_34.TabIndex = 69
		Me.cmdEnviaCfg_34.Text = ">>"
		Me.cmdEnviaCfg_34.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_35
		'
		Me.cmdEnviaCfg_35.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_35.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_35.Enabled = False
		Me.cmdEnviaCfg_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_35.Location = New System.Drawing.Point(296, 309)
		Me.cmdEnviaCfg_35.Name = "cmdEnviaCfg_35"
		Me.cmdEnviaCfg_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_35.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_35.TabIndex = 71
		Me.cmdEnviaCfg_35.Text = ">>"
		Me.cmdEnviaCfg_35.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_36
		'
		Me.cmdEnviaCfg_36.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_36.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_36.Enabled = False
		Me.cmdEnviaCfg_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_36.Location = New System.Drawing.Point(296, 328)
		Me.cmdEnviaCfg_36.Name = "cmdEnviaCfg_36"
		Me.cmdEnviaCfg_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_36.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_36.TabIndex = 73
		Me.cmdEnviaCfg_36.Text = ">>"
		Me.cmdEnviaCfg_36.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_37
		'
		Me.cmdEnviaCfg_37.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_37.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_37.Enabled = False
		Me.cmdEnviaCfg_37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_37.Location = New System.Drawing.Point(296, 347)
		Me.cmdEnviaCfg_37.Name = "cmdEnviaCfg_37"
		Me.cmdEnviaCfg_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_37.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_37.TabIndex = 75
		Me.cmdEnviaCfg_37.Text = ">>"
		Me.cmdEnviaCfg_37.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_38
		'
		Me.cmdEnviaCfg_38.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_38.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_38.Enabled = False
		Me.cmdEnviaCfg_38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_38.Location = New System.Drawing.Point(296, 366)
		Me.cmdEnviaCfg_38.Name = "cmdEnviaCfg_38"
		Me.cmdEnviaCfg_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_38.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_38.TabIndex = 77
		Me.cmdEnviaCfg_38.Text = ">>"
		Me.cmdEnviaCfg_38.UseVisualStyleBackColor = False
		'
		'cmdEnviaCfg_39
		'
		Me.cmdEnviaCfg_39.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnviaCfg_39.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnviaCfg_39.Enabled = False
		Me.cmdEnviaCfg_39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnviaCfg_39.Location = New System.Drawing.Point(296, 385)
		Me.cmdEnviaCfg_39.Name = "cmdEnviaCfg_39"
		Me.cmdEnviaCfg_39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnviaCfg_39.Size = New System.Drawing.Size(25, 20)
		Me.cmdEnviaCfg_39.TabIndex = 79
		Me.cmdEnviaCfg_39.Text = ">>"
		Me.cmdEnviaCfg_39.UseVisualStyleBackColor = False
		'
		'lParCfg_9
		'
		Me.lParCfg_9.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_9.Location = New System.Drawing.Point(16, 195)
		Me.lParCfg_9.Name = "lParCfg_9"
		Me.lParCfg_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_9.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_9.TabIndex = 122
		Me.lParCfg_9.Text = "B10. ----:"
		'
		'lParCfg_8
		'
		Me.lParCfg_8.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_8.Location = New System.Drawing.Point(16, 176)
		Me.lParCfg_8.Name = "lParCfg_8"
		Me.lParCfg_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_8.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_8.TabIndex = 121
		Me.lParCfg_8.Text = "B9. ----:"
		'
		'lParCfg_7
		'
		Me.lParCfg_7.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_7.Location = New System.Drawing.Point(16, 157)
		Me.lParCfg_7.Name = "lParCfg_7"
		Me.lParCfg_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_7.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_7.TabIndex = 120
		Me.lParCfg_7.Text = "B8. ----:"
		'
		'lParCfg_6
		'
		Me.lParCfg_6.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_6.Location = New System.Drawing.Point(16, 138)
		Me.lParCfg_6.Name = "lParCfg_6"
		Me.lParCfg_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_6.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_6.TabIndex = 119
		Me.lParCfg_6.Text = "B7.----:"
		'
		'lParCfg_5
		'
		Me.lParCfg_5.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_5.Location = New System.Drawing.Point(16, 119)
		Me.lParCfg_5.Name = "lParCfg_5"
		Me.lParCfg_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_5.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_5.TabIndex = 118
		Me.lParCfg_5.Text = "B6.----:"
		'
		'lParCfg_4
		'
		Me.lParCfg_4.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_4.Location = New System.Drawing.Point(16, 100)
		Me.lParCfg_4.Name = "lParCfg_4"
		Me.lParCfg_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_4.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_4.TabIndex = 117
		Me.lParCfg_4.Text = "B5.----:"
		'
		'lParCfg_3
		'
		Me.lParCfg_3.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_3.Location = New System.Drawing.Point(16, 81)
		Me.lParCfg_3.Name = "lParCfg_3"
		Me.lParCfg_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_3.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_3.TabIndex = 116
		Me.lParCfg_3.Text = "B4.----:"
		'
		'lParCfg_2
		'
		Me.lParCfg_2.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_2.Location = New System.Drawing.Point(16, 62)
		Me.lParCfg_2.Name = "lParCfg_2"
		Me.lParCfg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_2.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_2.TabIndex = 115
		Me.lParCfg_2.Text = "B3.----:"
		'
		'lParCfg_1
		'
		Me.lParCfg_1.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_1.Location = New System.Drawing.Point(16, 43)
		Me.lParCfg_1.Name = "lParCfg_1"
		Me.lParCfg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_1.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_1.TabIndex = 114
		Me.lParCfg_1.Text = "B2.----:"
		'
		'lParCfg_0
		'
		Me.lParCfg_0.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_0.Location = New System.Drawing.Point(16, 24)
		Me.lParCfg_0.Name = "lParCfg_0"
		Me.lParCfg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_0.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_0.TabIndex = 113
		Me.lParCfg_0.Text = "B1.----:"
		'
		'lParCfg_10
		'
		Me.lParCfg_10.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_10.Location = New System.Drawing.Point(16, 214)
		Me.lParCfg_10.Name = "lParCfg_10"
		Me.lParCfg_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_10.Size = New System.Drawing.Size(73, 16)
		Me.lParCfg_10.TabIndex = 112
		Me.lParCfg_10.Text = "B10. ----:"
		'
		'lParCfg_11
		'
		Me.lParCfg_11.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_11.Location = New System.Drawing.Point(16, 233)
		Me.lParCfg_11.Name = "lParCfg_11"
		Me.lParCfg_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_11.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_11.TabIndex = 111
		Me.lParCfg_11.Text = "B9. ----:"
		'
		'lParCfg_12
		'
		Me.lParCfg_12.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_12.Location = New System.Drawing.Point(16, 249)
		Me.lParCfg_12.Name = "lParCfg_12"
		Me.lParCfg_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_12.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_12.TabIndex = 110
		Me.lParCfg_12.Text = "B8. ----:"
		'
		'lParCfg_13
		'
		Me.lParCfg_13.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_13.Location = New System.Drawing.Point(16, 268)
		Me.lParCfg_13.Name = "lParCfg_13"
		Me.lParCfg_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_13.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_13.TabIndex = 109
		Me.lParCfg_13.Text = "B7.----:"
		'
		'lParCfg_14
		'
		Me.lParCfg_14.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_14.Location = New System.Drawing.Point(16, 287)
		Me.lParCfg_14.Name = "lParCfg_14"
		Me.lParCfg_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_14.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_14.TabIndex = 108
		Me.lParCfg_14.Text = "B6.----:"
		'
		'lParCfg_15
		'
		Me.lParCfg_15.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_15.Location = New System.Drawing.Point(16, 306)
		Me.lParCfg_15.Name = "lParCfg_15"
		Me.lParCfg_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_15.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_15.TabIndex = 107
		Me.lParCfg_15.Text = "B5.----:"
		'
		'lParCfg_16
		'
		Me.lParCfg_16.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_16.Location = New System.Drawing.Point(16, 325)
		Me.lParCfg_16.Name = "lParCfg_16"
		Me.lParCfg_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_16.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_16.TabIndex = 106
		Me.lParCfg_16.Text = "B4.----:"
		'
		'lParCfg_17
		'
		Me.lParCfg_17.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_17.Location = New System.Drawing.Point(16, 344)
		Me.lParCfg_17.Name = "lParCfg_17"
		Me.lParCfg_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_17.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_17.TabIndex = 105
		Me.lParCfg_17.Text = "B3.----:"
		'
		'lParCfg_18
		'
		Me.lParCfg_18.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_18.Location = New System.Drawing.Point(16, 363)
		Me.lParCfg_18.Name = "lParCfg_18"
		Me.lParCfg_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_18.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_18.TabIndex = 104
		Me.lParCfg_18.Text = "B2.----:"
		'
		'lParCfg_19
		'
		Me.lParCfg_19.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_19.Location = New System.Drawing.Point(16, 383)
		Me.lParCfg_19.Name = "lParCfg_19"
		Me.lParCfg_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_19.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_19.TabIndex = 103
		Me.lParCfg_19.Text = "B1.----:"
		'
		'lParCfg_20
		'
		Me.lParCfg_20.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_20.Location = New System.Drawing.Point(176, 24)
		Me.lParCfg_20.Name = "lParCfg_20"
		Me.lParCfg_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_20.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_20.TabIndex = 102
		Me.lParCfg_20.Text = "B10. ----:"
		'
		'lParCfg_21
		'
		Me.lParCfg_21.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_21.Location = New System.Drawing.Point(176, 43)
		Me.lParCfg_21.Name = "lParCfg_21"
		Me.lParCfg_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_21.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_21.TabIndex = 101
		Me.lParCfg_21.Text = "B9. ----:"
		'
		'lParCfg_22
		'
		Me.lParCfg_22.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_22.Location = New System.Drawing.Point(176, 62)
		Me.lParCfg_22.Name = "lParCfg_22"
		Me.lParCfg_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_22.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_22.TabIndex = 100
		Me.lParCfg_22.Text = "B8. ----:"
		'
		'lParCfg_23
		'
		Me.lParCfg_23.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_23.Location = New System.Drawing.Point(176, 81)
		Me.lParCfg_23.Name = "lParCfg_23"
		Me.lParCfg_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_23.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_23.TabIndex = 99
		Me.lParCfg_23.Text = "B7.----:"
		'
		'lParCfg_24
		'
		Me.lParCfg_24.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_24.Location = New System.Drawing.Point(176, 100)
		Me.lParCfg_24.Name = "lParCfg_24"
		Me.lParCfg_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_24.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_24.TabIndex = 98
		Me.lParCfg_24.Text = "B6.----:"
		'
		'lParCfg_25
		'
		Me.lParCfg_25.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_25.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_25.Location = New System.Drawing.Point(176, 119)
		Me.lParCfg_25.Name = "lParCfg_25"
		Me.lParCfg_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_25.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_25.TabIndex = 97
		Me.lParCfg_25.Text = "B5.----:"
		'
		'lParCfg_26
		'
		Me.lParCfg_26.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_26.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_26.Location = New System.Drawing.Point(176, 138)
		Me.lParCfg_26.Name = "lParCfg_26"
		Me.lParCfg_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_26.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_26.TabIndex = 96
		Me.lParCfg_26.Text = "B4.----:"
		'
		'lParCfg_27
		'
		Me.lParCfg_27.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_27.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_27.Location = New System.Drawing.Point(176, 157)
		Me.lParCfg_27.Name = "lParCfg_27"
		Me.lParCfg_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_27.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_27.TabIndex = 95
		Me.lParCfg_27.Text = "B3.----:"
		'
		'lParCfg_28
		'
		Me.lParCfg_28.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_28.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_28.Location = New System.Drawing.Point(176, 176)
		Me.lParCfg_28.Name = "lParCfg_28"
		Me.lParCfg_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_28.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_28.TabIndex = 94
		Me.lParCfg_28.Text = "B2.----:"
		'
		'lParCfg_29
		'
		Me.lParCfg_29.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_29.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_29.Location = New System.Drawing.Point(176, 195)
		Me.lParCfg_29.Name = "lParCfg_29"
		Me.lParCfg_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_29.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_29.TabIndex = 93
		Me.lParCfg_29.Text = "B1.----:"
		'
		'lParCfg_30
		'
		Me.lParCfg_30.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_30.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_30.Location = New System.Drawing.Point(176, 214)
		Me.lParCfg_30.Name = "lParCfg_30"
		Me.lParCfg_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_30.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_30.TabIndex = 92
		Me.lParCfg_30.Text = "B10. ----:"
		'
		'lParCfg_31
		'
		Me.lParCfg_31.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_31.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_31.Location = New System.Drawing.Point(176, 233)
		Me.lParCfg_31.Name = "lParCfg_31"
		Me.lParCfg_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_31.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_31.TabIndex = 91
		Me.lParCfg_31.Text = "B9. ----:"
		'
		'lParCfg_32
		'
		Me.lParCfg_32.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_32.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_32.Location = New System.Drawing.Point(176, 252)
		Me.lParCfg_32.Name = "lParCfg_32"
		Me.lParCfg_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_32.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_32.TabIndex = 90
		Me.lParCfg_32.Text = "B8. ----:"
		'
		'lParCfg_33
		'
		Me.lParCfg_33.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_33.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_33.Location = New System.Drawing.Point(176, 271)
		Me.lParCfg_33.Name = "lParCfg_33"
		Me.lParCfg_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_33.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_33.TabIndex = 89
		Me.lParCfg_33.Text = "B7.----:"
		'
		'lParCfg_34
		'
		Me.lParCfg_34.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_34.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_34.Location = New System.Drawing.Point(176, 290)
		Me.lParCfg_34.Name = "lParCfg_34"
		Me.lParCfg_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_34.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_34.TabIndex = 88
		Me.lParCfg_34.Text = "B6.----:"
		'
		'lParCfg_35
		'
		Me.lParCfg_35.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_35.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_35.Location = New System.Drawing.Point(176, 309)
		Me.lParCfg_35.Name = "lParCfg_35"
		Me.lParCfg_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_35.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_35.TabIndex = 87
		Me.lParCfg_35.Text = "B5.----:"
		'
		'lParCfg_36
		'
		Me.lParCfg_36.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_36.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_36.Location = New System.Drawing.Point(176, 328)
		Me.lParCfg_36.Name = "lParCfg_36"
		Me.lParCfg_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_36.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_36.TabIndex = 86
		Me.lParCfg_36.Text = "B4.----:"
		'
		'lParCfg_37
		'
		Me.lParCfg_37.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_37.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_37.Location = New System.Drawing.Point(176, 347)
		Me.lParCfg_37.Name = "lParCfg_37"
		Me.lParCfg_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_37.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_37.TabIndex = 85
		Me.lParCfg_37.Text = "B3.----:"
		'
		'lParCfg_38
		'
		Me.lParCfg_38.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_38.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_38.Location = New System.Drawing.Point(176, 366)
		Me.lParCfg_38.Name = "lParCfg_38"
		Me.lParCfg_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_38.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_38.TabIndex = 84
		Me.lParCfg_38.Text = "B2.----:"
		'
		'lParCfg_39
		'
		Me.lParCfg_39.BackColor = System.Drawing.SystemColors.Control
		Me.lParCfg_39.Cursor = System.Windows.Forms.Cursors.Default
		Me.lParCfg_39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lParCfg_39.Location = New System.Drawing.Point(176, 385)
		Me.lParCfg_39.Name = "lParCfg_39"
		Me.lParCfg_39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lParCfg_39.Size = New System.Drawing.Size(73, 17)
		Me.lParCfg_39.TabIndex = 83
		Me.lParCfg_39.Text = "B1.----:"
		'
		'frmDemoConfig
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(688, 523)
		Me.Controls.Add(Me.lInfoEquip)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.cmdApplyConfig)
		Me.Controls.Add(Me.Frame1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmDemoConfig"
		Me.Text = "SyleTia2 - Pantalla de configuración"
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
