// Stand-in for the payment server (README: stubs), which can't be had: a WCF service on net.tcp
// implementing 004's Ixdara.PAYwarePC.Server.IPAYwarePCServiceEndpoint through 004's own assembly, with
// the transport security and certificate credentials that 001's ClassPPC.InitializeConnection uses.
// Usage: mono PaymentServer.exe --admin PASSWORD[:MMddyy] [--port 31405] [--journal FILE]
// --admin is the password of the server's user "Admin" (the POS's PAYWARE_ADMIN_PASS), optionally with
// the day it expires; every call is written to the journal (default PaymentServer.journal).
using System;
using System.Globalization;
using System.IO;
using System.ServiceModel;
using System.ServiceModel.Description;
using System.Security.Cryptography.X509Certificates;
using System.Threading;
using Ixdara.PAYwarePC.Server;

namespace PaymentServer
{
    static class Program
    {
        const string CERT_NAME = "PPCSignedByCA2";

        static int Main(string[] args)
        {
            int port = 31405;
            string admin = null, journal = "PaymentServer.journal";
            string pfx = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CERT_NAME + ".pfx");
            string pfxPassword = "CERT-PASSWORD-PLACEHOLDER"; // the password 003's frmMain installs it with
            int expiryDays = 90;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                switch (args[i])
                {
                    case "--port": port = int.Parse(args[i + 1]); break;
                    case "--admin": admin = args[i + 1]; break;
                    case "--journal": journal = args[i + 1]; break;
                }
            }
            if (admin == null)
            {
                Console.Error.WriteLine("usage: PaymentServer --admin PASSWORD[:MMddyy] [--port N] [--journal FILE]");
                return 2;
            }

            var service = new PaymentService(Path.GetFullPath(journal), expiryDays);
            int colon = admin.LastIndexOf(':');
            DateTime expires = DateTime.Today.AddDays(expiryDays);
            if (colon > 0 && DateTime.TryParseExact(admin.Substring(colon + 1), "MMddyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime given))
            {
                expires = given;
                admin = admin.Substring(0, colon);
            }
            service.AddUser("Admin", admin, "Administrator", 0, expires);

            var binding = new NetTcpBinding(SecurityMode.Transport);
            binding.Security.Transport.ProtectionLevel = System.Net.Security.ProtectionLevel.EncryptAndSign;
            binding.Security.Transport.ClientCredentialType = TcpClientCredentialType.Certificate;
            binding.MaxBufferSize = int.MaxValue - 1;
            binding.MaxReceivedMessageSize = binding.MaxBufferSize;

            // Under Mono a net.tcp host named localhost listens on every address of this machine.
            var host = new ServiceHost(service, new Uri("net.tcp://localhost:" + port + "/PAYwarePC"));
            host.AddServiceEndpoint(typeof(IPAYwarePCServiceEndpoint), binding, "");
            // One session at a time, each closed before the next is accepted: Mono's net.tcp host loses
            // a connection that comes while another session is open or closing (the POS closes its
            // channel before it opens the next one).
            host.Description.Behaviors.Add(new ServiceThrottlingBehavior { MaxConcurrentSessions = 1 });
            host.Credentials.ServiceCertificate.Certificate = ServiceCertificate(pfx, pfxPassword);
            // The clients' certificate is the same one (PPCSignedByCA2), issued by the CA that 003 installs.
            host.Credentials.ClientCertificate.Authentication.CertificateValidationMode = System.ServiceModel.Security.X509CertificateValidationMode.ChainTrust;
            host.Open();
            Console.WriteLine("PaymentServer listening on port " + port + ", journal " + Path.GetFullPath(journal));
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        /// <summary>PPCSignedByCA2 from LocalMachine\My where the store holds its private key, else from the pfx.</summary>
        static X509Certificate2 ServiceCertificate(string pfx, string password)
        {
            var store = new X509Store(StoreName.My, StoreLocation.LocalMachine);
            store.Open(OpenFlags.ReadOnly);
            foreach (X509Certificate2 c in store.Certificates.Find(X509FindType.FindBySubjectName, CERT_NAME, false))
            {
                if (c.HasPrivateKey)
                {
                    return c;
                }
            }
            return new X509Certificate2(pfx, password);
        }
    }
}
