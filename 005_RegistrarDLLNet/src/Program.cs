/*
 * Registers a fixed set of .NET assemblies for COM by running regasm, choosing the set from the
 * application name given as the first command-line argument. Main maps that name to one or more
 * static groups of DLLs. DLLAplicacion walks each group in order, and RegistrarDLL resolves each
 * entry to a file path, starts regasm with elevation and waits for it to finish. Results are
 * recorded only through GrabarLog, in two append-only log files beside the executable.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;

namespace RegistrarDLLNet
{
    class Program
    {
        /// <summary>
        /// Groups of assemblies that are registered together; Main combines several groups for each
        /// application name. A DLL may appear in more than one group, such as AMCashDro in both
        /// _Tactil and _Gesco.
        /// </summary>
        static List<esTipoDLL> _ComunImpresorasFiscales = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMImpresionFiscal"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMImpresionTicket"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMIFComun"}
        };
        /// <summary>
        /// Main registers this common group after the switch for every non-empty argument list, so
        /// it also runs when the first argument matches no case.
        /// </summary>
        static List<esTipoDLL> _Comun = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMListarUbicaciones"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMEmailFTP"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMCrystalReport"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AmAccesoWEB_COM"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AmOutlookCOM"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMUtilidadesGenericasCOM"}
        };
        static List<esTipoDLL> _Tactil = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMCashGuard"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMCashKeeper"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMTacAsistente"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMUtilTickets"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMCashDro"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="ScanDNI"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMTacClases"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMImpresionTexto"}
        };
        /// <summary>
        /// An empty CarpetaDLL means the DLL is looked up in the executable's own folder rather
        /// than under the parent folder.
        /// </summary>
        static List<esTipoDLL> _KioSystem = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="", NombreDLL="AMPayLink"},
        };
        static List<esTipoDLL> _Gesco = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AmComunicacionesPDA"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AmCriptografia"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMPCPDA"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMLecturasContadoresTerminales"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMGenericoDatos"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMPreOperaciones"},
            new esTipoDLL {CarpetaDLL="", NombreDLL="GesPcMovilidad"},
            new esTipoDLL {CarpetaDLL="", NombreDLL="GesEnlacesWinWeb"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMSigPlusPDF"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMCashDro"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMImpresionTexto"}
        };
        static List<esTipoDLL> _Accesos = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AmAccesosExtCOM"},
        };
        static List<esTipoDLL> _Balneario = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmbCursos"},
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmComunicacionesCOM"},
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmClienteFTPCOM"},
        };
        static List<esTipoDLL> _Presencia = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmHorarios"},
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmNitgenCOM"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="PrecomunicacionesWEB"},
        };
        static List<esTipoDLL> _Hotel = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmhGestorCanales"},
            new esTipoDLL {CarpetaDLL="", NombreDLL="AmClienteFTPCOM"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMSigPlusPDF"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="ScanDNI"},
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMHOTReservasNET"},
        };
        static List<esTipoDLL> _Almazara = new List<esTipoDLL>
        {
            new esTipoDLL {CarpetaDLL="ComunesNet", NombreDLL="AMAlmazarasInformesNET"},
        };

        /// <summary>
        /// One entry to register: NombreDLL is the file name without ".dll", and CarpetaDLL is a
        /// folder relative to the parent of the executable's folder, or empty for the executable's
        /// folder itself.
        /// </summary>
        struct esTipoDLL
        {
            public string NombreDLL;
            public string CarpetaDLL;
        }
        static void Main(string[] args)
        {
            // With no arguments nothing is registered. Only args[0] is read, any further arguments
            // are ignored, and matching is exact and case-sensitive.
            if (args != null && args.Length > 0)
            {
                switch (args[0])
                {
                    case "AMTACTIL":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_ComunImpresorasFiscales);
                        DLLAplicacion(_Tactil);
                        break;

                    case "AMBALNEARIO":
                    case "AMSPA":
                    case "AMSPORT":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_Accesos);
                        DLLAplicacion(_Balneario);
                        break;

                    case "KIOSYSTEM":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_Accesos);
                        DLLAplicacion(_Balneario);
                        DLLAplicacion(_KioSystem);
                        break;

                    case "AMHOTEL":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_Accesos);
                        DLLAplicacion(_Hotel);
                        break;

                    case "AMPRESENCIA":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_Accesos);
                        DLLAplicacion(_Presencia);
                        break;

                    case "AMTPV":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_ComunImpresorasFiscales);
                        DLLAplicacion(_Gesco);
                        break;

                    case "AMGESCO":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_Gesco);
                        break;

                    case "AMALMAZARA":
                        DLLAplicacion(_Comun);
                        DLLAplicacion(_Almazara);
                        break;
                }

                // Runs whatever args[0] was. For a matched name, _Comun has already been
                // registered inside the case, so each of its DLLs goes through regasm a second
                // time.
                DLLAplicacion(_Comun);
            }
        }

        /// <summary>
        /// Registers entries one after another, each waiting for its own regasm process, and a
        /// failed entry does not stop the rest. The per-entry results are not collected and false
        /// is returned in every case, so outcomes are visible only in the logs.
        /// </summary>
        static bool DLLAplicacion(List<esTipoDLL> EjecutarDLL)
        {
            foreach (esTipoDLL registrar in EjecutarDLL)
            {
                RegistrarDLL(registrar);
            }

            return false;
        }

        /// <summary>
        /// Returns true only when regasm exits with code 0. A missing regasm, a missing DLL, a
        /// failed start or a nonzero exit is written to RegistroDLLError.log and yields false
        /// instead of an exception.
        /// </summary>
        static bool RegistrarDLL(esTipoDLL TipoDLL)
        {
            bool Devolver = false;
            string FicheroDLL = TipoDLL.NombreDLL + ".dll";
            string p_str_CarpetaActiva = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string LogError = Path.Combine(p_str_CarpetaActiva, "RegistroDLLError.log");
            string LogProceso = Path.Combine(p_str_CarpetaActiva, "RegistroDLL.log");

            // The root is the parent of the executable's folder, and group folders such as
            // ComunesNet are resolved against it.
            string p_str_CarpetaRaiz = Directory.GetParent(p_str_CarpetaActiva).FullName;


            string p_str_RegAsmPlatform = RuntimeEnvironment.GetRuntimeDirectory().TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string p_str_MsgError = string.Empty;
            string CarpetaDLLs = string.Empty;

            if (string.IsNullOrEmpty(TipoDLL.CarpetaDLL))
            {
                CarpetaDLLs = p_str_CarpetaActiva;
            }
            else
            {
                CarpetaDLLs = TipoDLL.CarpetaDLL;
            }

            // For an executable in C:\App\Bin, ComunesNet gives C:\App\ComunesNet\AMCashDro.dll.
            // An empty CarpetaDLL places the rooted C:\App\Bin in the middle, and Path.Combine
            // discards everything before a rooted segment, giving C:\App\Bin\AmHorarios.dll.
            FicheroDLL = Path.Combine(p_str_CarpetaRaiz, CarpetaDLLs, FicheroDLL);

            try
            {
                #region Registrar control

                // p_str_RegAsmPlatform always ends with a separator (GetRuntimeDirectory gives one
                // on .NET Framework, none on Mono), so plain concatenation gives a valid regasm path.
                // The regasm used is the one of the runtime and bitness running this program.
                if (!File.Exists(p_str_RegAsmPlatform + "regasm.exe"))
                {
                    throw new Exception("Imposible Registrar, falta ejecutable regasm");
                }
                // Both checks run before any process is started, so a missing file is logged with
                // its full resolved path and regasm is never launched.
                if (!File.Exists(FicheroDLL))
                {
                    throw new Exception("Imposible Registrar, falta dll " + FicheroDLL);
                }


                Process pr = new Process();
                //Si estamos usando Windows Vista o superior, el registro requiere elevación
                if (Environment.OSVersion.Version.Major >= 6)
                {
                    // The runas verb takes effect only when the process is started through the
                    // shell. If the elevation prompt is declined, Start throws and the catch logs
                    // the message.
                    pr.StartInfo.Verb = "runas";
                }

                pr.StartInfo.FileName = p_str_RegAsmPlatform + "regasm.exe";
                // /CODEBASE records the DLL's file location in the registry, and /TLB exports and
                // registers a type library. The path is quoted so that folders containing spaces
                // stay one argument.
                pr.StartInfo.Arguments = "/CODEBASE /TLB " + "\"" + FicheroDLL + "\"";
                pr.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                pr.Start();

                // This blocks until regasm ends, which keeps registrations strictly sequential and
                // makes ExitCode readable.
                pr.WaitForExit();

                if (pr.ExitCode == 0)
                {
                    Devolver = true;
                    pr.Dispose();
                    GrabarLog(LogProceso, string.Format("Registro correcto para {0}", FicheroDLL));
                }
                else
                {
                    // The message reads ExitCode and StartInfo before Dispose releases the
                    // process.
                    p_str_MsgError = string.Format("Error al lanzar el proceso. Err number: {0}. FileName:{1}. Arguments:{2}",
                        pr.ExitCode.ToString(), pr.StartInfo.FileName, pr.StartInfo.Arguments);
                    pr.Dispose();

                    GrabarLog(LogError, p_str_MsgError);
                    // The throw passes control to the catch below, which writes err.Message to the
                    // error log again, so a nonzero exit appears there twice.
                    throw new Exception(p_str_MsgError);
                }

                #endregion
            }
            catch (Exception err)
            {
                Devolver = false;
                GrabarLog(LogError, err.Message);
            }

            return Devolver;
        }

        /// <summary>
        /// Appends one timestamped line, creating the file if it does not exist. The file is opened
        /// and closed on every call, so each entry is flushed as soon as it is written.
        /// </summary>
        static void GrabarLog(string FicheroTexto, string descripcion)
        {
            using (StreamWriter sw = new StreamWriter(FicheroTexto, true))
            {
                DateTime ahora = DateTime.Now;
                // Writes the long date, the long time, then the description, formatted with the
                // current culture, for example "<long date> <long time>. Registro correcto para
                // <path>".
                sw.WriteLine("{0} {1}. {2}",
                    ahora.ToLongDateString(),
                    ahora.ToLongTimeString(),
                    descripcion);
            }
        }

    }
}
