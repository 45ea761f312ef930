/*
 * Finds terminals on the network through a KNet.SLK object and sends them a network configuration,
 * all from one Windows Forms window. On load it reads one message file per language from the
 * program folder and opens the SLK port. It then starts a timer whose ticks send searches, either
 * to the broadcast address or to a typed address. Each AnsSearch reply fills or updates one grid
 * row per MAC. Clicking a row copies that terminal's settings into the edit fields, where they can
 * be changed, reset to factory values, saved to or loaded from a name=value text file, or proposed
 * by autoconfig from a chosen adapter. Apply checks the mask and node id, disables the buttons and
 * calls Configure, and the buttons come back on when AnsConfigure or NodeTimeOut arrives.
 */
using System;
using System.Windows.Forms;
using System.Net;
using KNet;
using System.Reflection;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
namespace KSearch
{
		public partial class frmKSearch : System.Windows.Forms.Form
	{
		#region "variables generales"

		/// <summary>
		/// Per-adapter record that IniAdapters fills, one element per network interface; the
		/// adapter combo box shows the sName of each record.
		/// </summary>
		public struct pInfoNet
		{
			public string sName;
			public string sAddress;
			public string sMask;
			public string sGateWay;
		}
		#endregion

		#region "Controles"

		/// <summary>
		/// The control properties that carry a handler all follow this setter pattern: they detach
		/// the handler from the old control and attach it to the new one. The handler therefore
		/// follows whichever control the designer code assigns. The Synchronized attribute makes
		/// each setter lock on the form instance.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox cIdioma07
		{
			get
			{
				return _cIdioma07;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma07_Click;
				if (_cIdioma07 != null)
				{
					_cIdioma07.Click -= eventHandler;
				}

				_cIdioma07 = value;
				if (_cIdioma07 != null)
				{
					_cIdioma07.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox cIdioma06
		{
			get
			{
				return _cIdioma06;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma06_Click;
				if (_cIdioma06 != null)
				{
					_cIdioma06.Click -= eventHandler;
				}

				_cIdioma06 = value;
				if (_cIdioma06 != null)
				{
					_cIdioma06.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox cIdioma05
		{
			get
			{
				return _cIdioma05;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma05_Click;
				if (_cIdioma05 != null)
				{
					_cIdioma05.Click -= eventHandler;
				}

				_cIdioma05 = value;
				if (_cIdioma05 != null)
				{
					_cIdioma05.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox cIdioma04
		{
			get
			{
				return _cIdioma04;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma04_Click;
				if (_cIdioma04 != null)
				{
					_cIdioma04.Click -= eventHandler;
				}

				_cIdioma04 = value;
				if (_cIdioma04 != null)
				{
					_cIdioma04.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox cIdioma03
		{
			get
			{
				return _cIdioma03;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma03_Click;
				if (_cIdioma03 != null)
				{
					_cIdioma03.Click -= eventHandler;
				}

				_cIdioma03 = value;
				if (_cIdioma03 != null)
				{
					_cIdioma03.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox cIdioma02
		{
			get
			{
				return _cIdioma02;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma02_Click;
				if (_cIdioma02 != null)
				{
					_cIdioma02.Click -= eventHandler;
				}

				_cIdioma02 = value;
				if (_cIdioma02 != null)
				{
					_cIdioma02.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox cIdioma01
		{
			get
			{
				return _cIdioma01;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cIdioma01_Click;
				if (_cIdioma01 != null)
				{
					_cIdioma01.Click -= eventHandler;
				}

				_cIdioma01 = value;
				if (_cIdioma01 != null)
				{
					_cIdioma01.Click += eventHandler;
				}
			}
		}
		/// <summary>
		/// Properties with no handler only store the control; their setters keep the same lock as
		/// the others.
		/// </summary>
		internal virtual System.Windows.Forms.CheckBox autofill
		{
			get
			{
				return _autofill;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_autofill = value;
			}
		}

		internal virtual System.Windows.Forms.Label lclasse
		{
			get
			{
				return _lclasse;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lclasse = value;
			}
		}
		/// <summary>
		/// Wiring CellClick here is what lets a click on a result row copy that terminal's stored
		/// configuration into the edit fields.
		/// </summary>
		internal virtual System.Windows.Forms.DataGridView m_cFlexGrid1
		{
			get
			{
				return _m_cFlexGrid1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				DataGridViewCellEventHandler eventHandler = cFlexGrid1_CellClick;
				if (_m_cFlexGrid1 != null)
				{
					_m_cFlexGrid1.CellClick -= eventHandler;
				}

				_m_cFlexGrid1 = value;
				if (_m_cFlexGrid1 != null)
				{
					_m_cFlexGrid1.CellClick += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label dllversion
		{
			get
			{
				return _dllversion;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_dllversion = value;
			}
		}
		public virtual System.Windows.Forms.TabControl SSTab1
		{
			get
			{
				return _SSTab1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SSTab1 = value;
			}
		}
		public virtual System.Windows.Forms.TabPage SSTab1_TabPage0
		{
			get
			{
				return _SSTab1_TabPage0;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SSTab1_TabPage0 = value;
			}
		}
		public virtual System.Windows.Forms.GroupBox cFrame_1
		{
			get
			{
				return _cFrame_1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cFrame_1 = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParBackUpHost
		{
			get
			{
				return _eParBackUpHost;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParBackUpHost = value;
			}
		}
		public virtual System.Windows.Forms.GroupBox cFrame_2
		{
			get
			{
				return _cFrame_2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cFrame_2 = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParTOutTCP
		{
			get
			{
				return _eParTOutTCP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParTOutTCP = value;
			}
		}
		public virtual System.Windows.Forms.CheckBox chkComAllHost
		{
			get
			{
				return _chkComAllHost;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkComAllHost = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_11
		{
			get
			{
				return _lLabel_11;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_11 = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParRemTCP
		{
			get
			{
				return _eParRemTCP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParRemTCP = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParRemUDP
		{
			get
			{
				return _eParRemUDP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParRemUDP = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParRemHost
		{
			get
			{
				return _eParRemHost;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParRemHost = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParRemKSP
		{
			get
			{
				return _eParRemKSP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParRemKSP = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_7
		{
			get
			{
				return _lLabel_7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_7 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_9
		{
			get
			{
				return _lLabel_9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_9 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_8
		{
			get
			{
				return _lLabel_8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_8 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_6
		{
			get
			{
				return _lLabel_6;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_6 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_10
		{
			get
			{
				return _lLabel_10;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_10 = value;
			}
		}
		public virtual System.Windows.Forms.GroupBox cFrame_0
		{
			get
			{
				return _cFrame_0;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cFrame_0 = value;
			}
		}
		public virtual System.Windows.Forms.GroupBox cFrame_3
		{
			get
			{
				return _cFrame_3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cFrame_3 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox networkcards
		{
			get
			{
				return _networkcards;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_networkcards = value;
			}
		}
		internal virtual System.Windows.Forms.Button autoconfig
		{
			get
			{
				return _autoconfig;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = autoconfig_Click;
				if (_autoconfig != null)
				{
					_autoconfig.Click -= eventHandler;
				}

				_autoconfig = value;
				if (_autoconfig != null)
				{
					_autoconfig.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.TextBox eParDescrip
		{
			get
			{
				return _eParDescrip;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParDescrip = value;
			}
		}
		public virtual System.Windows.Forms.RadioButton opDinamicIP
		{
			get
			{
				return _opDinamicIP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_opDinamicIP = value;
			}
		}
		public virtual System.Windows.Forms.RadioButton opStaticIP
		{
			get
			{
				return _opStaticIP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_opStaticIP = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParNodeID
		{
			get
			{
				return _eParNodeID;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParNodeID = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParGateWay
		{
			get
			{
				return _eParGateWay;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParGateWay = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParNetMask
		{
			get
			{
				return _eParNetMask;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParNetMask = value;
			}
		}
		public virtual System.Windows.Forms.TextBox eParIPAddr
		{
			get
			{
				return _eParIPAddr;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_eParIPAddr = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_5
		{
			get
			{
				return _lLabel_5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_5 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_4
		{
			get
			{
				return _lLabel_4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_4 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_3
		{
			get
			{
				return _lLabel_3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_3 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_2
		{
			get
			{
				return _lLabel_2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_2 = value;
			}
		}
		public virtual System.Windows.Forms.Label lLabel_1
		{
			get
			{
				return _lLabel_1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_1 = value;
			}
		}
		public virtual System.Windows.Forms.Button cmdSaveCFG
		{
			get
			{
				return _cmdSaveCFG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cmdSaveCFG_Click;
				if (_cmdSaveCFG != null)
				{
					_cmdSaveCFG.Click -= eventHandler;
				}

				_cmdSaveCFG = value;
				if (_cmdSaveCFG != null)
				{
					_cmdSaveCFG.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.Button cmdLoadCFG
		{
			get
			{
				return _cmdLoadCFG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cmdLoadCFG_Click;
				if (_cmdLoadCFG != null)
				{
					_cmdLoadCFG.Click -= eventHandler;
				}

				_cmdLoadCFG = value;
				if (_cmdLoadCFG != null)
				{
					_cmdLoadCFG.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.Button cmdFactoryCFG
		{
			get
			{
				return _cmdFactoryCFG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cmdFactoryCFG_Click;
				if (_cmdFactoryCFG != null)
				{
					_cmdFactoryCFG.Click -= eventHandler;
				}

				_cmdFactoryCFG = value;
				if (_cmdFactoryCFG != null)
				{
					_cmdFactoryCFG.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.Button cmdAplica
		{
			get
			{
				return _cmdAplica;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cmdAplica_Click;
				if (_cmdAplica != null)
				{
					_cmdAplica.Click -= eventHandler;
				}

				_cmdAplica = value;
				if (_cmdAplica != null)
				{
					_cmdAplica.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.CheckBox chkCheckCfg
		{
			get
			{
				return _chkCheckCfg;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkCheckCfg = value;
			}
		}
		public virtual System.Windows.Forms.Label txtStatus
		{
			get
			{
				return _txtStatus;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtStatus = value;
			}
		}

		public virtual System.Windows.Forms.Label lVersion
		{
			get
			{
				return _lVersion;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lVersion = value;
			}
		}

		public virtual System.Windows.Forms.Button cmdCancel
		{
			get
			{
				return _cmdCancel;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cmdCancel_Click;
				if (_cmdCancel != null)
				{
					_cmdCancel.Click -= eventHandler;
				}

				_cmdCancel = value;
				if (_cmdCancel != null)
				{
					_cmdCancel.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.Button cmdBuscar
		{
			get
			{
				return _cmdBuscar;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cmdBuscar_Click;
				if (_cmdBuscar != null)
				{
					_cmdBuscar.Click -= eventHandler;
				}

				_cmdBuscar = value;
				if (_cmdBuscar != null)
				{
					_cmdBuscar.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.CheckBox chkBroadCast
		{
			get
			{
				return _chkBroadCast;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkBroadCast = value;
			}
		}
		public virtual System.Windows.Forms.Panel Picture2
		{
			get
			{
				return _Picture2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Picture2 = value;
			}
		}
		public virtual System.Windows.Forms.PictureBox Picture1
		{
			get
			{
				return _Picture1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Picture1 = value;
			}
		}
		public virtual System.Windows.Forms.Label lBravero
		{
			get
			{
				return _lBravero;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = lBravero_Click;
				if (_lBravero != null)
				{
					_lBravero.Click -= eventHandler;
				}

				_lBravero = value;
				if (_lBravero != null)
				{
					_lBravero.Click += eventHandler;
				}
			}
		}

		public virtual System.Windows.Forms.Label lLabel_0
		{
			get
			{
				return _lLabel_0;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lLabel_0 = value;
			}
		}
		/// <summary>
		/// Tick drives the search cycle; cmdBuscar_Click and the load event restart the timer by
		/// enabling it.
		/// </summary>
		internal virtual System.Windows.Forms.Timer Timer1
		{
			get
			{
				return _Timer1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = Timer1_Tick;
				if (_Timer1 != null)
				{
					_Timer1.Tick -= eventHandler;
				}

				_Timer1 = value;
				if (_Timer1 != null)
				{
					_Timer1.Tick += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn1
		{
			get
			{
				return _DataGridViewTextBoxColumn1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_DataGridViewTextBoxColumn1 = value;
			}
		}

		internal virtual System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn2
		{
			get
			{
				return _DataGridViewTextBoxColumn2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_DataGridViewTextBoxColumn2 = value;
			}
		}

		internal virtual System.Windows.Forms.DataGridViewTextBoxColumn ksp
		{
			get
			{
				return _ksp;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ksp = value;
			}
		}

		internal virtual System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn3
		{
			get
			{
				return _DataGridViewTextBoxColumn3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_DataGridViewTextBoxColumn3 = value;
			}
		}

		internal virtual System.Windows.Forms.DataGridViewTextBoxColumn ip
		{
			get
			{
				return _ip;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ip = value;
			}
		}

		internal virtual System.Windows.Forms.DataGridViewTextBoxColumn mac
		{
			get
			{
				return _mac;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mac = value;
			}
		}
		public virtual System.Windows.Forms.TextBox txtAddrIP
		{
			get
			{
				return _txtAddrIP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddrIP = value;
			}
		}
		/// <summary>
		/// The three SLK replies reach the form through these handlers. Assigning null, as
		/// FormClosed does, detaches all three so no reply reaches a closed form.
		/// </summary>
		public virtual KNet.SLK m_oSLK
		{
			get
			{
				return _m_oSLK;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				SLK.NodeTimeOutEventHandler NodeTimeOutEventHandler = m_oSLK_NodeTimeOut;
				SLK.AnsConfigureEventHandler AnsConfigureEventHandler = m_oSLK_AnsConfigure;
				SLK.AnsSearchEventHandler AnsSearchEventHandler = m_oSLK_AnsSearch;
				if (_m_oSLK != null)
				{
					_m_oSLK.NodeTimeOut -= NodeTimeOutEventHandler;
					_m_oSLK.AnsConfigure -= AnsConfigureEventHandler;
					_m_oSLK.AnsSearch -= AnsSearchEventHandler;
				}

				_m_oSLK = value;
				if (_m_oSLK != null)
				{
					_m_oSLK.NodeTimeOut += NodeTimeOutEventHandler;
					_m_oSLK.AnsConfigure += AnsConfigureEventHandler;
					_m_oSLK.AnsSearch += AnsSearchEventHandler;
				}
			}
		}
		#endregion

		#region  Eventos propios de los form.

		/// <summary>
		/// Se inicia el formulario colocamos en la mitad de la pantalla y cargamos los datos iniciales.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void frmKSearch_Load(System.Object sender, System.EventArgs e)
		{
			//posicionamos al form en el centro de la pantalla			
			Left = (int)System.Math.Round((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Width) / (double)2);
			// Centres the form on the primary screen's working area. For example, a working area
			// 1920 wide and a form 800 wide give Left = (1920 - 800) / 2 = 560.
			Top = (int)System.Math.Round((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Height) / (double)2);

			// Shows the SLK version string with the text "VER" removed by the Visual Basic Replace
			// function.
			lclasse.Text = "SLK - ver." + Strings.Replace(m_oSLK.GetVersion().ToString(), "VER", "");
			// The version of the KNet.dll that the program has loaded, wherever it was started from.
			dllversion.Text = "KNet.dll - ver. " + typeof(SLK).Assembly.GetName().Version.ToString();

			//¿El puerto esta abierto?
			m_bOpenCom = false;

			//Limpiamos la configuracion del equipo
			ClearCfgEquip();

			// The command buttons stay disabled while the form loads and are enabled again at the
			// end of this method.
			bool bEnable = false;
			SetEnableButton(ref bEnable);

			//variable que indica el numero de busquedas (lo usamos para detener o no el timer)
			m_iTOBuscar = 0;

			//Iniciamos el timer para hacer las busquedas
			Timer1.Interval = 100;
			// A Windows Forms timer ticks on the UI thread, so its first tick at 100 ms runs only
			// after this method returns. By then ExeOpenPort has already set m_bOpenCom.
			Timer1.Enabled = true;

			txtAddrIP.Text = BROADCAST;
			// A command-line argument, when given, replaces the broadcast address as the search
			// target. The null check treats a missing argument like an empty one.
			if ((Interaction.Command() ?? "") != (""))
			{
				txtAddrIP.Text = Interaction.Command();
			}

			// The tooltip must exist before IniMis runs, because IniMis sets a tooltip on each
			// language flag.
			m_oToolTip = new System.Windows.Forms.ToolTip();

			// LoadMis has to fill the message table before IniMis and ExeOpenPort run, since both
			// of them read texts through GetMis.
			LoadMis();
			IniMis();
			cmdClear_Click();

			ExeOpenPort();
			// Only when the port opened is the grid cleared again and the adapter list reloaded.
			if (m_bOpenCom)
			{
				cmdClear_Click();
			}

			bEnable = true;
			SetEnableButton(ref bEnable);
		}

		private void frmKSearch_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
		{
			m_oToolTip = null;
			//cerramos el puerto
			m_oSLK.ClosePort();
			m_oSLK = null;
		}
		#endregion

		#region "Lectura de parametros de configuracion de red"
		/// <summary>
		/// Indicamos los datos de configuracion de respetito a los
		/// adpatadores disponibles de la tarjeta de red.
		/// </summary>
		/// <remarks></remarks>
		public void IniAdapters()
		{
			int i = 0;
			pInfoNet[] myNetCfg;
			// The combo items are added in the order GetAllNetworkInterfaces returns them.
			// autoconfig_Click relies on this, because it uses the selected index directly on a
			// fresh call to the same method.
			System.Net.NetworkInformation.NetworkInterface[] @interface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces();
			myNetCfg = new pInfoNet[@interface.Length];
			System.Net.NetworkInformation.IPInterfaceProperties properties = null;
			networkcards.Items.Clear();
			// Clearing the adapter list also resets the count of terminals found.
			iNumEquip = 0;

			foreach (var adapter in @interface)
			{
				properties = adapter.GetIPProperties();
				myNetCfg[i].sName = adapter.Description;
				myNetCfg[i].sAddress = properties.DnsAddresses.ToString();
				myNetCfg[i].sMask = properties.UnicastAddresses.ToString();
				myNetCfg[i].sGateWay = properties.GatewayAddresses.ToString();
				// Item i of the combo box is interface i of the array, since nothing is skipped in
				// this loop.
				networkcards.Items.Add(myNetCfg[i].sName);
				i += 1;
			}

		}

		/// <summary>
		/// Obtenemos las direcciones IP del equipo
		/// </summary>
		/// <remarks></remarks>
		public bool GetIPAddress()
		{
			string stringBuilder = "";
			int i = 0;
			int j;
			System.Net.IPAddress[] ipAddress;
			System.Net.IPHostEntry ipHostInfo;

			object hostName = System.Net.Dns.GetHostName();

			stringBuilder = "";
			Type argipAddress = typeof(System.Net.Dns);
			// Late-bound call to Dns.GetHostEntry with the local host name; its AddressList gives
			// every address the host name resolves to.
			ipHostInfo = (IPHostEntry)Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, argipAddress, "GetHostEntry", new object[] { hostName }, null, null, null);

			ipAddress = ipHostInfo.AddressList;
			i = 0;

			var loopTo = ipAddress.GetUpperBound(0);
			for (j = 0; j <= loopTo; j++)
			{
				stringBuilder = stringBuilder + ipAddress[j].ToString();
				// Writes address j into slot j. When a call finds fewer addresses than an earlier
				// one, the slots beyond the current count keep their old values.
				laninterfaces[j] = stringBuilder;
				stringBuilder = "";
			}

			return true;
		}

		/// <summary>
		/// Indicamos las puertas de enlace de nuestros adaptadores de red
		/// </summary>
		/// <remarks></remarks>
		private bool gatewaydefault()
		{
			System.Net.NetworkInformation.NetworkInterface[] @interface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces();

			System.Net.NetworkInformation.IPInterfaceProperties properties = null;
			System.Net.NetworkInformation.GatewayIPAddressInformationCollection gateways = null;

			foreach (var adapter in @interface)
			{
				properties = adapter.GetIPProperties();
				gateways = properties.GatewayAddresses;
				int i = 0;
				foreach (var gateway in gateways)
				{
					langateways[i] = gateway.Address.ToString();
					i += 1;
				}

			}
			return true;
		}

		/// <summary>
		/// Comprobacion de la mascara de red.
		/// </summary>
		/// <param name="bMask"></param>
		/// <returns></returns>
		/// <remarks></remarks>
		private byte CheckNetMask(byte[] bMask)
		{
			byte bRet;
			int i = 0;
			bRet = 0;

			//comprobamos que las direcciones con 255 están bien
			while (i < 4 && bMask[i] == 255)
				i += 1;

			if (i < 4 && (!(bMask[i] == 254) & !(bMask[i] == 252) & !(bMask[i] == 248) & !(bMask[i] == 240) & !(bMask[i] == 224) & !(bMask[i] == 192) & !(bMask[i] == 128) & !(bMask[i] == 0)))
			{
				//Error sintaxis del octeto de red 
				bRet = 1;
			}
			else
			{
				i += 1;
				while (i < 4 && bMask[i] == 0)
					i += 1;

				if (i < 4)
				{
					bRet = 2;
				}

			}
			// Returns 0 for a valid mask, 1 for a bad boundary octet and 2 for non-zero bits after
			// the boundary. An all-255 mask reaches i = 4, skips the octet test and returns 0.
			return bRet;
		}

		#region "Miembros de la busqueda y configuracion de terminales"

		// Idiomas: un fichero de mensajes MisI0N.dat y su bandera MisI0N.bmp por idioma, junto al exe
		private const int MAX_IDIOMA = 7;
		// Busquedas que lanza el timer antes de dar por terminada la busqueda (time-out)
		private const int MAX_BUSCAR = 3;
		/// <summary>
		/// Search target used when chkBroadCast is checked, and the default content of txtAddrIP.
		/// </summary>
		private const string BROADCAST = "255.255.255.255";

		/// <summary>
		/// One row per loaded language and one column per message number. Column 0 stays unused,
		/// because message numbering starts at 1.
		/// </summary>
		private string[,] m_sMisApli = new string[MAX_IDIOMA, 800];
		/// <summary>
		/// One-based slot of the current language, so the messages come from row m_iNumIdioma - 1.
		/// </summary>
		private int m_iNumIdioma = 1;
		private bool m_bOpenCom;
		/// <summary>
		/// Counts the searches sent in the current cycle; the timer stops once it reaches
		/// MAX_BUSCAR.
		/// </summary>
		private int m_iTOBuscar;
		private System.Windows.Forms.ToolTip m_oToolTip;
		/// <summary>
		/// Number of distinct MACs added to the grid in the current search.
		/// </summary>
		private int iNumEquip;
		// MAC del terminal elegido en la rejilla, al que se envia la configuracion
		private string m_sMAC = "";
		/// <summary>
		/// Local host addresses filled by GetIPAddress; autoconfig never proposes any of them.
		/// </summary>
		private string[] laninterfaces = new string[256];
		private string[] langateways = new string[256];

		public frmKSearch()
		{
			InitializeComponent();
			// Assigning through the property wires the three SLK events before the load event
			// first uses the object.
			m_oSLK = new KNet.SLK();
		}

		private void LoadMis()
		{
			string xSourcePath = AppDomain.CurrentDomain.BaseDirectory;
			int iNumIdioma = 0;
			System.Windows.Forms.PictureBox[] cFlags = Flags();

			// Files are tried from 7 down to 1 and the languages found are packed into slots from
			// 0 upward. For example, if only MisI02 and MisI05 exist, MisI05 fills slot 0 and flag
			// 1, and MisI02 fills slot 1 and flag 2.
			for (int iCount = MAX_IDIOMA; iCount >= 1; iCount--)
			{
				string strIni = System.IO.Path.Combine(xSourcePath, "MisI0" + iCount + ".dat");
				string strBmp = System.IO.Path.Combine(xSourcePath, "MisI0" + iCount + ".bmp");
				// Un idioma se carga solo si estan su .dat y su .bmp
				if (!System.IO.File.Exists(strIni) || !System.IO.File.Exists(strBmp))
				{
					continue;
				}

				using (System.IO.StreamReader oFile = new System.IO.StreamReader(strIni))
				{
					// Mensajes numerados desde 1, como mucho 799; una linea acabada en "~" sigue en la siguiente
					int iNumLin = 1;
					string sInData;
					while (iNumLin < 800 && (sInData = oFile.ReadLine()) != null)
					{
						// A line ending in "~" has the next line appended, and every "~" then
						// becomes a line break. For example, "Hola~" followed by "mundo" gives
						// "Hola", a line break, then "mundo".
						while (sInData.EndsWith("~") && !oFile.EndOfStream)
						{
							sInData = sInData + oFile.ReadLine();
						}
						m_sMisApli[iNumIdioma, iNumLin] = sInData.Replace("~", "\r\n");
						iNumLin += 1;
					}
				}
				// The flag at index iNumIdioma shows the bitmap of the language stored in the same
				// slot, so flag N always matches slot N-1.
				cFlags[iNumIdioma].Image = new System.Drawing.Bitmap(strBmp);
				iNumIdioma += 1;
			}

			m_iNumIdioma = 1;
			// El idioma que coincide con la cultura del usuario (mensaje 2, p. ej. "es"); si no, el primero
			string strCulture = System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName;
			// Searches from the last loaded slot down, and the first match wins. With no match, or
			// with no language loaded at all, slot 1 stays selected.
			for (int i = iNumIdioma; i >= 1; i--)
			{
				if (m_sMisApli[i - 1, 2] == strCulture)
				{
					m_iNumIdioma = i;
					break;
				}
			}
		}

		private string GetMis(int iNumMis)
		{
			// Message numbers that were never loaded give an empty string instead of null.
			return m_sMisApli[m_iNumIdioma - 1, iNumMis] ?? "";
		}

		private void IniMis()
		{
			System.Windows.Forms.PictureBox[] cFlags = Flags();
			for (int i = 0; i < MAX_IDIOMA; i++)
			{
				// Message 1 of each slot becomes the tooltip of the matching flag; empty slots
				// give a null tooltip.
				m_oToolTip.SetToolTip(cFlags[i], m_sMisApli[i, 1]);
			}

			Text = GetMis(3);
			SSTab1_TabPage0.Text = GetMis(4);
			cFrame_0.Text = GetMis(5);
			cFrame_1.Text = GetMis(6);
			cFrame_2.Text = GetMis(7);
			cFrame_3.Text = GetMis(8);
			System.Windows.Forms.Control[] cTexts = { lLabel_0, lLabel_1, lLabel_2, lLabel_3, lLabel_4, lLabel_5, lLabel_6, lLabel_7, lLabel_8, lLabel_9, lLabel_10, lLabel_11,
				opDinamicIP, opStaticIP, chkComAllHost, chkCheckCfg, chkBroadCast, autofill, autoconfig, cmdBuscar, cmdAplica, cmdFactoryCFG, cmdSaveCFG, cmdLoadCFG, cmdCancel };
			for (int i = 0; i < cTexts.Length; i++)
			{
				// The 25 controls take messages 9 through 33 in array order, so changing this
				// array means renumbering the message files too.
				cTexts[i].Text = GetMis(9 + i);
			}
			System.Windows.Forms.DataGridViewColumn[] cCols = { ksp, ip, mac, DataGridViewTextBoxColumn1, DataGridViewTextBoxColumn2, DataGridViewTextBoxColumn3 };
			for (int i = 0; i < cCols.Length; i++)
			{
				// The six grid column headers take messages 34 through 39.
				cCols[i].HeaderText = GetMis(34 + i);
			}
			// Message 57 is followed by the program assembly's version; message 58 labels the
			// clickable version label.
			lVersion.Text = GetMis(57) + " " + typeof(frmKSearch).Assembly.GetName().Version;
			lBravero.Text = GetMis(58);
		}

		private void SelectIdioma(int iNum)
		{
			int iOld = m_iNumIdioma;
			m_iNumIdioma = iNum;
			// Sin fichero para ese idioma se queda el actual
			if (GetMis(1) == "")
			{
				m_iNumIdioma = iOld;
			}
			IniMis();
		}

		private void cIdioma01_Click(object sender, EventArgs e) { SelectIdioma(1); }
		private void cIdioma02_Click(object sender, EventArgs e) { SelectIdioma(2); }
		private void cIdioma03_Click(object sender, EventArgs e) { SelectIdioma(3); }
		private void cIdioma04_Click(object sender, EventArgs e) { SelectIdioma(4); }
		private void cIdioma05_Click(object sender, EventArgs e) { SelectIdioma(5); }
		private void cIdioma06_Click(object sender, EventArgs e) { SelectIdioma(6); }
		private void cIdioma07_Click(object sender, EventArgs e) { SelectIdioma(7); }

		// Banderas de los idiomas 1 a MAX_IDIOMA
		private System.Windows.Forms.PictureBox[] Flags()
		{
			// The position in this array is the slot number minus one, which LoadMis, IniMis and
			// the click handlers all depend on.
			return new System.Windows.Forms.PictureBox[] { cIdioma01, cIdioma02, cIdioma03, cIdioma04, cIdioma05, cIdioma06, cIdioma07 };
		}

		private System.Windows.Forms.TextBox[] CfgFields()
		{
			// This order is shared with the Tag array that m_oSLK_AnsSearch builds and
			// cFlexGrid1_CellClick reads (items 0 to 10). The control names are also the keys of
			// the save file.
			return new System.Windows.Forms.TextBox[] { eParDescrip, eParNodeID, eParIPAddr, eParNetMask, eParGateWay, eParRemHost, eParRemKSP, eParRemUDP, eParRemTCP, eParTOutTCP, eParBackUpHost };
		}

		private void ClearCfgEquip()
		{
			foreach (System.Windows.Forms.TextBox oField in CfgFields())
			{
				oField.Text = "";
			}
			opDinamicIP.Checked = false;
			opStaticIP.Checked = false;
			chkComAllHost.Checked = false;
			// With the MAC cleared, Apply refuses to send until a grid row is clicked again.
			m_sMAC = "";
		}

		/// <summary>
		/// Disables the buttons that start a search or a configuration while a request is pending;
		/// the SLK reply handlers enable them again.
		/// </summary>
		private void SetEnableButton(ref bool bEnable)
		{
			cmdBuscar.Enabled = bEnable;
			cmdAplica.Enabled = bEnable;
			cmdFactoryCFG.Enabled = bEnable;
			cmdSaveCFG.Enabled = bEnable;
			cmdLoadCFG.Enabled = bEnable;
			autoconfig.Enabled = bEnable;
		}

		/// <summary>
		/// Empties the result grid and the edit fields, then rebuilds the adapter list.
		/// </summary>
		private void cmdClear_Click()
		{
			m_cFlexGrid1.Rows.Clear();
			ClearCfgEquip();
			IniAdapters();
		}

		private void ExeOpenPort()
		{
			// A return value of 0 from OpenPort counts as open; the status shows message 40 when
			// the port opened and message 41 when it did not.
			m_bOpenCom = m_oSLK.OpenPort() == 0;
			txtStatus.Text = m_bOpenCom ? GetMis(40) : GetMis(41);
		}

		/// <summary>
		/// Propone para el terminal una IP libre en la red del adaptador elegido, con su mascara
		/// y la puerta de enlace por defecto del equipo.
		/// </summary>
		private void autoconfig_Click(object sender, EventArgs e)
		{
			// Without a selected adapter there is no network to propose an address in, so message
			// 52 is shown.
			if (networkcards.SelectedIndex < 0)
			{
				txtStatus.Text = GetMis(52);
				return;
			}
			// The index is valid only if the interface order matches the order IniAdapters used to
			// fill the combo box.
			System.Net.NetworkInformation.NetworkInterface adapter = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()[networkcards.SelectedIndex];
			// Refreshes laninterfaces so the host's current addresses are excluded.
			GetIPAddress();
			foreach (System.Net.NetworkInformation.UnicastIPAddressInformation oAddr in adapter.GetIPProperties().UnicastAddresses)
			{
				// Only IPv4 addresses are considered. The method returns after the first one, so
				// an adapter without IPv4 leaves the fields unchanged.
				if (oAddr.Address.AddressFamily != System.Net.Sockets.AddressFamily.InterNetwork)
				{
					continue;
				}
				// No se propone una IP del equipo ni de un terminal encontrado
				System.Collections.Generic.List<string> lUsed = new System.Collections.Generic.List<string>(laninterfaces);
				lUsed.Add(oAddr.Address.ToString());
				foreach (DataGridViewRow oRow in m_cFlexGrid1.Rows)
				{
					lUsed.Add(Convert.ToString(oRow.Cells[ip.Index].Value));
				}
				byte[] bAddr = oAddr.Address.GetAddressBytes();
				// The last octet steps through 1 to 254 and wraps around, and n stops the search
				// after 254 tries even when every address is taken. For example, .10 gives .11,
				// while .254 gives 254 % 254 + 1 = 1.
				int n = 0;
				do
				{
					bAddr[3] = (byte)(bAddr[3] % 254 + 1);
				} while (lUsed.Contains(new IPAddress(bAddr).ToString()) && ++n < 254);

				opStaticIP.Checked = true;
				eParIPAddr.Text = new IPAddress(bAddr).ToString();
				// The proposed mask is the adapter's own IPv4 mask, and the first three octets
				// come from its address.
				eParNetMask.Text = oAddr.IPv4Mask.ToString();
				// The gateway proposed is the chosen adapter's own IPv4 gateway, if it has one.
				eParGateWay.Text = "";
				foreach (System.Net.NetworkInformation.GatewayIPAddressInformation oGate in adapter.GetIPProperties().GatewayAddresses)
				{
					if (oGate.Address.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
					{
						eParGateWay.Text = oGate.Address.ToString();
						break;
					}
				}
				return;
			}
		}

		private void cmdBuscar_Click(object sender, EventArgs e)
		{
			// A new search empties the grid and the counters, then lets the timer run a fresh
			// cycle.
			m_cFlexGrid1.Rows.Clear();
			iNumEquip = 0;
			m_iTOBuscar = 0;
			Timer1.Enabled = true;
		}

		/// <summary>
		/// Cada tick lanza una busqueda, hasta MAX_BUSCAR; el tick siguiente la da por terminada.
		/// </summary>
		private void Timer1_Tick(object sender, EventArgs e)
		{
			// At 100 ms intervals, ticks 1 to 3 each send one search and tick 4 stops the timer.
			// Replies are collected for about 300 ms after the first search.
			if (m_bOpenCom && m_iTOBuscar < MAX_BUSCAR)
			{
				m_iTOBuscar += 1;
				// The broadcast option overrides the typed address.
				m_oSLK.Search(chkBroadCast.Checked ? BROADCAST : txtAddrIP.Text.Trim());
				txtStatus.Text = GetMis(42);
				return;
			}
			// This branch is also reached at once when the port is closed, leaving message 41 in
			// the status.
			Timer1.Enabled = false;
			if (m_bOpenCom)
			{
				// Shows message 43 with the number of terminals found, or message 44 when none
				// replied.
				txtStatus.Text = iNumEquip > 0 ? GetMis(43) + " " + iNumEquip : GetMis(44);
			}
		}

		private void m_oSLK_AnsSearch(string MAC, string IPAddr, byte NodeId, string Descrip, byte DHCP, string NetMask, string GateWay, string RemHost, int RemKSP, int RemUDP, int RemTCP, int TOutTCP, string BackUpHost, byte ComAllHost)
		{
			// Un terminal que responde a varias busquedas ocupa una sola fila
			DataGridViewRow oRow = null;
			// Rows are matched by MAC. The loop does not break, so the last matching row is the
			// one updated.
			foreach (DataGridViewRow oFound in m_cFlexGrid1.Rows)
			{
				if (Convert.ToString(oFound.Cells[mac.Index].Value) == MAC)
				{
					oRow = oFound;
				}
			}
			if (oRow == null)
			{
				// Only a MAC not seen before adds a row and raises the count, so repeated replies
				// to the three searches are counted once.
				oRow = m_cFlexGrid1.Rows[m_cFlexGrid1.Rows.Add()];
				iNumEquip += 1;
			}
			oRow.SetValues(NodeId, IPAddr, MAC, Descrip, NetMask, GateWay);
			// Items 0 to 10 follow the order of CfgFields, item 11 holds the DHCP flag and item 12
			// holds the ComAllHost flag; cFlexGrid1_CellClick reads them by these positions.
			oRow.Tag = new string[] { Descrip, NodeId.ToString(), IPAddr, NetMask, GateWay, RemHost, RemKSP.ToString(), RemUDP.ToString(), RemTCP.ToString(), TOutTCP.ToString(), BackUpHost, DHCP.ToString(), ComAllHost.ToString() };
		}

		private void cFlexGrid1_CellClick(object sender, DataGridViewCellEventArgs e)
		{
			// A negative row index means the header was clicked.
			if (e.RowIndex < 0)
			{
				return;
			}
			DataGridViewRow oRow = m_cFlexGrid1.Rows[e.RowIndex];
			string[] sCfg = (string[])oRow.Tag;
			System.Windows.Forms.TextBox[] oFields = CfgFields();
			for (int i = 0; i < oFields.Length; i++)
			{
				oFields[i].Text = sCfg[i];
			}
			// A DHCP value of "1" selects the dynamic option and any other value selects static; a
			// ComAllHost value of "1" ticks its box.
			opDinamicIP.Checked = sCfg[11] == "1";
			opStaticIP.Checked = !opDinamicIP.Checked;
			chkComAllHost.Checked = sCfg[12] == "1";
			m_sMAC = Convert.ToString(oRow.Cells[mac.Index].Value);
			// With autofill checked, the address fields are overwritten right away with a free
			// address proposed on the chosen adapter.
			if (autofill.Checked)
			{
				autoconfig_Click(autoconfig, EventArgs.Empty);
			}
		}

		private void cmdAplica_Click(object sender, EventArgs e)
		{
			// Message 45 is shown when no terminal has been picked from the grid.
			if (m_sMAC == "")
			{
				txtStatus.Text = GetMis(45);
				return;
			}
			string[] sMask = eParNetMask.Text.Trim().Split('.');
			byte[] bMask = new byte[4];
			// The check code is 1 when the mask does not have exactly four parts or a part is not
			// a byte (0 to 255); CheckNetMask then can return 1 or 2.
			byte bCheck = (byte)(sMask.Length == 4 ? 0 : 1);
			for (int i = 0; i < 4 && bCheck == 0; i++)
			{
				if (!byte.TryParse(sMask[i], out bMask[i]))
				{
					bCheck = 1;
				}
			}
			if (bCheck == 0)
			{
				bCheck = CheckNetMask(bMask);
			}
			if (bCheck != 0)
			{
				// Check code 1 gives message 46 and check code 2 gives message 47.
				txtStatus.Text = GetMis(45 + bCheck);
				return;
			}

			byte bNodo;
			// The node id must parse as a byte, so for example "256" or "a" shows message 59.
			if (!byte.TryParse(eParNodeID.Text.Trim(), out bNodo))
			{
				txtStatus.Text = GetMis(59);
				return;
			}

			bool bEnable = false;
			// The buttons stay disabled until AnsConfigure or NodeTimeOut enables them again.
			SetEnableButton(ref bEnable);
			txtStatus.Text = GetMis(48);
			// Port fields go through Visual Basic Val, so "10001x" sends 10001 and an empty field
			// sends 0. The DHCP flag is 1 when the dynamic option is checked.
			m_oSLK.Configure(m_sMAC, eParIPAddr.Text.Trim(), bNodo, eParDescrip.Text, (byte)(opDinamicIP.Checked ? 1 : 0), eParNetMask.Text.Trim(), eParGateWay.Text.Trim(), eParRemHost.Text.Trim(),
				(int)Conversion.Val(eParRemKSP.Text), (int)Conversion.Val(eParRemUDP.Text), (int)Conversion.Val(eParRemTCP.Text), (int)Conversion.Val(eParTOutTCP.Text), eParBackUpHost.Text.Trim(), (byte)(chkComAllHost.Checked ? 1 : 0));
		}

		private void m_oSLK_AnsConfigure(string MAC, byte Result)
		{
			bool bEnable = true;
			SetEnableButton(ref bEnable);
			// A result of 0 counts as success (message 49); any other result shows message 50.
			txtStatus.Text = Result == 0 ? GetMis(49) : GetMis(50);
			// Se vuelve a buscar para ver en la rejilla la configuracion que tiene el terminal
			if (Result == 0 && chkCheckCfg.Checked)
			{
				// Running a new search refills the grid from the terminal's replies, so its saved
				// settings can be checked.
				cmdBuscar_Click(cmdBuscar, EventArgs.Empty);
			}
		}

		private void m_oSLK_NodeTimeOut()
		{
			// When a request times out the buttons come back on and message 51 is shown.
			bool bEnable = true;
			SetEnableButton(ref bEnable);
			txtStatus.Text = GetMis(51);
		}

		private void cmdFactoryCFG_Click(object sender, EventArgs e)
		{
			// These values only fill the fields; nothing is sent until Apply.
			eParDescrip.Text = "KNet";
			eParNodeID.Text = "1";
			opDinamicIP.Checked = true;
			opStaticIP.Checked = false;
			eParNetMask.Text = "255.255.255.0";
			eParGateWay.Text = "";
			eParRemHost.Text = "";
			eParRemKSP.Text = "10001";
			eParRemUDP.Text = "10002";
			eParRemTCP.Text = "10003";
			eParTOutTCP.Text = "60";
			eParBackUpHost.Text = "";
			chkComAllHost.Checked = true;
			txtStatus.Text = GetMis(55);
		}

		/// <summary>
		/// Guarda la configuracion de los campos en un fichero de texto, una linea nombre=valor por campo.
		/// </summary>
		private void cmdSaveCFG_Click(object sender, EventArgs e)
		{
			SaveFileDialog dlgFile = new SaveFileDialog();
			// Message 56 is the file dialog filter, shared with the load dialog.
			dlgFile.Filter = GetMis(56);
			if (dlgFile.ShowDialog(this) != DialogResult.OK)
			{
				return;
			}
			System.Collections.Generic.List<string> lLines = new System.Collections.Generic.List<string>();
			foreach (System.Windows.Forms.TextBox oField in CfgFields())
			{
				// Each line is the control name, an equals sign and the text, for example
				// eParNodeID=5.
				lLines.Add(oField.Name + "=" + oField.Text);
			}
			// The two flags are written as "True" or "False" by the boolean's string conversion.
			lLines.Add(opDinamicIP.Name + "=" + opDinamicIP.Checked);
			lLines.Add(chkComAllHost.Name + "=" + chkComAllHost.Checked);
			System.IO.File.WriteAllLines(dlgFile.FileName, lLines.ToArray());
			txtStatus.Text = GetMis(53);
		}

		private void cmdLoadCFG_Click(object sender, EventArgs e)
		{
			OpenFileDialog dlgFile = new OpenFileDialog();
			dlgFile.Filter = GetMis(56);
			if (dlgFile.ShowDialog(this) != DialogResult.OK)
			{
				return;
			}
			System.Windows.Forms.TextBox[] oFields = CfgFields();
			foreach (string sLine in System.IO.File.ReadAllLines(dlgFile.FileName))
			{
				// Lines are split at the first "=", so a value may itself contain "="; lines
				// without one are skipped.
				int iPos = sLine.IndexOf('=');
				if (iPos < 0)
				{
					continue;
				}
				string sName = sLine.Substring(0, iPos);
				string sValue = sLine.Substring(iPos + 1);
				// Lines whose name matches no field and neither flag are ignored.
				System.Windows.Forms.TextBox oField = Array.Find(oFields, x => x.Name == sName);
				if (oField != null)
				{
					oField.Text = sValue;
				}
				else if (sName == opDinamicIP.Name)
				{
					// Only the exact text "True" sets the flag; any other value clears it and
					// selects the static option.
					opDinamicIP.Checked = sValue == bool.TrueString;
					opStaticIP.Checked = !opDinamicIP.Checked;
				}
				else if (sName == chkComAllHost.Name)
				{
					chkComAllHost.Checked = sValue == bool.TrueString;
				}
			}
			txtStatus.Text = GetMis(54);
		}

		private void cmdCancel_Click(object sender, EventArgs e)
		{
			// Closing the form raises FormClosed, which closes the SLK port.
			Close();
		}

		private void lBravero_Click(object sender, EventArgs e)
		{
			// Joins the window title (message 3) with the program, SLK and KNet.dll version texts
			// in the status line.
			txtStatus.Text = GetMis(3) + " - " + lVersion.Text + " - " + lclasse.Text + " - " + dllversion.Text;
		}
		#endregion
	}
	#endregion
}
