// Stand-in for a KNet access terminal (SyleTia2 / KBio2) as seen through KNet.dll's BioNet and
// BioKSP links: a plain device model written from 001_DemoSyletia's calls and handlers. It keeps
// the state that requests change and answers each request through its matching event after the
// call has returned, posted to the SynchronizationContext of the link that created it. What the
// terminal senses (finger, card, key, identification request, digital inputs) enters through the
// public methods below, or through the text file that Link.InputFile names.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Threading;

namespace KNet
{
    /// <summary>
    /// Requests funnel through Request, which runs their change under the gate lock while Online;
    /// otherwise it applies nothing, schedules a NodeTimeOut answer after ResponseTimeout and
    /// returns OK. A few range checks return BAD_ARGUMENT before that. Sensing methods and the
    /// timer callbacks for relays, outputs, host validation and finger capture take the same lock.
    /// A pending identification is therefore settled once, by its timeout or by AccessValidation,
    /// through the shared validation field. Decisions append to the in-memory log that GetTALog
    /// reads by 1-based number. UART 1 instructions are parsed as fingerprint-module frames
    /// answered through AnsInputUART.
    /// </summary>
    public sealed class Terminal
    {
        // Result codes returned by the requests.
        internal const byte OK = 0, BAD_ARGUMENT = 2;
        // Error codes carried by the user answers.
        const byte USER_NOT_FOUND = 1, USER_EXISTS = 2, USER_BAD_ID = 3, USER_FULL = 4;
        // Results of an access decision (AnsAutonomousIdentify).
        const byte ID_OK = 0, ID_ERROR = 0xE0, ID_TIMEOUT = 0xE1, ID_DENIED = 0xE2, ID_OFF = 0xE3;
        // AnsGetTALog1 result for a record number past the last one.
        const byte LOG_END = 0xE1;

        static readonly string[] NetDefaults =
        {
            "", "192.168.0.10", "255.255.255.0", "192.168.0.1", "0001", "5500", "5501", "1001", "6001",
            "6601", "14", "1", "000000000001", "0", "0.0.0.0", "0", "KBIO2"
        };

        readonly Link link;
        readonly object gate = new object();
        internal readonly byte App, Node;

        // Terminal state.
        byte firmware = 0x61;
        readonly bool[] relays = new bool[4], outputs = new bool[4];
        readonly Timer[] relayTimers = new Timer[4], outputTimers = new Timer[4];
        readonly string[] cards = new string[4];
        byte inputs;
        bool backlight, optBarEnabled = true, locked, forcedOffline;
        string display = "";
        string crashError = "0000000000000000";
        string pendingKey = "";
        readonly List<LogRecord> log = new List<LogRecord>();
        readonly List<string> users = new List<string>();
        readonly byte[] config = new byte[36];
        readonly Dictionary<byte, string> configNet = new Dictionary<byte, string>();
        Pending validation;

        // Fingerprint module on UART 1.
        string finger;                 // minutiae of the finger on the reader (hex), or null
        byte fingerQuality, lastQuality;
        bool lastCaptureGood;
        TimeSpan clockOffset = TimeSpan.Zero;
        readonly Dictionary<uint, uint> fimOptions = new Dictionary<uint, uint> { { 1, 1 }, { 2, 0 }, { 8, 0xFF } };
        readonly List<KeyValuePair<string, string>> fpUsers = new List<KeyValuePair<string, string>>();
        readonly List<Action<string>> fingerWaiters = new List<Action<string>>();

        /// <summary>What the display shows, the backlight, the relays and digital outputs, the lock and
        /// the off-line mode, as the requests left them.</summary>
        public string Display { get { return display; } }
        public bool BacklightOn { get { return backlight; } }
        public bool Relay(int num) { return relays[num]; }
        public bool Output(int num) { return outputs[num]; }
        public bool Locked { get { return locked; } }
        public bool ForcedOffline { get { return forcedOffline; } }

