// Stand-in for the NITGEN fingerprint SDK's .NET wrapper (NITGEN.SDK.NBioBSP), which can't be
// had here. Only the members that the project's code calls are present.
// - The USB reader is a plain stand-in: it reads the finger that a test or a try last set with
//   NBioAPI.PlaceFinger, or else the one written in NBioFinger.txt in the current folder (the
//   NBIO_FINGER environment variable names another file) as "NAME [QUALITY 1-5]", which it then
//   deletes; with none set, Capture and Enroll fail as a reader that timed out.
// - A FIR handle (HFIR) holds the template bytes; its text form is those bytes in Base64.
// - Export to FDx gives each print as a 404-byte template derived from its bytes.
// - NSearch does real 1:N identification in memory: a print matches the user whose stored
//   template bytes equal its own; the database can be saved to and loaded from a file.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace NITGEN.SDK.NBioBSP
{
    /// <summary>
    /// Dispose here only forgets the opened device and returns; the SDK's NBioAPI.Dispose also
    /// releases the native module that the constructor loaded.
    /// </summary>
    public class NBioAPI : IDisposable
    {
        const short ReaderId = 1;
        const short AutoDevice = 255;

        static readonly object fingerLock = new object();
        static byte[] nextFinger;
        static Type.QUALITY nextQuality;

        short openedDevice;

        /// <summary>Puts a finger on the reader: the next Capture or Enroll reads these template
        /// bytes with this quality. Called by tests and tries in place of a real finger.</summary>
        public static void PlaceFinger(byte[] template, Type.QUALITY quality = Type.QUALITY.QUALITY_GOOD)
        {
            lock (fingerLock) { nextFinger = template; nextQuality = quality; }
        }

        /// <summary>The finger that a try of the running program lays on the reader: the same name
        /// always gives the same template.</summary>
        static void PlaceFingerFromFile()
        {
            string file = Environment.GetEnvironmentVariable("NBIO_FINGER") ?? "NBioFinger.txt";
            if (!File.Exists(file)) return;
            string[] words = File.ReadAllText(file).Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
            File.Delete(file);
            if (words.Length == 0) return;
            int quality;
            if (words.Length < 2 || !int.TryParse(words[1], out quality)) quality = (int)Type.QUALITY.QUALITY_GOOD;
            PlaceFinger(System.Text.Encoding.UTF8.GetBytes("finger:" + words[0]), (Type.QUALITY)quality);
        }

        public void Dispose() { openedDevice = 0; }

        public short GetOpenedDeviceID() { return openedDevice; }

        public uint OpenDevice(short deviceId)
        {
            if (deviceId != AutoDevice && deviceId != ReaderId) return Error.DEVICE_OPEN_FAIL;
            openedDevice = ReaderId;
            return Error.NONE;
        }

        public uint CloseDevice(short deviceId)
        {
            if (openedDevice == 0 || (deviceId != AutoDevice && deviceId != openedDevice)) return Error.DEVICE_NOT_OPENED;
            openedDevice = 0;
            return Error.NONE;
        }

        uint ReadFinger(out Type.HFIR fir)
        {
            fir = null;
            if (openedDevice == 0) return Error.DEVICE_NOT_OPENED;
            lock (fingerLock)
            {
                if (nextFinger == null) PlaceFingerFromFile();
                if (nextFinger == null) return Error.CAPTURE_TIMEOUT;
                fir = new Type.HFIR(nextFinger, nextQuality);
                nextFinger = null;
            }
            return Error.NONE;
        }

        public uint Capture(out Type.HFIR capturedFIR) { return ReadFinger(out capturedFIR); }

        public uint Enroll(out Type.HFIR newFIR, Type.FIR_PAYLOAD payload) { return ReadFinger(out newFIR); }

        /// <summary>
        /// The stored template, payload, timeout and window option are ignored, and the audit data
        /// is a copy of the new template. The SDK's Enroll instead opens its own enrollment window
        /// and waits up to the timeout for the finger.
        /// </summary>
        public uint Enroll(Type.HFIR storedTemplate, out Type.HFIR newTemplate, Type.FIR_PAYLOAD payload,
            int timeout, out Type.HFIR auditData, Type.WINDOW_OPTION windowOption)
        {
            uint ret = ReadFinger(out newTemplate);
            auditData = ret == Error.NONE ? new Type.HFIR(newTemplate.Template, newTemplate.Quality) : null;
            return ret;
        }

        public uint GetTextFIRFromHandle(Type.HFIR hFIR, out Type.FIR_TEXTENCODE textFIR, bool isWide)
        {
            textFIR = new Type.FIR_TEXTENCODE();
            if (hFIR == null || hFIR.Template == null) return Error.INVALID_HANDLE;
            textFIR.TextFIR = Convert.ToBase64String(hFIR.Template);
            return Error.NONE;
        }

        /// <summary>Quality of each sample of the enrolled finger (the first finger slot).</summary>
        public uint GetQualityInfo(Type.INPUT_FIR inputFIR, Type.INPUT_FIR auditFIR, out Type.QUALITY_INFO_0 qualityInfo)
        {
            qualityInfo = new Type.QUALITY_INFO_0();
            Type.HFIR fir = inputFIR == null ? null : inputFIR.InputFIR.FIRinBSP;
            if (fir == null || fir.Template == null) return Error.INVALID_HANDLE;
            qualityInfo.Quality[0, 0] = fir.Quality;
            qualityInfo.Quality[0, 1] = auditFIR != null && auditFIR.InputFIR.FIRinBSP != null ? auditFIR.InputFIR.FIRinBSP.Quality : fir.Quality;
            return Error.NONE;
        }

        /// <summary>
        /// Returns NONE with an empty VERSION, while the SDK fills in the version numbers of its
        /// module.
        /// </summary>
        public uint GetVersion(out Type.VERSION version)
        {
            version = new Type.VERSION();
            return Error.NONE;
        }

        /// <summary>Template bytes of an INPUT_FIR, from its handle or from its text form.</summary>
        static byte[] TemplateOf(Type.INPUT_FIR input)
        {
            if (input == null) return null;
            if (input.Form == Type.INPUT_FIR_FORM.HANDLE)
                return input.InputFIR.FIRinBSP == null ? null : input.InputFIR.FIRinBSP.Template;
            if (input.InputFIR.TextFIR == null || string.IsNullOrEmpty(input.InputFIR.TextFIR.TextFIR)) return null;
            try { return Convert.FromBase64String(input.InputFIR.TextFIR.TextFIR); }
            catch (FormatException) { return null; }
        }

        public class Error
        {
            public const uint NONE = 0;
            internal const uint INVALID_HANDLE = 0x0001;
            internal const uint INVALID_PARAMETER = 0x0002;
            internal const uint DEVICE_OPEN_FAIL = 0x0101;
            internal const uint DEVICE_NOT_OPENED = 0x0102;
            internal const uint CAPTURE_TIMEOUT = 0x0201;
            internal const uint ENGINE_NOT_INITIALIZED = 0x0301;
            internal const uint IDENTIFY_FAIL = 0x0302;
            internal const uint USER_NOT_FOUND = 0x0303;
            internal const uint DB_FILE = 0x0304;

            public static string GetErrorDescription(uint code)
            {
                switch (code)
                {
                    case NONE: return "No error";
                    case INVALID_HANDLE: return "Invalid FIR handle or data";
                    case INVALID_PARAMETER: return "Invalid parameter";
                    case DEVICE_OPEN_FAIL: return "Device not found";
                    case DEVICE_NOT_OPENED: return "Device not opened";
                    case CAPTURE_TIMEOUT: return "Capture timeout";
                    case ENGINE_NOT_INITIALIZED: return "Search engine not initialized";
                    case IDENTIFY_FAIL: return "No matching fingerprint found";
                    case USER_NOT_FOUND: return "User not found";
                    case DB_FILE: return "Database file cannot be read or written";
                    default: return "Unknown error";
                }
            }
        }

        public class Type
        {
            public enum FIR_PURPOSE { IDENTIFY = 2 }
            public enum MINCONV_DATA_TYPE { ISO_FDx = 5, ANSI_FDx = 7 }
            public enum INPUT_FIR_FORM { HANDLE = 1, TEXTENCODE = 2 }
            public enum QUALITY { QUALITY_NONE, QUALITY_BAD, QUALITY_POOR, QUALITY_NORMAL, QUALITY_GOOD, QUALITY_EXCELLENT }

            public class HFIR : IDisposable
            {
                static long lastHandle;
                public IntPtr hFIR;
                internal byte[] Template;
                internal QUALITY Quality;

                public HFIR() { }

                internal HFIR(byte[] template, QUALITY quality)
                {
                    Template = (byte[])template.Clone();
                    Quality = quality;
                    hFIR = new IntPtr(System.Threading.Interlocked.Increment(ref lastHandle));
                }

                public void Dispose() { Template = null; }
            }

            public class FIR { }
            public class FIR_PAYLOAD { }
            public class WINDOW_OPTION { }
            public class VERSION { }

            public class FIR_TEXTENCODE
            {
                public string TextFIR;
            }

            public class INPUT_FIR
            {
                public INPUT_FIR_FORM Form;
                public INPUT_FIR_DATA InputFIR = new INPUT_FIR_DATA();
            }

            public class INPUT_FIR_DATA
            {
                public HFIR FIRinBSP;
                public FIR FIR;
                public FIR_TEXTENCODE TextFIR;
            }

            public class QUALITY_INFO_0
            {
                public QUALITY[,] Quality = new QUALITY[11, 2];
            }
        }

        public class Export
        {
            public Export(NBioAPI api) { }

            /// <summary>An HFIR that holds the first dataLength bytes of FDx minutiae.</summary>
            public uint FDxToNBioBSPEx(byte[] data, uint dataLength, Type.MINCONV_DATA_TYPE type,
                Type.FIR_PURPOSE purpose, out Type.HFIR processedFIR)
            {
                processedFIR = null;
                if (data == null || dataLength == 0 || dataLength > data.Length) return Error.INVALID_PARAMETER;
                if (type != Type.MINCONV_DATA_TYPE.ISO_FDx && type != Type.MINCONV_DATA_TYPE.ANSI_FDx) return Error.INVALID_PARAMETER;
                processedFIR = new Type.HFIR(data.Take((int)dataLength).ToArray(), Type.QUALITY.QUALITY_NORMAL);
                return Error.NONE;
            }

            /// <summary>Size of a template in either FDx format, as the callers read it.</summary>
            const int FDxSize = 404;

            /// <summary>The FDx minutiae of an HFIR: one finger with its two samples, each a template
            /// of the format's size derived from the captured print (the same finger always gives the
            /// same template, another finger another).</summary>
            public uint NBioBSPToFDx(Type.HFIR fir, out EXPORT_DATA exportData, Type.MINCONV_DATA_TYPE type)
            {
                exportData = new EXPORT_DATA();
                if (fir == null || fir.Template == null) return Error.INVALID_HANDLE;
                if (type != Type.MINCONV_DATA_TYPE.ISO_FDx && type != Type.MINCONV_DATA_TYPE.ANSI_FDx) return Error.INVALID_PARAMETER;
                uint hash = 2166136261;
                foreach (byte b in fir.Template) hash = (hash ^ b) * 16777619;
                var sample = new TEMPLATE_DATA { Data = new byte[FDxSize] };
                new Random((int)hash).NextBytes(sample.Data);
                exportData.FingerNum = 1;
                exportData.FingerData = new[] { new FINGER_DATA { FingerID = 1, Template = new[] { sample, sample } } };
                return Error.NONE;
            }

            public class EXPORT_DATA
            {
                public byte FingerNum;
                public FINGER_DATA[] FingerData = new FINGER_DATA[0];
            }

            public class FINGER_DATA
            {
                public byte FingerID;
                public TEMPLATE_DATA[] Template;
            }

            public class TEMPLATE_DATA
            {
                public byte[] Data;
            }
        }

        public class IndexSearch : IDisposable
        {
            public IndexSearch(NBioAPI api) { }
            /// <summary>
            /// Reports success without doing anything, while the SDK's IndexSearch.ClearDB empties
            /// its in-memory index.
            /// </summary>
            public uint ClearDB() { return Error.NONE; }
            public void Dispose() { }
        }

        public class NSearch : IDisposable
        {
            const string FileMark = "NSEARCHDB1";
            readonly List<KeyValuePair<uint, byte[]>> db = new List<KeyValuePair<uint, byte[]>>();
            bool initialized;

            public NSearch(NBioAPI api) { }

            public void Dispose() { db.Clear(); initialized = false; }

            public uint InitEngine()
            {
                initialized = true;
                return Error.NONE;
            }

            public uint AddFIR(Type.HFIR fir, uint userId, out FP_INFO[] fpInfo)
            {
                return Add(fir == null ? null : fir.Template, userId, out fpInfo);
            }

            public uint AddFIR(Type.INPUT_FIR inputFIR, uint userId, out FP_INFO[] fpInfo)
            {
                return Add(TemplateOf(inputFIR), userId, out fpInfo);
            }

            uint Add(byte[] template, uint userId, out FP_INFO[] fpInfo)
            {
                fpInfo = new FP_INFO[0];
                if (!initialized) return Error.ENGINE_NOT_INITIALIZED;
                if (template == null) return Error.INVALID_HANDLE;
                db.Add(new KeyValuePair<uint, byte[]>(userId, (byte[])template.Clone()));
                fpInfo = new[] { new FP_INFO { ID = userId } };
                return Error.NONE;
            }

            public uint RemoveUser(uint userId)
            {
                if (!initialized) return Error.ENGINE_NOT_INITIALIZED;
                return db.RemoveAll(e => e.Key == userId) > 0 ? Error.NONE : Error.USER_NOT_FOUND;
            }

            public uint ClearDB()
            {
                db.Clear();
                return Error.NONE;
            }

            public uint GetDataCount(out uint count)
            {
                count = (uint)db.Count;
                return Error.NONE;
            }

            /// <summary>
            /// securityLevel is ignored here, while the SDK uses it to set how close a print must
            /// score to a stored one before it counts as a match.
            /// </summary>
            public uint IdentifyData(Type.HFIR fir, uint securityLevel, out FP_INFO fpInfo)
            {
                fpInfo = new FP_INFO();
                if (!initialized) return Error.ENGINE_NOT_INITIALIZED;
                if (fir == null || fir.Template == null) return Error.INVALID_HANDLE;
                foreach (var e in db)
                {
                    if (e.Value.SequenceEqual(fir.Template))
                    {
                        fpInfo.ID = e.Key;
                        return Error.NONE;
                    }
                }
                return Error.IDENTIFY_FAIL;
            }

            public uint SaveDBToFile(string path)
            {
                try
                {
                    using (var w = new BinaryWriter(File.Create(path)))
                    {
                        w.Write(FileMark);
                        w.Write(db.Count);
                        foreach (var e in db)
                        {
                            w.Write(e.Key);
                            w.Write(e.Value.Length);
                            w.Write(e.Value);
                        }
                    }
                    return Error.NONE;
                }
                catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException)
                {
                    return Error.DB_FILE;
                }
            }

            /// <summary>Replaces the database with the one saved in the file.</summary>
            public uint LoadDBFromFile(string path)
            {
                var loaded = new List<KeyValuePair<uint, byte[]>>();
                try
                {
                    using (var r = new BinaryReader(File.OpenRead(path)))
                    {
                        if (r.ReadString() != FileMark) return Error.DB_FILE;
                        for (int n = r.ReadInt32(); n > 0; n--)
                        {
                            uint id = r.ReadUInt32();
                            loaded.Add(new KeyValuePair<uint, byte[]>(id, r.ReadBytes(r.ReadInt32())));
                        }
                    }
                }
                catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException)
                {
                    return Error.DB_FILE;
                }
                db.Clear();
                db.AddRange(loaded);
                return Error.NONE;
            }

            public class FP_INFO
            {
                public uint ID;
            }
        }
    }
}
