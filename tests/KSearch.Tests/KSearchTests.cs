/*
 * These tests drive the KSearch form through its own controls. Start places terminal description
 * strings on m_oSLK, shows the form and pumps the message loop until Timer1 stops. Search and Pick
 * repeat that pattern for the search button and for grid clicks, and Call reaches private handlers
 * by reflection. Each test then checks captions, grid rows, the status text or the edited fields.
 * Every test builds its own form, so only the current folder and one temp file are touched outside
 * it.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace KSearch.Tests
{
    // The form as Main creates it, shown so that Load runs; terminals are placed on the SLK
    // stand-in's network before the form starts.
    public class KSearchTests
    {
        const string Entrada = "00:1A:2B:3C:4D:01;127.0.0.1;1;Entrada;0;255.255.255.0;;10.1.1.9;3001;3002;3003;30;;1";
        /// <summary>
        /// This is a shorter, five-field description for a second terminal at 127.0.0.2.
        /// </summary>
        const string Almacen = "00:1A:2B:3C:4D:02;127.0.0.2;2;Almacen;1";

        /// <summary>
        /// The terminals must be placed before Show, because Show triggers Load. Start returns once
        /// Timer1 is off, which the tests treat as start-up having finished.
        /// </summary>
        static frmKSearch Start(params string[] terminals)
        {
            frmKSearch f = new frmKSearch();
            foreach (string t in terminals) f.m_oSLK.PlaceTerminal(t);
            f.Show();
            Pump(() => !f.Timer1.Enabled);
            return f;
        }

        /// <summary>
        /// Polls done every 10 ms, running DoEvents each time, for at most 5000 ms. A timeout
        /// returns silently, so the assertions that follow report the failure. The last DoEvents
        /// handles any messages queued by the final step.
        /// </summary>
        static void Pump(Func<bool> done)
        {
            Stopwatch sw = Stopwatch.StartNew();
            while (!done() && sw.ElapsedMilliseconds < 5000)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
            Application.DoEvents();
        }

        /// <summary>
        /// Finds a private instance method by name. A wrong name makes GetMethod return null, so
        /// Invoke throws NullReferenceException. An exception thrown inside the handler arrives
        /// wrapped in TargetInvocationException.
        /// </summary>
        static object Call(frmKSearch f, string name, params object[] args)
        {
            return typeof(frmKSearch).GetMethod(name, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(f, args);
        }

        /// <summary>
        /// Waits for Timer1 to stop again, so the grid and the status text reflect the finished
        /// search.
        /// </summary>
        static void Search(frmKSearch f, string address)
        {
            f.txtAddrIP.Text = address;
            f.cmdBuscar.PerformClick();
            Pump(() => !f.Timer1.Enabled);
        }

        /// <summary>
        /// Calls the grid's CellClick handler directly, as a click on the first cell of the given
        /// row.
        /// </summary>
        static void Pick(frmKSearch f, int row)
        {
            Call(f, "cFlexGrid1_CellClick", f.m_cFlexGrid1, new DataGridViewCellEventArgs(0, row));
        }

        /// <summary>
        /// Reads the cell through the column's Index, so the test does not depend on the order of
        /// the columns. Convert.ToString turns a null value into an empty string.
        /// </summary>
        static string Cell(frmKSearch f, int row, DataGridViewColumn column)
        {
            return Convert.ToString(f.m_cFlexGrid1.Rows[row].Cells[column.Index].Value);
        }

        [Fact]
        public void Start_ShowsCaptionsListsAdaptersAndOpensThePort()
        {
            // Started from another folder: the version of KNet.dll beside the exe is still read.
            string folder = Environment.CurrentDirectory;
            // The finally block restores the folder, so later tests see the original current
            // directory.
            Environment.CurrentDirectory = Path.GetTempPath();
            try
            {
                using (frmKSearch f = Start())
                {
                    Assert.Equal("KSearch - Búsqueda y configuración de terminales KNet", f.Text);
                    Assert.Equal("Buscar", f.cmdBuscar.Text);
                    Assert.StartsWith("SLK - ver.", f.lclasse.Text);
                    Assert.StartsWith("KNet.dll - ver.", f.dllversion.Text);
                    // This passes only on a machine with at least one network adapter.
                    Assert.True(f.networkcards.Items.Count > 0);
                    Assert.True(f.cmdAplica.Enabled);
                }
            }
            finally { Environment.CurrentDirectory = folder; }
        }

        [Fact]
        public void Search_FindsEachTerminalOnceAtTheBroadcastOrItsAddress()
        {
            using (frmKSearch f = Start(Entrada, Almacen))
            {
                // With broadcast on, a search of an address where neither terminal lives still
                // lists both of them. With broadcast off, only the terminal at the searched
                // address answers.
                f.chkBroadCast.Checked = true;
                Search(f, "127.0.0.9");
                Assert.Equal(2, f.m_cFlexGrid1.Rows.Count);
                Assert.Equal("Terminales encontrados: 2", f.txtStatus.Text);

                f.chkBroadCast.Checked = false;
                Search(f, "127.0.0.2");
                Assert.Equal(1, f.m_cFlexGrid1.Rows.Count);
                Assert.Equal("00:1A:2B:3C:4D:02", Cell(f, 0, f.mac));
            }
        }

        [Fact]
        public void Search_WithNoTerminalAtTheAddress_TimesOut()
        {
            using (frmKSearch f = Start(Entrada))
            {
                Search(f, "127.0.0.9");
                Assert.Equal(0, f.m_cFlexGrid1.Rows.Count);
                Assert.Equal("Ningún terminal responde (time-out)", f.txtStatus.Text);
            }
        }

        [Fact]
        public void PickAndApply_ChangesTheTerminalsSettings()
        {
            using (frmKSearch f = Start(Entrada))
            {
                Search(f, "127.0.0.1");
                Pick(f, 0);
                Assert.Equal("Entrada", f.eParDescrip.Text);
                Assert.Equal("10.1.1.9", f.eParRemHost.Text);
                Assert.True(f.opStaticIP.Checked);
                Assert.True(f.chkComAllHost.Checked);

                f.eParDescrip.Text = "Recepcion";
                f.eParIPAddr.Text = "127.0.0.7";
                f.eParRemKSP.Text = "4001";
                f.cmdAplica.PerformClick();
                // Applying does not go through Timer1, so the wait is on the status text instead.
                Pump(() => f.txtStatus.Text == "Configuración aplicada");

                Search(f, "127.0.0.7");
                Assert.Equal(1, f.m_cFlexGrid1.Rows.Count);
                Assert.Equal("Recepcion", Cell(f, 0, f.DataGridViewTextBoxColumn1));
                Pick(f, 0);
                Assert.Equal("4001", f.eParRemKSP.Text);
            }
        }

        [Theory]
        [InlineData("255.255.255.0", 0)]
        [InlineData("255.255.255.255", 0)]
        [InlineData("255.255.253.0", 1)]
        [InlineData("255.0.255.0", 2)]
        public void CheckNetMask_AcceptsContiguousMasksOnly(string mask, byte expected)
        {
            // The form is created but never shown, so Load does not run for this check.
            using (frmKSearch f = new frmKSearch())
            {
                byte[] bytes = System.Net.IPAddress.Parse(mask).GetAddressBytes();
                Assert.Equal(expected, Call(f, "CheckNetMask", (object)bytes));
            }
        }

        [Fact]
        public void Apply_WithABadMask_SendsNothing()
        {
            using (frmKSearch f = Start(Entrada))
            {
                Search(f, "127.0.0.1");
                Pick(f, 0);
                f.eParDescrip.Text = "Recepcion";
                f.eParNetMask.Text = "255.0.255.0";
                // The mask is rejected with a status message before anything is sent.
                f.cmdAplica.PerformClick();
                Assert.Equal("Máscara de red incorrecta: bits sueltos tras el último octeto de red", f.txtStatus.Text);
                f.eParNetMask.Text = "255.255.255.0";
                // A node of 300 does not fit in 0 to 255, so Apply stops again with a status
                // message.
                f.eParNodeID.Text = "300";
                f.cmdAplica.PerformClick();
                Assert.Equal("Nodo incorrecto: escriba un número de 0 a 255", f.txtStatus.Text);

                // The terminal still reports Entrada, which shows that neither rejected Apply
                // changed it.
                Search(f, "127.0.0.1");
                Assert.Equal("Entrada", Cell(f, 0, f.DataGridViewTextBoxColumn1));
            }
        }

        [Fact]
        public void Autoconfig_ProposesAFreeAddressOnTheChosenAdapter()
        {
            using (frmKSearch f = Start(Almacen))
            {
                Search(f, "127.0.0.2");
                // This picks the loopback adapter by its position in GetAllNetworkInterfaces. It
                // relies on networkcards listing adapters in that same order.
                f.networkcards.SelectedIndex = Array.FindIndex(System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces(),
                    n => n.NetworkInterfaceType == System.Net.NetworkInformation.NetworkInterfaceType.Loopback);
                f.autoconfig.PerformClick();
                Assert.Equal("127.0.0.3", f.eParIPAddr.Text);
                Assert.Equal("255.0.0.0", f.eParNetMask.Text);
                Assert.Equal("", f.eParGateWay.Text);
                Assert.True(f.opStaticIP.Checked);
            }
        }

        [Fact]
        public void Factory_FillsTheFactorySettings()
        {
            using (frmKSearch f = Start(Entrada))
            {
                Search(f, "127.0.0.1");
                Pick(f, 0);
                // After the reset, the expected values are dynamic IP, remote port 10001 and no
                // remote host.
                f.cmdFactoryCFG.PerformClick();
                Assert.True(f.opDinamicIP.Checked);
                Assert.Equal("10001", f.eParRemKSP.Text);
                Assert.Equal("", f.eParRemHost.Text);
            }
        }

        [Fact]
        public void SaveAndLoad_BringBackTheSettings()
        {
            string file = Path.Combine(Path.GetTempPath(), "ksearch-test.cfg");
            // The file is deleted first, so File.Exists afterwards proves that the save wrote it.
            File.Delete(file);
            using (frmKSearch f = Start(Entrada))
            {
                Search(f, "127.0.0.1");
                Pick(f, 0);
                // The answer must be armed before the click. The click opens a modal dialog and
                // does not return until that dialog closes, and the timer ticks inside the
                // dialog's message loop.
                AnswerFileDialog(file);
                f.cmdSaveCFG.PerformClick();
                Assert.True(File.Exists(file));

                // Resetting to factory values first means the load visibly brings back Entrada,
                // 3001 and the static IP.
                f.cmdFactoryCFG.PerformClick();
                AnswerFileDialog(file);
                f.cmdLoadCFG.PerformClick();
                Assert.Equal("Entrada", f.eParDescrip.Text);
                Assert.Equal("3001", f.eParRemKSP.Text);
                Assert.True(f.opStaticIP.Checked);
            }
            File.Delete(file);
        }

        // Answers the modal file dialog once it is up: types the file name and accepts it.
        static void AnswerFileDialog(string file)
        {
            System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer { Interval = 100 };
            timer.Tick += delegate
            {
                foreach (Form dialog in Application.OpenForms)
                {
                    if (dialog is frmKSearch || !dialog.Visible) continue;
                    // The timer is disposed on the first hit, so the dialog is answered only once.
                    timer.Dispose();
                    foreach (Control c in Descendants(dialog))
                    {
                        ComboBox name = c as ComboBox;
                        if (name != null && name.DropDownStyle == ComboBoxStyle.DropDown) name.Text = file;
                    }
                    Button accept = dialog.AcceptButton as Button;
                    if (accept != null) accept.PerformClick(); else dialog.Close();
                    // Returns at once, because closing the dialog changes Application.OpenForms
                    // while it is being enumerated.
                    return;
                }
            };
            timer.Start();
        }

        /// <summary>
        /// Walks the control tree depth-first, yielding each parent before its children.
        /// </summary>
        static System.Collections.Generic.IEnumerable<Control> Descendants(Control parent)
        {
            foreach (Control c in parent.Controls)
            {
                yield return c;
                foreach (Control d in Descendants(c)) yield return d;
            }
        }

        [Fact]
        public void Clear_EmptiesTheGridAndTheFields()
        {
            using (frmKSearch f = Start(Entrada))
            {
                Search(f, "127.0.0.1");
                Pick(f, 0);
                // Passing no arguments means cmdClear_Click must be a method with no parameters,
                // unlike the cIdioma handlers.
                Call(f, "cmdClear_Click");
                Assert.Equal(0, f.m_cFlexGrid1.Rows.Count);
                Assert.Equal("", f.eParDescrip.Text);
            }
        }

        [Fact]
        public void Language_FlagSetsItsCaptionsAndAFlagWithoutFilesKeepsThem()
        {
            using (frmKSearch f = Start())
            {
                // The caption is blanked first, so only flag 1's handler can restore it.
                f.Text = "";
                Call(f, "cIdioma01_Click", f.cIdioma01, EventArgs.Empty);
                Assert.Equal("KSearch - Búsqueda y configuración de terminales KNet", f.Text);
                // Flag 2 is expected to leave the Spanish button caption as it was.
                Call(f, "cIdioma02_Click", f.cIdioma02, EventArgs.Empty);
                Assert.Equal("Buscar", f.cmdBuscar.Text);
            }
        }

        [Fact]
        public void Close_ClosesThePortAndTheForm()
        {
            // The form is not wrapped in using, because closing it is expected to dispose it; the
            // test then checks IsDisposed and that m_oSLK is null.
            frmKSearch f = Start();
            f.cmdCancel.PerformClick();
            Application.DoEvents();
            Assert.Null(f.m_oSLK);
            Assert.True(f.IsDisposed);
        }
    }
}
