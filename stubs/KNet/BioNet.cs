// Stand-in for KNet.BioNet: one terminal reached over a serial, TCP or UDP link, addressed
// without AppId/NodeId. The terminal itself is the plain device model in Terminal.cs.
using System;
using System.Collections.Generic;

#pragma warning disable CS0067 // the events are raised by name (Link.RaiseNext)

namespace KNet
{
    public class BioNet : Link
    {
        readonly Terminal terminal;
        int kind;   // 0 closed, 1 serial, 2 TCP, 3 UDP

        public BioNet() { terminal = new Terminal(this, 0, 0); }

        /// <summary>The terminal at the other end of the link.</summary>
        public Terminal Terminal { get { return terminal; } }

        internal override IEnumerable<Terminal> Terminals { get { yield return terminal; } }

        public event Action AnsActivateBacklight, AnsActivateDigitalOutput, AnsActivateRelay, AnsClearCrashInfo,
            AnsClearDisplay, AnsFactoryCFG, AnsFactoryConfig, AnsHotReset, AnsOutputFP, AnsOutputUART, AnsSetCFG,
            AnsSetCFG2, AnsSwitchBacklight, AnsSwitchDigitalOutput, AnsSwitchRelay, AnsTestNodeLink, AnsWriteDisplay,
            AnsWriteDisplay2, ErrOpCode, FrameDelay, FrameError, NodeTimeOut, TCPClose;
        public event Action<byte, string> AnsAutonomousIdentify, AnsGetConfigNet, AnsGetStatusReader;
        public event Action<byte, byte, string> AnsAutonomousIdentifyV2, AnsUserGet;
        public event Action<byte, string, string> AnsInputUART;
        public event Action<byte> AnsDelAllTALog, AnsDisableOptBar, AnsEnableOptBar, AnsLock, AnsOfflineMode,
            AnsOpticBarrier, AnsSetConfig, AnsSetConfigNet, AnsUserAdd, AnsUserChk, AnsUserDel, AnsUserDelAll,
            OnDigitalInput;
        public event Action<byte, byte, byte, byte, byte, byte> AnsGetCFG, AnsGetCFG2;
        public event Action<byte, byte> AnsGetConfig, AnsGetFirmwareVersion, AnsUserNum, OnStatusDigitalOutput, OnStatusRelay;
        public event Action<string> AnsGetCrashInfo, IdentificationRequest, IdentificationRequestV2, OnCrashInfo, OnKey, OnTrack;
        public event Action<byte, byte, byte> AnsGetFirmwareVersion3, AnsGetTALogCount;
        public event Action<byte, byte, byte, byte, byte, byte, byte, byte> AnsGetTALog1;
        public event Action<byte, byte, byte, byte, byte, byte, byte, string, string> AnsGetTALog2;
        public event Action<string, string> AnsInputFP, AnsSendGCR;
        public event Action<byte, int, byte[], int> AnsSendTrama;
        public event Action<int, string> TCPError;

        byte Open(int how, bool valid)
        {
            if (kind != 0) return ALREADY_OPEN;
            if (!valid) return BAD_ARGUMENT;
            kind = how;
            Listen(true);
            return OK;
        }

        public byte OpenPortCom(byte port, string settings)
        {
            var s = (settings ?? "").Split(',');
            int baud;
            return Open(1, port > 0 && s.Length == 4 && int.TryParse(s[0], out baud) && baud > 0);
        }

        public byte OpenPortTCP(string ip, int port, int mode) { return Open(2, ValidIp(ip) && ValidPort(port)); }

        public byte OpenPortUDP(string ip, int remotePort, int localPort)
        {
            return Open(3, ValidIp(ip) && ValidPort(remotePort) && ValidPort(localPort));
        }

        public void ClosePort()
        {
            if (kind == 2) Send(terminal, "TCPClose", new object[0]);
            kind = 0;
            Listen(false);
        }

        byte Do(Func<byte> request) { return kind == 0 ? NOT_OPEN : request(); }

