// Stand-in for the link layer of KNet.dll that BioNet and BioKSP share: it raises the terminal's
// answers as the link's events, in order, on the SynchronizationContext captured when the link
// was created, and reads the input file through which a try of the running program tells the
// terminal what it senses.
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;

namespace KNet
{
    public abstract class Link
    {
        // Request results.
        internal const byte OK = 0, NOT_OPEN = 1, BAD_ARGUMENT = 2, ALREADY_OPEN = 3;

        /// <summary>Text file (relative to the current folder) whose lines the open link hands to its
        /// terminals and then deletes: "finger ID [QUALITY]", "nofinger", "card READER ID",
        /// "nocard READER", "key K", "idreq FPID [v2]", "inputs BYTE", "crash ERROR", "offline", "online".
        /// The KNET_INPUT environment variable overrides the name.</summary>
        public static string InputFile = Environment.GetEnvironmentVariable("KNET_INPUT") ?? "KNetInput.txt";

        readonly SynchronizationContext context;
        readonly Queue<KeyValuePair<string, object[]>> answers = new Queue<KeyValuePair<string, object[]>>();
        Timer poll;

        protected Link()
        {
            context = SynchronizationContext.Current ?? new SynchronizationContext();
        }

        public string GetVersion()
        {
            return "VER" + typeof(Link).Assembly.GetName().Version;
        }

        internal abstract IEnumerable<Terminal> Terminals { get; }

        internal virtual object[] Arguments(Terminal t, string name, object[] args) { return args; }

        internal void Send(Terminal t, string name, object[] args)
        {
            lock (answers) answers.Enqueue(new KeyValuePair<string, object[]>(name, Arguments(t, name, args)));
            context.Post(_ => RaiseNext(), null);
        }

        void RaiseNext()
        {
            KeyValuePair<string, object[]> a;
            lock (answers)
            {
                if (answers.Count == 0) return;
                a = answers.Dequeue();
            }
            // Raised outside the lock: a handler may call the terminal, whose own lock a timer may
            // hold while it queues an answer.
            var field = GetType().GetField(a.Key, BindingFlags.Instance | BindingFlags.NonPublic);
            var handler = field == null ? null : field.GetValue(this) as Delegate;
            if (handler == null) return;
            try { handler.DynamicInvoke(a.Value); }
            catch (TargetInvocationException e) { ExceptionDispatchInfo.Capture(e.InnerException).Throw(); }
        }

        readonly HashSet<Timer> waiting = new HashSet<Timer>();   // keeps pending timers alive

        internal void Later(TimeSpan delay, Action action)
        {
            Timer t = null;
            lock (waiting)
            {
                t = new Timer(_ =>
                {
                    lock (waiting) waiting.Remove(t);
                    t.Dispose();
                    action();
                }, null, Timeout.InfiniteTimeSpan, Timeout.InfiniteTimeSpan);
                waiting.Add(t);
                t.Change(delay, Timeout.InfiniteTimeSpan);
            }
        }

        protected void Listen(bool on)
        {
            if (poll != null) { poll.Dispose(); poll = null; }
            if (on) poll = new Timer(_ => ReadInput(), null, 500, 500);
        }

        void ReadInput()
        {
            string[] lines;
            try
            {
                if (!File.Exists(InputFile)) return;
                lines = File.ReadAllLines(InputFile);
                File.Delete(InputFile);
            }
            catch (IOException) { return; }
            context.Post(_ =>
            {
                foreach (var line in lines)
                    foreach (var t in Terminals) t.Sense(line);
            }, null);
        }

        internal static bool ValidIp(string ip)
        {
            System.Net.IPAddress a;
            return ip != null && ip.Split('.').Length == 4 && System.Net.IPAddress.TryParse(ip, out a);
        }

        internal static bool ValidPort(int port) { return port > 0 && port < 65536; }
    }
}