        /// <summary>False makes the terminal unreachable: requests time out (NodeTimeOut).</summary>
        public bool Online { get; set; }
        /// <summary>How long the reader waits for a finger before a capture fails.</summary>
        public TimeSpan CaptureTimeout { get; set; }
        /// <summary>How long the terminal waits for the host's AccessValidation.</summary>
        public TimeSpan ValidationTimeout { get; set; }
        /// <summary>How long a request to an unreachable terminal waits before NodeTimeOut.</summary>
        public TimeSpan ResponseTimeout { get; set; }

        internal Terminal(Link link, byte app, byte node)
        {
            this.link = link;
            App = app;
            Node = node;
            Online = true;
            CaptureTimeout = TimeSpan.FromSeconds(10);
            ValidationTimeout = TimeSpan.FromSeconds(5);
            ResponseTimeout = TimeSpan.FromSeconds(1);
            FactoryNet();
        }

        // ---- what the terminal senses ----

        /// <summary>A finger is laid on the reader. Its minutiae are derived from <paramref name="fingerId"/>,
        /// so the same finger always gives the same template.</summary>
        public void PresentFinger(string fingerId, byte quality = 80)
        {
            lock (gate)
            {
                finger = Minutiae(fingerId);
                fingerQuality = quality;
                if (optBarEnabled) Send("AnsOpticBarrier", (byte)1);
                var waiting = fingerWaiters.ToArray();
                fingerWaiters.Clear();
                foreach (var w in waiting) w(finger);
            }
        }

        public void RemoveFinger() { lock (gate) finger = null; }

        /// <summary>A card is read by reader <paramref name="reader"/>; it stays there until removed.</summary>
        public void PresentCard(byte reader, string cardId)
        {
            lock (gate)
            {
                if (reader < cards.Length) cards[reader] = cardId;
                Send("OnTrack", cardId);
            }
        }

        public void RemoveCard(byte reader) { lock (gate) if (reader < cards.Length) cards[reader] = null; }

        public void PressKey(string key)
        {
            lock (gate)
            {
                pendingKey = key;
                Send("OnKey", key);
            }
        }

        /// <summary>The digital inputs change.</summary>
        public void SetDigitalInputs(byte value)
        {
            lock (gate)
            {
                inputs = value;
                Send("OnDigitalInput", value);
            }
        }

        /// <summary>The terminal has identified user <paramref name="fpid"/> and asks the host whether to
        /// let them in (semi-on-line). In forced off-line mode it decides alone from its user lists.</summary>
        public void RequestIdentification(string fpid, bool v2 = false)
        {
            lock (gate)
            {
                string key = pendingKey;
                pendingKey = "";
                if (locked) { Decide(fpid, key, v2, ID_OFF, 0); return; }
                if (forcedOffline)
                {
                    bool known = users.Contains(fpid) || fpUsers.Exists(u => u.Key == fpid);
                    Decide(fpid, key, v2, known ? ID_OK : ID_DENIED, 0);
                    return;
                }
                var p = new Pending { Fpid = fpid, Key = key, V2 = v2 };
                validation = p;
                p.Timer = new Timer(_ =>
                {
                    lock (gate)
                    {
                        if (validation != p) return;
                        validation = null;
                        Decide(fpid, key, v2, ID_TIMEOUT, 0);
                    }
                }, null, ValidationTimeout, Timeout.InfiniteTimeSpan);
                Send(v2 ? "IdentificationRequestV2" : "IdentificationRequest", fpid);
            }
        }

        /// <summary>The terminal records a fault; it is kept until ClearCrashInfo.</summary>
        public void Crash(string error)
        {
            lock (gate)
            {
                crashError = (error + new string('0', 16)).Substring(0, 16);
                Send("OnCrashInfo", CrashInfo());
            }
        }

        // ---- requests (called by BioNet and BioKSP) ----

        internal byte Request(Func<byte> apply)
        {
            lock (gate)
            {
                if (Online) return apply();
                link.Later(ResponseTimeout, () => Send("NodeTimeOut"));
                return OK;
            }
        }