        public byte SetUpSyletia2(byte mode) { return Do(() => terminal.SetUp(0x61, false)); }
        public byte SetUpKBio2(byte mode) { return Do(() => terminal.SetUp((byte)(mode == 0 ? 0x62 : 0x63), false)); }
        public byte TestNodeLink() { return Do(() => terminal.Simple("AnsTestNodeLink")); }
        public byte HotReset() { return Do(() => terminal.Simple("AnsHotReset")); }
        public byte GetFirmwareVersion() { return Do(() => terminal.FirmwareVersion(false)); }
        public byte GetFirmwareVersion3() { return Do(() => terminal.FirmwareVersion(true)); }
        public byte ActivateDigitalOutput(byte num, byte time) { return Do(() => terminal.ActivateOutput(false, num, time)); }
        public byte SwitchDigitalOutput(byte num, bool on) { return Do(() => terminal.SwitchOutput(false, num, on)); }
        public byte ActivateRelay(byte num, byte time) { return Do(() => terminal.ActivateOutput(true, num, time)); }
        public byte SwitchRelay(byte num, bool on) { return Do(() => terminal.SwitchOutput(true, num, on)); }
        public byte TxDigitalInput() { return Do(terminal.TxDigitalInput); }
        public byte ClearDisplay() { return Do(() => terminal.WriteDisplay("AnsClearDisplay", "")); }
        public byte WriteDisplay(string text) { return Do(() => terminal.WriteDisplay("AnsWriteDisplay", text)); }
        public byte WriteDisplay2(string text, byte time, byte mode) { return Do(() => terminal.WriteDisplay("AnsWriteDisplay2", text)); }
        public byte ActivateBacklight(byte time) { return Do(() => terminal.Backlight("AnsActivateBacklight", true)); }
        public byte SwitchBacklight(byte level) { return Do(() => terminal.Backlight("AnsSwitchBacklight", level != 0)); }
        public byte GetStatusReader(byte reader) { return Do(() => terminal.StatusReader(reader)); }
        public byte EnableOptBar() { return Do(() => terminal.OptBar(true)); }
        public byte DisableOptBar() { return Do(() => terminal.OptBar(false)); }
        public byte GetCrashInfo() { return Do(terminal.GetCrashInfo); }
        public byte ClearCrashInfo() { return Do(terminal.ClearCrashInfo); }
        public byte OutputUART(byte uart, string ins, string data) { return Do(() => terminal.OutputUART(uart, ins, data)); }
        public byte LockTerminal(bool lockIt) { return Do(() => terminal.Lock(lockIt)); }
        public byte SetOfflineMode(bool forced) { return Do(() => terminal.OfflineMode(forced)); }
        public byte AccessValidation(byte value) { return Do(() => terminal.AccessValidation(value)); }
        public byte GetTALogCount() { return Do(terminal.GetTALogCount); }
        public byte DelAllTALog() { return Do(terminal.DelAllTALog); }
        public byte GetTALog(byte hi, byte lo) { return Do(() => terminal.GetTALog(hi, lo)); }
        public byte UserChk(string id) { return Do(() => terminal.User("AnsUserChk", id)); }
        public byte UserAdd(string id) { return Do(() => terminal.User("AnsUserAdd", id)); }
        public byte UserDel(string id) { return Do(() => terminal.User("AnsUserDel", id)); }
        public byte UserNum() { return Do(terminal.UserNum); }
        public byte UserGet(byte num) { return Do(() => terminal.UserGet(num)); }
        public byte UserDelAll() { return Do(() => terminal.User("AnsUserDelAll", "")); }
        public byte GetConfig(byte param) { return Do(() => terminal.GetConfig(param)); }
        public byte SetConfig(byte param, byte value) { return Do(() => terminal.SetConfig(param, value)); }
        public byte GetConfigNet(byte param) { return Do(() => terminal.GetConfigNet(param)); }
        public byte SetConfigNet(byte param, string value) { return Do(() => terminal.SetConfigNet(param, value)); }
        public byte FactoryConfig(byte mode) { return Do(() => terminal.FactoryConfig(mode)); }
        public byte ApplyConfig() { return Do(terminal.ApplyConfig); }
    }
}
