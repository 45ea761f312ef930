// Stand-in for KNet.dll's SLK class, which finds KNet terminals on the LAN and sets their network
// configuration. Only the members that the project's code calls are present, and no real network
// traffic is made: the terminals live on a stand-in network in memory.
// - A test or a try places terminals with PlaceTerminal, or in the file SLKNet.txt beside the exe:
//   one terminal a line, fields split by ';' in this order (only MAC and IP are needed, the rest
//   take the defaults below; lines starting with '#' are skipped):
//   MAC;IP;NodeId;Descrip;DHCP(0/1);NetMask;GateWay;RemHost;RemKSP;RemUDP;RemTCP;TOutTCP;BackUpHost;ComAllHost(0/1)
// - Search answers with one AnsSearch per terminal at that address, or per terminal for the
//   broadcast address 255.255.255.255. Configure keeps the settings that it sends on the terminal
//   with that MAC (and writes them back to SLKNet.txt when the network came from it), then answers
//   AnsConfigure; with no such terminal, NodeTimeOut.
// - Answers are posted to the SynchronizationContext captured when the SLK was created, so they
//   arrive after the call has returned, never inside it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Threading;

namespace KNet
{
    public class SLK
    {
        public delegate void NodeTimeOutEventHandler();
        public delegate void AnsConfigureEventHandler(string MAC, byte Result);
        public delegate void AnsSearchEventHandler(string MAC, string IPAddr, byte NodeId, string Descrip, byte DHCP, string NetMask, string GateWay, string RemHost, int RemKSP, int RemUDP, int RemTCP, int TOutTCP, string BackUpHost, byte ComAllHost);

        public event NodeTimeOutEventHandler NodeTimeOut;
        public event AnsConfigureEventHandler AnsConfigure;
        public event AnsSearchEventHandler AnsSearch;

        const string Broadcast = "255.255.255.255";
        static readonly string[] Defaults = { "", "", "1", "", "0", "255.255.255.0", "", "", "0", "0", "0", "0", "", "0" };

        readonly SynchronizationContext context;
        readonly List<string[]> terminals = new List<string[]>();
        readonly string networkFile;
        bool portOpen;

        public SLK()
        {
            context = SynchronizationContext.Current ?? new SynchronizationContext();
            string file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SLKNet.txt");
            if (!File.Exists(file)) return;
            networkFile = file;
            foreach (string line in File.ReadAllLines(file))
            {
                if (line.Trim() != "" && !line.StartsWith("#")) PlaceTerminal(line);
            }
        }

        /// <summary>Puts a terminal on the stand-in network: one line in the SLKNet.txt format.</summary>
        public void PlaceTerminal(string terminal)
        {
            string[] given = terminal.Split(';');
            string[] fields = (string[])Defaults.Clone();
            for (int i = 0; i < fields.Length && i < given.Length; i++) fields[i] = given[i].Trim();
            terminals.Add(fields);
        }

        public string GetVersion()
        {
            return "VER " + typeof(SLK).Assembly.GetName().Version;
        }

        public byte OpenPort()
        {
            portOpen = true;
            return 0;
        }

        public void ClosePort()
        {
            portOpen = false;
        }

        public byte Search(string IPAddr)
        {
            if (!portOpen) return 1;
            foreach (string[] t in terminals)
            {
                if (IPAddr != Broadcast && IPAddr != t[1]) continue;
                string[] f = (string[])t.Clone();
                context.Post(delegate
                {
                    AnsSearchEventHandler handler = AnsSearch;
                    if (handler != null) handler(f[0], f[1], (byte)Num(f[2]), f[3], (byte)Num(f[4]), f[5], f[6], f[7], Num(f[8]), Num(f[9]), Num(f[10]), Num(f[11]), f[12], (byte)Num(f[13]));
                }, null);
            }
            return 0;
        }

        public byte Configure(string MAC, string IPAddr, byte NodeId, string Descrip, byte DHCP, string NetMask, string GateWay, string RemHost, int RemKSP, int RemUDP, int RemTCP, int TOutTCP, string BackUpHost, byte ComAllHost)
        {
            if (!portOpen) return 1;
            string[] t = terminals.Find(x => string.Equals(x[0], MAC, StringComparison.OrdinalIgnoreCase));
            if (t == null)
            {
                context.Post(delegate { NodeTimeOutEventHandler handler = NodeTimeOut; if (handler != null) handler(); }, null);
                return 0;
            }
            string[] sent = { t[0], IPAddr, NodeId.ToString(), Descrip, DHCP.ToString(), NetMask, GateWay, RemHost, RemKSP.ToString(), RemUDP.ToString(), RemTCP.ToString(), TOutTCP.ToString(), BackUpHost, ComAllHost.ToString() };
            sent.CopyTo(t, 0);
            if (networkFile != null) File.WriteAllLines(networkFile, terminals.ConvertAll(x => string.Join(";", x)).ToArray());
            context.Post(delegate { AnsConfigureEventHandler handler = AnsConfigure; if (handler != null) handler(t[0], 0); }, null);
            return 0;
        }

        static int Num(string text)
        {
            int n;
            int.TryParse(text, out n);
            return n;
        }
    }
}