        internal byte SetUp(byte fw, bool ksp)
        {
            return Request(() =>
            {
                firmware = fw;
                if (ksp) Send("NodeConnected", (byte)2, (byte)0);
                else Send("AnsHotReset");
                return OK;
            });
        }

        internal byte Simple(string answer, params object[] args)
        {
            return Request(() => { Send(answer, args); return OK; });
        }

        internal byte FirmwareVersion(bool complete)
        {
            return complete ? Simple("AnsGetFirmwareVersion3", firmware, (byte)0x10, (byte)0x03)
                            : Simple("AnsGetFirmwareVersion", firmware, (byte)0x10);
        }

        internal byte ActivateOutput(bool relay, byte num, byte time)
        {
            if (num > 3) return BAD_ARGUMENT;
            return Request(() =>
            {
                Send(relay ? "AnsActivateRelay" : "AnsActivateDigitalOutput");
                SetOutput(relay, num, true);
                var timers = relay ? relayTimers : outputTimers;
                if (timers[num] != null) timers[num].Dispose();
                timers[num] = new Timer(_ => { lock (gate) SetOutput(relay, num, false); },
                                        null, TimeSpan.FromMilliseconds(100 * time), Timeout.InfiniteTimeSpan);
                return OK;
            });
        }

        internal byte SwitchOutput(bool relay, byte num, bool on)
        {
            if (num > 3) return BAD_ARGUMENT;
            return Request(() =>
            {
                var timers = relay ? relayTimers : outputTimers;
                if (timers[num] != null) { timers[num].Dispose(); timers[num] = null; }
                Send(relay ? "AnsSwitchRelay" : "AnsSwitchDigitalOutput");
                SetOutput(relay, num, on);
                return OK;
            });
        }

        void SetOutput(bool relay, byte num, bool on)
        {
            (relay ? relays : outputs)[num] = on;
            Send(relay ? "OnStatusRelay" : "OnStatusDigitalOutput", num, (byte)(on ? 1 : 0));
        }

        internal byte TxDigitalInput() { return Simple("OnDigitalInput", inputs); }

        internal byte WriteDisplay(string answer, string text)
        {
            return Request(() => { display = text ?? ""; Send(answer); return OK; });
        }

        internal byte Backlight(string answer, bool on)
        {
            return Request(() => { backlight = on; Send(answer); return OK; });
        }

        internal byte StatusReader(byte reader)
        {
            if (reader >= cards.Length) return BAD_ARGUMENT;
            return Request(() => { Send("AnsGetStatusReader", reader, cards[reader] ?? ""); return OK; });
        }

        internal byte OptBar(bool enable)
        {
            return Request(() =>
            {
                optBarEnabled = enable;
                Send(enable ? "AnsEnableOptBar" : "AnsDisableOptBar", (byte)(enable ? 1 : 0));
                return OK;
            });
        }

        internal byte GetCrashInfo() { return Request(() => { Send("AnsGetCrashInfo", CrashInfo()); return OK; }); }

        internal byte ClearCrashInfo()
        {
            return Request(() => { crashError = "0000000000000000"; Send("AnsClearCrashInfo"); return OK; });
        }

        string CrashInfo()
        {
            return "0000" + NetDefaults[12] + firmware.ToString("X2") + "100300" + crashError;
        }

        internal byte Lock(bool on)
        {
            return Request(() => { locked = on; Send("AnsLock", (byte)(on ? 1 : 0)); return OK; });
        }

        internal byte OfflineMode(bool forced)
        {
            return Request(() => { forcedOffline = forced; Send("AnsOfflineMode", (byte)(forced ? 1 : 0)); return OK; });
        }

        internal byte AccessValidation(byte value)
        {
            return Request(() =>
            {
                var p = validation;
                validation = null;
                if (p == null) { Decide("", "", false, ID_ERROR, value); return OK; }
                p.Timer.Dispose();
                Decide(p.Fpid, p.Key, p.V2, value == 0 ? ID_OK : value == 1 ? ID_DENIED : ID_OFF, value);
                return OK;
            });
        }

