// Designer half of frmKSearch: the controls that the code half's properties name, laid out
// plainly, with Load and FormClosed attached.
namespace KSearch
{
	partial class frmKSearch
	{
		private System.ComponentModel.IContainer components = null;

		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmKSearch));
			this.Picture2 = new System.Windows.Forms.Panel();
			this.Picture1 = new System.Windows.Forms.PictureBox();
			this.lVersion = new System.Windows.Forms.Label();
			this.lBravero = new System.Windows.Forms.Label();
			this.cIdioma01 = new System.Windows.Forms.PictureBox();
			this.cIdioma02 = new System.Windows.Forms.PictureBox();
			this.cIdioma03 = new System.Windows.Forms.PictureBox();
			this.cIdioma04 = new System.Windows.Forms.PictureBox();
			this.cIdioma05 = new System.Windows.Forms.PictureBox();
			this.cIdioma06 = new System.Windows.Forms.PictureBox();
			this.cIdioma07 = new System.Windows.Forms.PictureBox();
			this.SSTab1 = new System.Windows.Forms.TabControl();
			this.SSTab1_TabPage0 = new System.Windows.Forms.TabPage();
			this.cFrame_0 = new System.Windows.Forms.GroupBox();
			this.lLabel_0 = new System.Windows.Forms.Label();
			this.txtAddrIP = new System.Windows.Forms.TextBox();
			this.chkBroadCast = new System.Windows.Forms.CheckBox();
			this.cmdBuscar = new System.Windows.Forms.Button();
			this.m_cFlexGrid1 = new System.Windows.Forms.DataGridView();
			this.cFrame_3 = new System.Windows.Forms.GroupBox();
			this.networkcards = new System.Windows.Forms.ComboBox();
			this.autoconfig = new System.Windows.Forms.Button();
			this.autofill = new System.Windows.Forms.CheckBox();
			this.cFrame_1 = new System.Windows.Forms.GroupBox();
			this.lLabel_1 = new System.Windows.Forms.Label();
			this.eParDescrip = new System.Windows.Forms.TextBox();
			this.lLabel_2 = new System.Windows.Forms.Label();
			this.eParNodeID = new System.Windows.Forms.TextBox();
			this.opDinamicIP = new System.Windows.Forms.RadioButton();
			this.opStaticIP = new System.Windows.Forms.RadioButton();
			this.lLabel_3 = new System.Windows.Forms.Label();
			this.eParIPAddr = new System.Windows.Forms.TextBox();
			this.lLabel_4 = new System.Windows.Forms.Label();
			this.eParNetMask = new System.Windows.Forms.TextBox();
			this.lLabel_5 = new System.Windows.Forms.Label();
			this.eParGateWay = new System.Windows.Forms.TextBox();
			this.cFrame_2 = new System.Windows.Forms.GroupBox();
			this.lLabel_6 = new System.Windows.Forms.Label();
			this.eParRemHost = new System.Windows.Forms.TextBox();
			this.lLabel_7 = new System.Windows.Forms.Label();
			this.eParRemKSP = new System.Windows.Forms.TextBox();
			this.lLabel_8 = new System.Windows.Forms.Label();
			this.eParRemUDP = new System.Windows.Forms.TextBox();
			this.lLabel_9 = new System.Windows.Forms.Label();
			this.eParRemTCP = new System.Windows.Forms.TextBox();
			this.lLabel_10 = new System.Windows.Forms.Label();
			this.eParTOutTCP = new System.Windows.Forms.TextBox();
			this.lLabel_11 = new System.Windows.Forms.Label();
			this.eParBackUpHost = new System.Windows.Forms.TextBox();
			this.chkComAllHost = new System.Windows.Forms.CheckBox();
			this.cmdAplica = new System.Windows.Forms.Button();
			this.cmdFactoryCFG = new System.Windows.Forms.Button();
			this.cmdSaveCFG = new System.Windows.Forms.Button();
			this.cmdLoadCFG = new System.Windows.Forms.Button();
			this.chkCheckCfg = new System.Windows.Forms.CheckBox();
			this.cmdCancel = new System.Windows.Forms.Button();
			this.txtStatus = new System.Windows.Forms.Label();
			this.lclasse = new System.Windows.Forms.Label();
			this.dllversion = new System.Windows.Forms.Label();
			this.ksp = new System.Windows.Forms.DataGridViewTextBoxColumn();
			this.ip = new System.Windows.Forms.DataGridViewTextBoxColumn();
			this.mac = new System.Windows.Forms.DataGridViewTextBoxColumn();
			this.DataGridViewTextBoxColumn1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
			this.DataGridViewTextBoxColumn2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
			this.DataGridViewTextBoxColumn3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
			this.Timer1 = new System.Windows.Forms.Timer(this.components);
			((System.ComponentModel.ISupportInitialize)(this.Picture1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma01)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma02)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma03)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma04)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma05)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma06)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma07)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.m_cFlexGrid1)).BeginInit();
			this.Picture2.SuspendLayout();
			this.SSTab1.SuspendLayout();
			this.SSTab1_TabPage0.SuspendLayout();
			this.cFrame_0.SuspendLayout();
			this.cFrame_3.SuspendLayout();
			this.cFrame_1.SuspendLayout();
			this.cFrame_2.SuspendLayout();
			this.SuspendLayout();
			// Picture2
			this.Picture2.Location = new System.Drawing.Point(0, 0);
			this.Picture2.Name = "Picture2";
			this.Picture2.Size = new System.Drawing.Size(660, 48);
			this.Picture2.BackColor = System.Drawing.Color.White;
			// Picture1
			this.Picture1.Location = new System.Drawing.Point(6, 6);
			this.Picture1.Name = "Picture1";
			this.Picture1.Size = new System.Drawing.Size(36, 36);
			this.Picture1.Image = ((System.Drawing.Image)(resources.GetObject("Picture1.Image")));
			this.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
			this.Picture1.TabStop = false;
			// lVersion
			this.lVersion.Location = new System.Drawing.Point(50, 8);
			this.lVersion.Name = "lVersion";
			this.lVersion.Size = new System.Drawing.Size(250, 16);
			// lBravero
			this.lBravero.Location = new System.Drawing.Point(50, 26);
			this.lBravero.Name = "lBravero";
			this.lBravero.Size = new System.Drawing.Size(250, 16);
			this.lBravero.Cursor = System.Windows.Forms.Cursors.Hand;
			this.lBravero.ForeColor = System.Drawing.Color.Blue;
			// cIdioma01
			this.cIdioma01.Location = new System.Drawing.Point(450, 6);
			this.cIdioma01.Name = "cIdioma01";
			this.cIdioma01.Size = new System.Drawing.Size(25, 16);
			this.cIdioma01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma01.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma01.TabStop = false;
			// cIdioma02
			this.cIdioma02.Location = new System.Drawing.Point(479, 6);
			this.cIdioma02.Name = "cIdioma02";
			this.cIdioma02.Size = new System.Drawing.Size(25, 16);
			this.cIdioma02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma02.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma02.TabStop = false;
			// cIdioma03
			this.cIdioma03.Location = new System.Drawing.Point(508, 6);
			this.cIdioma03.Name = "cIdioma03";
			this.cIdioma03.Size = new System.Drawing.Size(25, 16);
			this.cIdioma03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma03.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma03.TabStop = false;
			// cIdioma04
			this.cIdioma04.Location = new System.Drawing.Point(537, 6);
			this.cIdioma04.Name = "cIdioma04";
			this.cIdioma04.Size = new System.Drawing.Size(25, 16);
			this.cIdioma04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma04.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma04.TabStop = false;
			// cIdioma05
			this.cIdioma05.Location = new System.Drawing.Point(566, 6);
			this.cIdioma05.Name = "cIdioma05";
			this.cIdioma05.Size = new System.Drawing.Size(25, 16);
			this.cIdioma05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma05.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma05.TabStop = false;
			// cIdioma06
			this.cIdioma06.Location = new System.Drawing.Point(595, 6);
			this.cIdioma06.Name = "cIdioma06";
			this.cIdioma06.Size = new System.Drawing.Size(25, 16);
			this.cIdioma06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma06.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma06.TabStop = false;
			// cIdioma07
			this.cIdioma07.Location = new System.Drawing.Point(624, 6);
			this.cIdioma07.Name = "cIdioma07";
			this.cIdioma07.Size = new System.Drawing.Size(25, 16);
			this.cIdioma07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cIdioma07.Cursor = System.Windows.Forms.Cursors.Hand;
			this.cIdioma07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.cIdioma07.TabStop = false;
			// SSTab1
			this.SSTab1.Location = new System.Drawing.Point(6, 54);
			this.SSTab1.Name = "SSTab1";
			this.SSTab1.Size = new System.Drawing.Size(648, 470);
			// SSTab1_TabPage0
			this.SSTab1_TabPage0.Name = "SSTab1_TabPage0";
			this.SSTab1_TabPage0.Padding = new System.Windows.Forms.Padding(3);
			this.SSTab1_TabPage0.UseVisualStyleBackColor = true;
			// cFrame_0
			this.cFrame_0.Location = new System.Drawing.Point(6, 6);
			this.cFrame_0.Name = "cFrame_0";
			this.cFrame_0.Size = new System.Drawing.Size(628, 170);
			// lLabel_0
			this.lLabel_0.Location = new System.Drawing.Point(8, 22);
			this.lLabel_0.Name = "lLabel_0";
			this.lLabel_0.Size = new System.Drawing.Size(90, 16);
			// txtAddrIP
			this.txtAddrIP.Location = new System.Drawing.Point(100, 19);
			this.txtAddrIP.Name = "txtAddrIP";
			this.txtAddrIP.Size = new System.Drawing.Size(130, 20);
			// chkBroadCast
			this.chkBroadCast.Location = new System.Drawing.Point(240, 20);
			this.chkBroadCast.Name = "chkBroadCast";
			this.chkBroadCast.Size = new System.Drawing.Size(220, 18);
			// cmdBuscar
			this.cmdBuscar.Location = new System.Drawing.Point(522, 16);
			this.cmdBuscar.Name = "cmdBuscar";
			this.cmdBuscar.Size = new System.Drawing.Size(96, 24);
			// m_cFlexGrid1
			this.m_cFlexGrid1.Location = new System.Drawing.Point(8, 46);
			this.m_cFlexGrid1.Name = "m_cFlexGrid1";
			this.m_cFlexGrid1.Size = new System.Drawing.Size(612, 116);
			this.m_cFlexGrid1.AllowUserToAddRows = false;
			this.m_cFlexGrid1.AllowUserToDeleteRows = false;
			this.m_cFlexGrid1.ReadOnly = true;
			this.m_cFlexGrid1.RowHeadersVisible = false;
			this.m_cFlexGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
			this.m_cFlexGrid1.MultiSelect = false;
			this.m_cFlexGrid1.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { this.ksp, this.ip, this.mac, this.DataGridViewTextBoxColumn1, this.DataGridViewTextBoxColumn2, this.DataGridViewTextBoxColumn3 });
			// cFrame_3
			this.cFrame_3.Location = new System.Drawing.Point(6, 180);
			this.cFrame_3.Name = "cFrame_3";
			this.cFrame_3.Size = new System.Drawing.Size(628, 50);
			// networkcards
			this.networkcards.Location = new System.Drawing.Point(8, 19);
			this.networkcards.Name = "networkcards";
			this.networkcards.Size = new System.Drawing.Size(220, 21);
			this.networkcards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			// autoconfig
			this.autoconfig.Location = new System.Drawing.Point(236, 17);
			this.autoconfig.Name = "autoconfig";
			this.autoconfig.Size = new System.Drawing.Size(110, 24);
			// autofill
			this.autofill.Location = new System.Drawing.Point(356, 20);
			this.autofill.Name = "autofill";
			this.autofill.Size = new System.Drawing.Size(262, 18);
			// cFrame_1
			this.cFrame_1.Location = new System.Drawing.Point(6, 234);
			this.cFrame_1.Name = "cFrame_1";
			this.cFrame_1.Size = new System.Drawing.Size(310, 204);
			// lLabel_1
			this.lLabel_1.Location = new System.Drawing.Point(8, 22);
			this.lLabel_1.Name = "lLabel_1";
			this.lLabel_1.Size = new System.Drawing.Size(100, 16);
			// eParDescrip
			this.eParDescrip.Location = new System.Drawing.Point(110, 19);
			this.eParDescrip.Name = "eParDescrip";
			this.eParDescrip.Size = new System.Drawing.Size(190, 20);
			// lLabel_2
			this.lLabel_2.Location = new System.Drawing.Point(8, 48);
			this.lLabel_2.Name = "lLabel_2";
			this.lLabel_2.Size = new System.Drawing.Size(100, 16);
			// eParNodeID
			this.eParNodeID.Location = new System.Drawing.Point(110, 45);
			this.eParNodeID.Name = "eParNodeID";
			this.eParNodeID.Size = new System.Drawing.Size(50, 20);
			// opDinamicIP
			this.opDinamicIP.Location = new System.Drawing.Point(8, 72);
			this.opDinamicIP.Name = "opDinamicIP";
			this.opDinamicIP.Size = new System.Drawing.Size(140, 18);
			// opStaticIP
			this.opStaticIP.Location = new System.Drawing.Point(160, 72);
			this.opStaticIP.Name = "opStaticIP";
			this.opStaticIP.Size = new System.Drawing.Size(140, 18);
			// lLabel_3
			this.lLabel_3.Location = new System.Drawing.Point(8, 100);
			this.lLabel_3.Name = "lLabel_3";
			this.lLabel_3.Size = new System.Drawing.Size(100, 16);
			// eParIPAddr
			this.eParIPAddr.Location = new System.Drawing.Point(110, 97);
			this.eParIPAddr.Name = "eParIPAddr";
			this.eParIPAddr.Size = new System.Drawing.Size(190, 20);
			// lLabel_4
			this.lLabel_4.Location = new System.Drawing.Point(8, 126);
			this.lLabel_4.Name = "lLabel_4";
			this.lLabel_4.Size = new System.Drawing.Size(100, 16);
			// eParNetMask
			this.eParNetMask.Location = new System.Drawing.Point(110, 123);
			this.eParNetMask.Name = "eParNetMask";
			this.eParNetMask.Size = new System.Drawing.Size(190, 20);
			// lLabel_5
			this.lLabel_5.Location = new System.Drawing.Point(8, 152);
			this.lLabel_5.Name = "lLabel_5";
			this.lLabel_5.Size = new System.Drawing.Size(100, 16);
			// eParGateWay
			this.eParGateWay.Location = new System.Drawing.Point(110, 149);
			this.eParGateWay.Name = "eParGateWay";
			this.eParGateWay.Size = new System.Drawing.Size(190, 20);
			// cFrame_2
			this.cFrame_2.Location = new System.Drawing.Point(322, 234);
			this.cFrame_2.Name = "cFrame_2";
			this.cFrame_2.Size = new System.Drawing.Size(312, 204);
			// lLabel_6
			this.lLabel_6.Location = new System.Drawing.Point(8, 22);
			this.lLabel_6.Name = "lLabel_6";
			this.lLabel_6.Size = new System.Drawing.Size(112, 16);
			// eParRemHost
			this.eParRemHost.Location = new System.Drawing.Point(122, 19);
			this.eParRemHost.Name = "eParRemHost";
			this.eParRemHost.Size = new System.Drawing.Size(180, 20);
			// lLabel_7
			this.lLabel_7.Location = new System.Drawing.Point(8, 48);
			this.lLabel_7.Name = "lLabel_7";
			this.lLabel_7.Size = new System.Drawing.Size(112, 16);
			// eParRemKSP
			this.eParRemKSP.Location = new System.Drawing.Point(122, 45);
			this.eParRemKSP.Name = "eParRemKSP";
			this.eParRemKSP.Size = new System.Drawing.Size(70, 20);
			// lLabel_8
			this.lLabel_8.Location = new System.Drawing.Point(8, 74);
			this.lLabel_8.Name = "lLabel_8";
			this.lLabel_8.Size = new System.Drawing.Size(112, 16);
			// eParRemUDP
			this.eParRemUDP.Location = new System.Drawing.Point(122, 71);
			this.eParRemUDP.Name = "eParRemUDP";
			this.eParRemUDP.Size = new System.Drawing.Size(70, 20);
			// lLabel_9
			this.lLabel_9.Location = new System.Drawing.Point(8, 100);
			this.lLabel_9.Name = "lLabel_9";
			this.lLabel_9.Size = new System.Drawing.Size(112, 16);
			// eParRemTCP
			this.eParRemTCP.Location = new System.Drawing.Point(122, 97);
			this.eParRemTCP.Name = "eParRemTCP";
			this.eParRemTCP.Size = new System.Drawing.Size(70, 20);
			// lLabel_10
			this.lLabel_10.Location = new System.Drawing.Point(8, 126);
			this.lLabel_10.Name = "lLabel_10";
			this.lLabel_10.Size = new System.Drawing.Size(112, 16);
			// eParTOutTCP
			this.eParTOutTCP.Location = new System.Drawing.Point(122, 123);
			this.eParTOutTCP.Name = "eParTOutTCP";
			this.eParTOutTCP.Size = new System.Drawing.Size(70, 20);
			// lLabel_11
			this.lLabel_11.Location = new System.Drawing.Point(8, 152);
			this.lLabel_11.Name = "lLabel_11";
			this.lLabel_11.Size = new System.Drawing.Size(112, 16);
			// eParBackUpHost
			this.eParBackUpHost.Location = new System.Drawing.Point(122, 149);
			this.eParBackUpHost.Name = "eParBackUpHost";
			this.eParBackUpHost.Size = new System.Drawing.Size(180, 20);
			// chkComAllHost
			this.chkComAllHost.Location = new System.Drawing.Point(8, 176);
			this.chkComAllHost.Name = "chkComAllHost";
			this.chkComAllHost.Size = new System.Drawing.Size(296, 18);
			// cmdAplica
			this.cmdAplica.Location = new System.Drawing.Point(6, 530);
			this.cmdAplica.Name = "cmdAplica";
			this.cmdAplica.Size = new System.Drawing.Size(90, 26);
			// cmdFactoryCFG
			this.cmdFactoryCFG.Location = new System.Drawing.Point(100, 530);
			this.cmdFactoryCFG.Name = "cmdFactoryCFG";
			this.cmdFactoryCFG.Size = new System.Drawing.Size(90, 26);
			// cmdSaveCFG
			this.cmdSaveCFG.Location = new System.Drawing.Point(194, 530);
			this.cmdSaveCFG.Name = "cmdSaveCFG";
			this.cmdSaveCFG.Size = new System.Drawing.Size(90, 26);
			// cmdLoadCFG
			this.cmdLoadCFG.Location = new System.Drawing.Point(288, 530);
			this.cmdLoadCFG.Name = "cmdLoadCFG";
			this.cmdLoadCFG.Size = new System.Drawing.Size(90, 26);
			// chkCheckCfg
			this.chkCheckCfg.Location = new System.Drawing.Point(384, 534);
			this.chkCheckCfg.Name = "chkCheckCfg";
			this.chkCheckCfg.Size = new System.Drawing.Size(176, 18);
			// cmdCancel
			this.cmdCancel.Location = new System.Drawing.Point(564, 530);
			this.cmdCancel.Name = "cmdCancel";
			this.cmdCancel.Size = new System.Drawing.Size(90, 26);
			// txtStatus
			this.txtStatus.Location = new System.Drawing.Point(6, 562);
			this.txtStatus.Name = "txtStatus";
			this.txtStatus.Size = new System.Drawing.Size(648, 20);
			this.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.txtStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// lclasse
			this.lclasse.Location = new System.Drawing.Point(6, 586);
			this.lclasse.Name = "lclasse";
			this.lclasse.Size = new System.Drawing.Size(300, 16);
			// dllversion
			this.dllversion.Location = new System.Drawing.Point(354, 586);
			this.dllversion.Name = "dllversion";
			this.dllversion.Size = new System.Drawing.Size(300, 16);
			this.dllversion.TextAlign = System.Drawing.ContentAlignment.TopRight;
			// ksp
			this.ksp.Name = "ksp";
			this.ksp.Width = 50;
			// ip
			this.ip.Name = "ip";
			this.ip.Width = 100;
			// mac
			this.mac.Name = "mac";
			this.mac.Width = 120;
			// DataGridViewTextBoxColumn1
			this.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1";
			this.DataGridViewTextBoxColumn1.Width = 130;
			// DataGridViewTextBoxColumn2
			this.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2";
			this.DataGridViewTextBoxColumn2.Width = 100;
			// DataGridViewTextBoxColumn3
			this.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3";
			this.DataGridViewTextBoxColumn3.Width = 100;
			this.Picture2.Controls.Add(this.Picture1);
			this.Picture2.Controls.Add(this.lVersion);
			this.Picture2.Controls.Add(this.lBravero);
			this.Picture2.Controls.Add(this.cIdioma01);
			this.Picture2.Controls.Add(this.cIdioma02);
			this.Picture2.Controls.Add(this.cIdioma03);
			this.Picture2.Controls.Add(this.cIdioma04);
			this.Picture2.Controls.Add(this.cIdioma05);
			this.Picture2.Controls.Add(this.cIdioma06);
			this.Picture2.Controls.Add(this.cIdioma07);
			this.SSTab1.Controls.Add(this.SSTab1_TabPage0);
			this.SSTab1_TabPage0.Controls.Add(this.cFrame_0);
			this.SSTab1_TabPage0.Controls.Add(this.cFrame_3);
			this.SSTab1_TabPage0.Controls.Add(this.cFrame_1);
			this.SSTab1_TabPage0.Controls.Add(this.cFrame_2);
			this.cFrame_0.Controls.Add(this.lLabel_0);
			this.cFrame_0.Controls.Add(this.txtAddrIP);
			this.cFrame_0.Controls.Add(this.chkBroadCast);
			this.cFrame_0.Controls.Add(this.cmdBuscar);
			this.cFrame_0.Controls.Add(this.m_cFlexGrid1);
			this.cFrame_3.Controls.Add(this.networkcards);
			this.cFrame_3.Controls.Add(this.autoconfig);
			this.cFrame_3.Controls.Add(this.autofill);
			this.cFrame_1.Controls.Add(this.lLabel_1);
			this.cFrame_1.Controls.Add(this.eParDescrip);
			this.cFrame_1.Controls.Add(this.lLabel_2);
			this.cFrame_1.Controls.Add(this.eParNodeID);
			this.cFrame_1.Controls.Add(this.opDinamicIP);
			this.cFrame_1.Controls.Add(this.opStaticIP);
			this.cFrame_1.Controls.Add(this.lLabel_3);
			this.cFrame_1.Controls.Add(this.eParIPAddr);
			this.cFrame_1.Controls.Add(this.lLabel_4);
			this.cFrame_1.Controls.Add(this.eParNetMask);
			this.cFrame_1.Controls.Add(this.lLabel_5);
			this.cFrame_1.Controls.Add(this.eParGateWay);
			this.cFrame_2.Controls.Add(this.lLabel_6);
			this.cFrame_2.Controls.Add(this.eParRemHost);
			this.cFrame_2.Controls.Add(this.lLabel_7);
			this.cFrame_2.Controls.Add(this.eParRemKSP);
			this.cFrame_2.Controls.Add(this.lLabel_8);
			this.cFrame_2.Controls.Add(this.eParRemUDP);
			this.cFrame_2.Controls.Add(this.lLabel_9);
			this.cFrame_2.Controls.Add(this.eParRemTCP);
			this.cFrame_2.Controls.Add(this.lLabel_10);
			this.cFrame_2.Controls.Add(this.eParTOutTCP);
			this.cFrame_2.Controls.Add(this.lLabel_11);
			this.cFrame_2.Controls.Add(this.eParBackUpHost);
			this.cFrame_2.Controls.Add(this.chkComAllHost);
			// frmKSearch
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			this.ClientSize = new System.Drawing.Size(660, 606);
			this.Controls.Add(this.Picture2);
			this.Controls.Add(this.SSTab1);
			this.Controls.Add(this.cmdAplica);
			this.Controls.Add(this.cmdFactoryCFG);
			this.Controls.Add(this.cmdSaveCFG);
			this.Controls.Add(this.cmdLoadCFG);
			this.Controls.Add(this.chkCheckCfg);
			this.Controls.Add(this.cmdCancel);
			this.Controls.Add(this.txtStatus);
			this.Controls.Add(this.lclasse);
			this.Controls.Add(this.dllversion);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.Name = "frmKSearch";
			this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
			this.Load += new System.EventHandler(this.frmKSearch_Load);
			this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.frmKSearch_FormClosed);
			((System.ComponentModel.ISupportInitialize)(this.Picture1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma01)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma02)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma03)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma04)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma05)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma06)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cIdioma07)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.m_cFlexGrid1)).EndInit();
			this.Picture2.ResumeLayout(false);
			this.SSTab1.ResumeLayout(false);
			this.SSTab1_TabPage0.ResumeLayout(false);
			this.cFrame_0.ResumeLayout(false);
			this.cFrame_3.ResumeLayout(false);
			this.cFrame_1.ResumeLayout(false);
			this.cFrame_2.ResumeLayout(false);
			this.ResumeLayout(false);
		}

		private System.Windows.Forms.Panel _Picture2;
		private System.Windows.Forms.PictureBox _Picture1;
		private System.Windows.Forms.Label _lVersion;
		private System.Windows.Forms.Label _lBravero;
		private System.Windows.Forms.PictureBox _cIdioma01;
		private System.Windows.Forms.PictureBox _cIdioma02;
		private System.Windows.Forms.PictureBox _cIdioma03;
		private System.Windows.Forms.PictureBox _cIdioma04;
		private System.Windows.Forms.PictureBox _cIdioma05;
		private System.Windows.Forms.PictureBox _cIdioma06;
		private System.Windows.Forms.PictureBox _cIdioma07;
		private System.Windows.Forms.TabControl _SSTab1;
		private System.Windows.Forms.TabPage _SSTab1_TabPage0;
		private System.Windows.Forms.GroupBox _cFrame_0;
		private System.Windows.Forms.Label _lLabel_0;
		private System.Windows.Forms.TextBox _txtAddrIP;
		private System.Windows.Forms.CheckBox _chkBroadCast;
		private System.Windows.Forms.Button _cmdBuscar;
		private System.Windows.Forms.DataGridView _m_cFlexGrid1;
		private System.Windows.Forms.GroupBox _cFrame_3;
		private System.Windows.Forms.ComboBox _networkcards;
		private System.Windows.Forms.Button _autoconfig;
		private System.Windows.Forms.CheckBox _autofill;
		private System.Windows.Forms.GroupBox _cFrame_1;
		private System.Windows.Forms.Label _lLabel_1;
		private System.Windows.Forms.TextBox _eParDescrip;
		private System.Windows.Forms.Label _lLabel_2;
		private System.Windows.Forms.TextBox _eParNodeID;
		private System.Windows.Forms.RadioButton _opDinamicIP;
		private System.Windows.Forms.RadioButton _opStaticIP;
		private System.Windows.Forms.Label _lLabel_3;
		private System.Windows.Forms.TextBox _eParIPAddr;
		private System.Windows.Forms.Label _lLabel_4;
		private System.Windows.Forms.TextBox _eParNetMask;
		private System.Windows.Forms.Label _lLabel_5;
		private System.Windows.Forms.TextBox _eParGateWay;
		private System.Windows.Forms.GroupBox _cFrame_2;
		private System.Windows.Forms.Label _lLabel_6;
		private System.Windows.Forms.TextBox _eParRemHost;
		private System.Windows.Forms.Label _lLabel_7;
		private System.Windows.Forms.TextBox _eParRemKSP;
		private System.Windows.Forms.Label _lLabel_8;
		private System.Windows.Forms.TextBox _eParRemUDP;
		private System.Windows.Forms.Label _lLabel_9;
		private System.Windows.Forms.TextBox _eParRemTCP;
		private System.Windows.Forms.Label _lLabel_10;
		private System.Windows.Forms.TextBox _eParTOutTCP;
		private System.Windows.Forms.Label _lLabel_11;
		private System.Windows.Forms.TextBox _eParBackUpHost;
		private System.Windows.Forms.CheckBox _chkComAllHost;
		private System.Windows.Forms.Button _cmdAplica;
		private System.Windows.Forms.Button _cmdFactoryCFG;
		private System.Windows.Forms.Button _cmdSaveCFG;
		private System.Windows.Forms.Button _cmdLoadCFG;
		private System.Windows.Forms.CheckBox _chkCheckCfg;
		private System.Windows.Forms.Button _cmdCancel;
		private System.Windows.Forms.Label _txtStatus;
		private System.Windows.Forms.Label _lclasse;
		private System.Windows.Forms.Label _dllversion;
		private System.Windows.Forms.DataGridViewTextBoxColumn _ksp;
		private System.Windows.Forms.DataGridViewTextBoxColumn _ip;
		private System.Windows.Forms.DataGridViewTextBoxColumn _mac;
		private System.Windows.Forms.DataGridViewTextBoxColumn _DataGridViewTextBoxColumn1;
		private System.Windows.Forms.DataGridViewTextBoxColumn _DataGridViewTextBoxColumn2;
		private System.Windows.Forms.DataGridViewTextBoxColumn _DataGridViewTextBoxColumn3;
		private System.Windows.Forms.Timer _Timer1;
		private KNet.SLK _m_oSLK;
	}
}
