// Stand-in for the .NET Framework's assembly registration tool (regasm.exe), which Mono lacks.
// There is no COM registry here: it takes regasm's arguments, checks that the named file is a
// .NET assembly, says what it would register and exits 0; a missing or non-.NET file exits 1.
using System;
using System.IO;
using System.Reflection;
using System.Text.RegularExpressions;

namespace RegAsm
{
    static class Program
    {
        // An option is /NAME or /NAME:value; on Linux a file path starts with "/" too.
        static bool IsOption(string arg)
        {
            return Regex.IsMatch(arg, "^/[A-Za-z]+(:.*)?$");
        }

        static int Main(string[] args)
        {
            string file = null;
            foreach (string arg in args)
            {
                if (!IsOption(arg)) file = arg;
            }
            if (file == null)
            {
                Console.Error.WriteLine("RegAsm : error: no input file");
                return 1;
            }
            try
            {
                AssemblyName name = AssemblyName.GetAssemblyName(Path.GetFullPath(file));
                Console.WriteLine("Types registered successfully: {0} ({1}), options {2}",
                    name.FullName, file, string.Join(" ", Array.FindAll(args, IsOption)));
                return 0;
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine("RegAsm : error: unable to load '{0}': {1}", file, ex.Message);
                return 1;
            }
        }
    }
}