        // Answers an access decision and writes it to the transaction log.
        void Decide(string fpid, string key, bool v2, byte result, byte validationValue)
        {
            byte k = (byte)(key.Length > 0 ? key[0] : 0);
            log.Add(new LogRecord { Key = k, Id = LogId(fpid), Op = 1, Result1 = result, Result2 = validationValue, Time = Now().ToString("yyyyMMddHHmmss"), Fpid = fpid });
            if (v2) Send("AnsAutonomousIdentifyV2", result, k, fpid);
            else Send("AnsAutonomousIdentify", result, fpid);
        }

        static byte[] LogId(string fpid)
        {
            uint n;
            if (!uint.TryParse(fpid, out n)) n = 0;
            return new[] { (byte)(n >> 24), (byte)(n >> 16), (byte)(n >> 8), (byte)n };
        }

        internal byte GetTALogCount()
        {
            return Simple("AnsGetTALogCount", OK, (byte)(log.Count >> 8), (byte)log.Count);
        }

        internal byte DelAllTALog() { return Request(() => { log.Clear(); Send("AnsDelAllTALog", OK); return OK; }); }

        internal byte GetTALog(byte hi, byte lo)
        {
            return Request(() =>
            {
                int n = hi * 256 + lo;
                if (n < 1 || n > log.Count)
                {
                    Send("AnsGetTALog1", LOG_END, lo, hi, (byte)0, (byte)0, (byte)0, (byte)0, (byte)0);
                    return OK;
                }
                var r = log[n - 1];
                Send("AnsGetTALog1", OK, lo, hi, r.Key, r.Id[0], r.Id[1], r.Id[2], r.Id[3]);
                Send("AnsGetTALog2", r.Id[0], r.Id[1], r.Id[2], r.Id[3], r.Op, r.Result1, r.Result2, r.Time, r.Fpid);
                return OK;
            });
        }

        internal byte User(string op, string id)
        {
            return Request(() =>
            {
                byte err = OK;
                bool valid = IsUserId(id);
                switch (op)
                {
                    case "AnsUserChk":
                        err = !valid ? USER_BAD_ID : users.Contains(id) ? OK : USER_NOT_FOUND;
                        break;
                    case "AnsUserAdd":
                        err = !valid ? USER_BAD_ID : users.Contains(id) ? USER_EXISTS : users.Count >= 255 ? USER_FULL : OK;
                        if (err == OK) users.Add(id);
                        break;
                    case "AnsUserDel":
                        err = !valid ? USER_BAD_ID : users.Remove(id) ? OK : USER_NOT_FOUND;
                        break;
                    case "AnsUserDelAll":
                        users.Clear();
                        break;
                }
                Send(op, err);
                return OK;
            });
        }

        static bool IsUserId(string id)
        {
            if (id == null || id.Length != 10) return false;
            foreach (char c in id) if (!Uri.IsHexDigit(c)) return false;
            return true;
        }

        internal byte UserNum() { return Request(() => { Send("AnsUserNum", OK, (byte)users.Count); return OK; }); }

        internal byte UserGet(byte num)
        {
            return Request(() =>
            {
                if (num < 1 || num > users.Count) Send("AnsUserGet", USER_NOT_FOUND, num, "");
                else Send("AnsUserGet", OK, num, users[num - 1]);
                return OK;
            });
        }

        internal byte GetConfig(byte param)
        {
            return Request(() =>
            {
                if (param < 1 || param >= config.Length) Send("ErrOpCode");
                else Send("AnsGetConfig", param, config[param]);
                return OK;
            });
        }

        internal byte SetConfig(byte param, byte value)
        {
            return Request(() =>
            {
                if (param < 1 || param >= config.Length) { Send("ErrOpCode"); return OK; }
                config[param] = value;
                Send("AnsSetConfig", param);
                return OK;
            });
        }

        internal byte GetConfigNet(byte param)
        {
            return Request(() =>
            {
                string v;
                if (configNet.TryGetValue(param, out v)) Send("AnsGetConfigNet", param, v);
                else Send("FrameError");
                return OK;
            });
        }

