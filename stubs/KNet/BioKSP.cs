// Stand-in for KNet.BioKSP: terminals reached over the KSP protocol (a UDP port or a TCP server),
// each addressed by AppId and NodeId; every event starts with the answering node's address. Each
// address holds one plain device model from Terminal.cs.
using System;
using System.Collections.Generic;
using System.Text;

#pragma warning disable CS0067 // the events are raised by name (Link.RaiseNext)

namespace KNet
{
    public class BioKSP : Link
    {
        readonly Dictionary<int, Terminal> nodes = new Dictionary<int, Terminal>();
        readonly Dictionary<string, int> settings = new Dictionary<string, int>();
        bool udpOpen, serverOpen;

        /// <summary>The terminal at address (<paramref name="app"/>, <paramref name="node"/>).</summary>
        public Terminal Node(byte app, byte node)
        {
            Terminal t;
            if (!nodes.TryGetValue(app << 8 | node, out t)) nodes[app << 8 | node] = t = new Terminal(this, app, node);
            return t;
        }

        internal override IEnumerable<Terminal> Terminals { get { return nodes.Values; } }

        internal override object[] Arguments(Terminal t, string name, object[] args)
        {
            var a = new object[args.Length + 2];
            a[0] = t.App;
            a[1] = t.Node;
            args.CopyTo(a, 2);
            // This protocol carries the identified user's FPID hex-encoded.
            if (name == "AnsAutonomousIdentifyV2")
            {
                var hex = new StringBuilder();
                foreach (char c in (string)args[2]) hex.Append(((int)c & 0xFF).ToString("X2"));
                a[4] = hex.ToString();
            }
            return a;
        }

        public event Action<byte, byte> AnsActivateBacklight, AnsActivateDigitalOutput, AnsActivateRelay,
            AnsClearCrashInfo, AnsClearDisplay, AnsFactoryConfig, AnsHotReset, AnsOutputUART, AnsSwitchBacklight,
            AnsSwitchDigitalOutput, AnsSwitchRelay, AnsTestNodeLink, AnsWriteDisplay, AnsWriteDisplay2, ErrOpCode,
            FrameDelay, FrameError, NodeDisconnected, NodeTimeOut;
        public event Action<byte, byte, byte, string> AnsAutonomousIdentify, AnsGetConfigNet, AnsGetStatusReader;
        public event Action<byte, byte, byte, byte, string> AnsAutonomousIdentifyV2, AnsUserGet;
        public event Action<byte, byte, byte, string, string> AnsInputUART;
        public event Action<byte, byte, byte> AnsDelAllTALog, AnsDisableOptBar, AnsEnableOptBar, AnsLock,
            AnsOfflineMode, AnsOpticBarrier, AnsSetConfig, AnsSetConfigNet, AnsUserAdd, AnsUserChk, AnsUserDel,
            AnsUserDelAll, OnDigitalInput;
        public event Action<byte, byte, byte, byte> AnsGetConfig, AnsGetFirmwareVersion, AnsUserNum, NodeConnected,
            OnStatusDigitalOutput, OnStatusRelay;
        public event Action<byte, byte, string> AnsGetCrashInfo, IdentificationRequest, IdentificationRequestV2,
            OnCrashInfo, OnKey, OnTrack;
        public event Action<byte, byte, byte, byte, byte> AnsGetFirmwareVersion3, AnsGetTALogCount;
        public event Action<byte, byte, byte, byte, byte, byte, byte, byte, byte, byte> AnsGetTALog1;
        public event Action<byte, byte, byte, byte, byte, byte, byte, byte, byte, string, string> AnsGetTALog2;
        public event Action<byte, byte, string, string> AnsSendGCR;
        public event Action<byte, byte, byte, int, byte[], int> AnsSendTrama;

        public byte SetConfigOCX(string name, int value)
        {
            if (string.IsNullOrEmpty(name)) return BAD_ARGUMENT;
            settings[name] = value;
            return OK;
        }

        public byte OpenPortUDP(string ip, int localPort)
        {
            if (udpOpen) return ALREADY_OPEN;
            if (!ValidIp(ip) || !ValidPort(localPort)) return BAD_ARGUMENT;
            udpOpen = true;
            Listen(true);
            return OK;
        }

        public byte OpenServerTCP(int localPort)
        {
            if (serverOpen) return ALREADY_OPEN;
            if (!ValidPort(localPort)) return BAD_ARGUMENT;
            serverOpen = true;
            Listen(true);
            return OK;
        }

        public void ClosePort() { udpOpen = false; Closed(); }

        public void CloseServerTCP() { serverOpen = false; Closed(); }

        void Closed()
        {
            if (udpOpen || serverOpen) return;
            Listen(false);
            foreach (var t in nodes.Values) Send(t, "NodeDisconnected", new object[0]);
            nodes.Clear();
        }

        byte Do(byte app, byte node, Func<Terminal, byte> request)
        {
            return udpOpen || serverOpen ? request(Node(app, node)) : NOT_OPEN;
        }

