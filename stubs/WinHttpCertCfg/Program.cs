// Stand-in for Windows' winhttpcertcfg.exe, run by 003's frmMain after the pfx install to grant an
// account access to the certificate's private key: "-g -c LOCATION\Store -s subject -a account".
// There are no key ACLs for Mono's store here, so the grant is checked against the store (the
// certificate must be there) and recorded as one line in winhttpcertcfg.grants beside this program.
using System;
using System.IO;
using System.Security.Cryptography.X509Certificates;

namespace WinHttpCertCfg
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            string store = Option(args, "-c"), subject = Option(args, "-s"), account = Option(args, "-a");
            if (Array.IndexOf(args, "-g") < 0 || store == null || subject == null || account == null)
            {
                Console.Error.WriteLine("Usage: winhttpcertcfg -g -c LOCAL_MACHINE|CURRENT_USER\\Store -s subject -a account");
                return 1;
            }
            // Mono splits the argument string the way a Unix shell does, so "LOCAL_MACHINE\My" comes
            // in as "LOCAL_MACHINEMy": the backslash after the location is taken as optional.
            string location = store.StartsWith("LOCAL_MACHINE") ? "LOCAL_MACHINE" : store.StartsWith("CURRENT_USER") ? "CURRENT_USER" : "";
            string rest = store.Substring(location.Length);
            if (rest.StartsWith("\\"))
                rest = rest.Substring(1);
            StoreName name;
            if (location == "" || !Enum.TryParse(rest, true, out name))
            {
                Console.Error.WriteLine("Error: invalid certificate store " + store);
                return 1;
            }
            var x509 = new X509Store(name, location == "LOCAL_MACHINE" ? StoreLocation.LocalMachine : StoreLocation.CurrentUser);
            x509.Open(OpenFlags.ReadOnly);
            X509Certificate2Collection found = x509.Certificates.Find(X509FindType.FindBySubjectName, subject, false);
            x509.Close();
            if (found.Count == 0)
            {
                Console.Error.WriteLine("Error: no certificate " + subject + " in " + store);
                return 1;
            }
            string line = string.Format("{0:u} granted {1} access to the private key of {2} ({3}) in {4}{5}",
                DateTime.UtcNow, account, found[0].Subject, found[0].Thumbprint, location + "\\" + name,
                found[0].HasPrivateKey ? "" : " (the store holds no private key for it)");
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "winhttpcertcfg.grants"), line + Environment.NewLine);
            Console.WriteLine(line);
            return 0;
        }

        private static string Option(string[] args, string name)
        {
            int i = Array.IndexOf(args, name);
            return i >= 0 && i + 1 < args.Length ? args[i + 1] : null;
        }
    }
}