        internal byte SetConfigNet(byte param, string value)
        {
            return Request(() =>
            {
                if (!configNet.ContainsKey(param)) { Send("FrameError"); return OK; }
                configNet[param] = value ?? "";
                Send("AnsSetConfigNet", param);
                return OK;
            });
        }

        internal byte FactoryConfig(byte mode)
        {
            return Request(() =>
            {
                if (mode == 0) Array.Clear(config, 0, config.Length);
                else FactoryNet();
                Send("AnsFactoryConfig");
                return OK;
            });
        }

        void FactoryNet()
        {
            configNet.Clear();
            for (byte p = 1; p <= 16; p++) configNet[p] = NetDefaults[p];
            configNet[31] = "0";
        }

        /// <summary>The terminal restarts to apply its configuration.</summary>
        internal byte ApplyConfig() { return Simple("AnsHotReset"); }

        // ---- fingerprint module behind UART 1 ----

        internal byte OutputUART(byte uart, string ins, string data)
        {
            return Request(() =>
            {
                Send("AnsOutputUART");
                if (uart == 1) Fim(ins ?? "", data ?? "");
                return OK;
            });
        }

        void Fim(string ins, string data)
        {
            switch (ins)
            {
                case "FIM04": case "05":
                    Reply(ins, true, "FIM2030-HV " + firmware.ToString("X2") + ".10");
                    break;
                case "FIM16": case "40":
                    WhenFinger(f => { lastQuality = fingerQuality; lastCaptureGood = f != null; Reply(ins, f != null, f ?? ""); });
                    break;
                case "FIM15": case "D0":
                    WhenFinger(f => Reply(ins, f != null && string.Equals(f, data, StringComparison.OrdinalIgnoreCase), ""));
                    break;
                case "FIM68":
                    // The quality value follows one separator character.
                    Reply(ins, lastCaptureGood, " " + lastQuality.ToString("X8"));
                    break;
                case "FIMFF": case "FF":
                    Option(data);
                    break;
                case "FIM65":
                    DateTime t;
                    bool ok = DateTime.TryParseExact(data.Length >= 14 ? data.Substring(0, 14) : data, "yyyyMMddHHmmss",
                                                     CultureInfo.InvariantCulture, DateTimeStyles.None, out t);
                    if (ok) clockOffset = t - DateTime.Now;
                    Reply(ins, ok, "");
                    break;
                case "FIM66":
                    Reply(ins, true, Now().ToString("yyyyMMddHHmmss") + "00");
                    break;
                case "FIM35":
                    AddFpUser(data);
                    break;
                case "FIM30":
                    var list = new StringBuilder(fpUsers.Count.ToString("X8"));
                    foreach (var u in fpUsers) list.Append(Hex(u.Key)).Append("00");
                    Reply(ins, true, list.ToString());
                    break;
                case "FIM22":
                    string id = IdFromHex(data, 0);
                    Reply(ins, fpUsers.RemoveAll(u => u.Key == id) > 0, "");
                    break;
                case "FIM23":
                    int n = fpUsers.Count;
                    fpUsers.Clear();
                    Reply(ins, true, n.ToString("X8"));
                    break;
                default:
                    Send("AnsInputUART", (byte)1, ins, "00000001");   // unknown instruction
                    break;
            }
        }

        // A module reply: status field, separator, result field ("00000001" = done), then the data.
        void Reply(string ins, bool done, string payload)
        {
            Send("AnsInputUART", (byte)1, ins, "00000000 " + (done ? "00000001" : "00000000") + payload);
        }

        // Runs at once with the finger on the reader, or when one is laid on it, or with null
        // when the capture time runs out.
        void WhenFinger(Action<string> then)
        {
            if (finger != null) { then(finger); return; }
            Action<string> once = null;
            Timer timer = null;
            once = f => { timer.Dispose(); then(f); };
            fingerWaiters.Add(once);
            timer = new Timer(_ => { lock (gate) if (fingerWaiters.Remove(once)) then(null); },
                              null, CaptureTimeout, Timeout.InfiniteTimeSpan);
        }

