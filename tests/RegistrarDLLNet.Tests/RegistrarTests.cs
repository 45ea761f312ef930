/*
 * Tests start the registration executable as a separate process in a fresh temporary folder and
 * then check the log files it writes beside itself. The constructor builds the app and ComunesNet
 * folders and copies in the exe from the test output directory, and Dispose deletes the whole
 * tree. Place fills folders with copies of the test assembly under product DLL names, and Run
 * starts the exe and waits for it to exit. xUnit creates a new instance for each test, so each
 * test gets its own root.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;

namespace RegistrarDLLNet.Tests
{
    // Runs RegistrarDLLNet.exe as a user does, in an installation-like layout:
    // <root>/app/RegistrarDLLNet.exe and <root>/ComunesNet/*.dll.
    public class RegistrarTests : IDisposable
    {
        /// <summary>
        /// A GUID in "N" format (32 hex digits, no dashes) keeps separate runs from sharing a
        /// folder.
        /// </summary>
        readonly string root = Path.Combine(Path.GetTempPath(), "regdll-" + Guid.NewGuid().ToString("N"));
        readonly string app;

        public RegistrarTests()
        {
            app = Path.Combine(root, "app");
            Directory.CreateDirectory(app);
            Directory.CreateDirectory(Path.Combine(root, "ComunesNet"));
            // If the exe is not in the test output folder, File.Copy throws and every test fails
            // in setup.
            string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RegistrarDLLNet.exe");
            File.Copy(exe, Path.Combine(app, "RegistrarDLLNet.exe"));
        }

        public void Dispose()
        {
            // The recursive delete can only succeed once the exe has released its files, which is
            // why Run waits for exit.
            Directory.Delete(root, true);
        }

        void Run(params string[] args)
        {
            // Arguments are joined with plain spaces and no quoting.
            var psi = new ProcessStartInfo(Path.Combine(app, "RegistrarDLLNet.exe"), string.Join(" ", args))
            {
                UseShellExecute = false,
                WorkingDirectory = root
            };
            using (var p = Process.Start(psi))
            {
                // WaitForExit returns false after 60000 ms, which fails the test.
                Assert.True(p.WaitForExit(60000));
            }
        }

        // Puts a real .NET assembly under the given name.
        void Place(string folder, string name)
        {
            // Copying the running test assembly gives a loadable .NET file under any name.
            File.Copy(typeof(RegistrarTests).Assembly.Location, Path.Combine(folder, name + ".dll"));
        }

        [Fact]
        public void RegistersEachPresentDllOfTheProductAndLogsTheMissingOne()
        {
            string cn = Path.Combine(root, "ComunesNet");
            foreach (var name in new[] { "AMListarUbicaciones", "AMEmailFTP", "AMCrystalReport", "AmAccesoWEB_COM",
                                         "AmOutlookCOM", "AMUtilidadesGenericasCOM", "AmComunicacionesPDA", "AmCriptografia",
                                         "AMPCPDA", "AMLecturasContadoresTerminales", "AMGenericoDatos", "AMPreOperaciones",
                                         "AMSigPlusPDF", "AMCashDro", "AMImpresionTexto" })
                Place(cn, name);
            Place(app, "GesPcMovilidad");
            // GesEnlacesWinWeb, beside the exe, is missing.

            Run("AMGESCO");

            // The logs are read from the app folder even though the working directory is root.
            string[] ok = File.ReadAllLines(Path.Combine(app, "RegistroDLL.log"));
            string[] errors = File.ReadAllLines(Path.Combine(app, "RegistroDLLError.log"));
            // _Comun (6, twice) and _Gesco less the missing DLL (10).
            Assert.Equal(22, ok.Length);
            Assert.Contains(ok, l => l.EndsWith("Registro correcto para " + Path.Combine(cn, "AMCashDro.dll")));
            Assert.Contains(ok, l => l.EndsWith("Registro correcto para " + Path.Combine(app, "GesPcMovilidad.dll")));
            // Twelve of the 22 lines are the six _Comun DLLs logged twice, so this DLL matches
            // twice.
            Assert.Equal(2, ok.Count(l => l.EndsWith(Path.Combine(cn, "AMListarUbicaciones.dll"))));
            Assert.Single(errors);
            Assert.EndsWith("Imposible Registrar, falta dll " + Path.Combine(app, "GesEnlacesWinWeb.dll"), errors[0]);
        }

        [Fact]
        public void WithNoArgumentNothingIsRegisteredAndNoLogIsWritten()
        {
            Place(Path.Combine(root, "ComunesNet"), "AMListarUbicaciones");

            Run();

            Assert.Empty(Directory.GetFiles(app, "*.log"));
        }
    }
}