        public byte SetUpSyletia2(byte a, byte n, byte mode, string ip) { return Do(a, n, t => t.SetUp(0x61, true)); }
        public byte SetUpKBio2(byte a, byte n, byte mode, string ip) { return Do(a, n, t => t.SetUp((byte)(mode == 0 ? 0x62 : 0x63), true)); }
        public byte TestNodeLink(byte a, byte n) { return Do(a, n, t => t.Simple("AnsTestNodeLink")); }
        public byte HotReset(byte a, byte n) { return Do(a, n, t => t.Simple("AnsHotReset")); }
        public byte GetFirmwareVersion(byte a, byte n) { return Do(a, n, t => t.FirmwareVersion(false)); }
        public byte GetFirmwareVersion3(byte a, byte n) { return Do(a, n, t => t.FirmwareVersion(true)); }
        public byte ActivateDigitalOutput(byte a, byte n, byte num, byte time) { return Do(a, n, t => t.ActivateOutput(false, num, time)); }
        public byte SwitchDigitalOutput(byte a, byte n, byte num, bool on) { return Do(a, n, t => t.SwitchOutput(false, num, on)); }
        public byte ActivateRelay(byte a, byte n, byte num, byte time) { return Do(a, n, t => t.ActivateOutput(true, num, time)); }
        public byte SwitchRelay(byte a, byte n, byte num, bool on) { return Do(a, n, t => t.SwitchOutput(true, num, on)); }
        public byte TxDigitalInput(byte a, byte n) { return Do(a, n, t => t.TxDigitalInput()); }
        public byte ClearDisplay(byte a, byte n) { return Do(a, n, t => t.WriteDisplay("AnsClearDisplay", "")); }
        public byte WriteDisplay(byte a, byte n, string text) { return Do(a, n, t => t.WriteDisplay("AnsWriteDisplay", text)); }
        public byte WriteDisplay2(byte a, byte n, string text, byte time, byte mode) { return Do(a, n, t => t.WriteDisplay("AnsWriteDisplay2", text)); }
        public byte ActivateBacklight(byte a, byte n, byte time) { return Do(a, n, t => t.Backlight("AnsActivateBacklight", true)); }
        public byte SwitchBacklight(byte a, byte n, bool on) { return Do(a, n, t => t.Backlight("AnsSwitchBacklight", on)); }
        public byte GetStatusReader(byte a, byte n, byte reader) { return Do(a, n, t => t.StatusReader(reader)); }
        public byte EnableOptBar(byte a, byte n) { return Do(a, n, t => t.OptBar(true)); }
        public byte DisableOptBar(byte a, byte n) { return Do(a, n, t => t.OptBar(false)); }
        public byte GetCrashInfo(byte a, byte n) { return Do(a, n, t => t.GetCrashInfo()); }
        public byte ClearCrashInfo(byte a, byte n) { return Do(a, n, t => t.ClearCrashInfo()); }
        public byte OutputUART(byte a, byte n, byte uart, string ins, string data) { return Do(a, n, t => t.OutputUART(uart, ins, data)); }
        public byte LockTerminal(byte a, byte n, bool lockIt) { return Do(a, n, t => t.Lock(lockIt)); }
        public byte SetOfflineMode(byte a, byte n, bool forced) { return Do(a, n, t => t.OfflineMode(forced)); }
        public byte AccessValidation(byte a, byte n, byte value) { return Do(a, n, t => t.AccessValidation(value)); }
        public byte GetTALogCount(byte a, byte n) { return Do(a, n, t => t.GetTALogCount()); }
        public byte DelAllTALog(byte a, byte n) { return Do(a, n, t => t.DelAllTALog()); }
        public byte GetTALog(byte a, byte n, byte hi, byte lo) { return Do(a, n, t => t.GetTALog(hi, lo)); }
        public byte UserChk(byte a, byte n, string id) { return Do(a, n, t => t.User("AnsUserChk", id)); }
        public byte UserAdd(byte a, byte n, string id) { return Do(a, n, t => t.User("AnsUserAdd", id)); }
        public byte UserDel(byte a, byte n, string id) { return Do(a, n, t => t.User("AnsUserDel", id)); }
        public byte UserNum(byte a, byte n) { return Do(a, n, t => t.UserNum()); }
        public byte UserGet(byte a, byte n, byte num) { return Do(a, n, t => t.UserGet(num)); }
        public byte UserDelAll(byte a, byte n) { return Do(a, n, t => t.User("AnsUserDelAll", "")); }
        public byte GetConfig(byte a, byte n, byte param) { return Do(a, n, t => t.GetConfig(param)); }
        public byte SetConfig(byte a, byte n, byte param, byte value) { return Do(a, n, t => t.SetConfig(param, value)); }
        public byte GetConfigNet(byte a, byte n, byte param) { return Do(a, n, t => t.GetConfigNet(param)); }
        public byte SetConfigNet(byte a, byte n, byte param, string value) { return Do(a, n, t => t.SetConfigNet(param, value)); }
        public byte FactoryConfig(byte a, byte n, byte mode) { return Do(a, n, t => t.FactoryConfig(mode)); }
        public byte ApplyConfig(byte a, byte n) { return Do(a, n, t => t.ApplyConfig()); }
    }
}