        // FIMFF frame: "000000" + sub-instruction (2) + parameter (8 hex) + value (8 hex).
        void Option(string data)
        {
            string sub = data.Length >= 8 ? data.Substring(6, 2) : "";
            uint param = 0, value = 0;
            bool ok = data.Length >= 24
                && uint.TryParse(data.Substring(8, 8), NumberStyles.HexNumber, null, out param)
                && uint.TryParse(data.Substring(16, 8), NumberStyles.HexNumber, null, out value);
            if (sub == "44" && ok) fimOptions[param] = value;
            uint current;
            if (sub == "45" && ok && fimOptions.TryGetValue(param, out current))
                Reply("FIM45", true, current.ToString("X8"));
            else
                Reply("FIM" + sub, ok, "");
        }

        // FIM35 frame: function (2), id (hex, ends in "00"), prefix (32), template 1 (808),
        // template 2 (808), time (16).
        void AddFpUser(string data)
        {
            string id = IdFromHex(data, 2);
            int rest = 2 + id.Length * 2 + 2;
            bool ok = id.Length > 0 && data.Length == rest + 32 + 808 + 808 + 16 && !fpUsers.Exists(u => u.Key == id);
            if (ok) fpUsers.Add(new KeyValuePair<string, string>(id, data.Substring(rest + 32, 808 * 2)));
            Reply("FIM35", ok, "");
        }

        static string IdFromHex(string data, int start)
        {
            var id = new StringBuilder();
            for (int i = start; i + 2 <= data.Length; i += 2)
            {
                string pair = data.Substring(i, 2);
                if (pair == "00") break;
                int b;
                if (!int.TryParse(pair, NumberStyles.HexNumber, null, out b)) return "";
                id.Append((char)b);
            }
            return id.ToString();
        }

        static string Hex(string text)
        {
            var sb = new StringBuilder();
            foreach (char c in text) sb.Append(((int)c & 0xFF).ToString("X2"));
            return sb.ToString();
        }

        // 404 bytes of minutiae, fixed for a given finger.
        static string Minutiae(string fingerId)
        {
            uint h = 2166136261;
            foreach (char c in fingerId ?? "") h = (h ^ c) * 16777619;
            var rnd = new Random((int)h);
            var sb = new StringBuilder(808);
            for (int i = 0; i < 404; i++) sb.Append(rnd.Next(256).ToString("X2"));
            return sb.ToString();
        }

        DateTime Now() { return DateTime.Now + clockOffset; }

        void Send(string name, params object[] args) { link.Send(this, name, args); }

        // Reads the sensing commands of one line of the input file.
        internal void Sense(string line)
        {
            var w = line.Trim().Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            if (w.Length == 0) return;
            byte b;
            switch (w[0].ToLowerInvariant())
            {
                case "finger": PresentFinger(w.Length > 1 ? w[1] : "1", w.Length > 2 && byte.TryParse(w[2], out b) ? b : (byte)80); break;
                case "nofinger": RemoveFinger(); break;
                case "card": if (w.Length > 2 && byte.TryParse(w[1], out b)) PresentCard(b, w[2]); break;
                case "nocard": if (w.Length > 1 && byte.TryParse(w[1], out b)) RemoveCard(b); break;
                case "key": if (w.Length > 1) PressKey(w[1]); break;
                case "idreq": if (w.Length > 1) RequestIdentification(w[1], w.Length > 2 && w[2] == "v2"); break;
                case "inputs": if (w.Length > 1 && byte.TryParse(w[1], out b)) SetDigitalInputs(b); break;
                case "crash": if (w.Length > 1) Crash(w[1]); break;
                case "offline": Online = false; break;
                case "online": Online = true; break;
            }
        }

        sealed class LogRecord
        {
            public byte Key, Op, Result1, Result2;
            public byte[] Id;
            public string Time, Fpid;
        }

        sealed class Pending
        {
            public string Fpid, Key;
            public bool V2;
            public Timer Timer;
        }
    }
}
