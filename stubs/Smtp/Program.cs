// Stand-in for the mail server (smtp.live.com:587 as the POS's Environment > Apply sets it): a small
// SMTP server that takes each mail it receives and stores it as a file (<mail dir>/<n>.eml, headers
// and body as sent), with STARTTLS when the client asks for it and AUTH LOGIN/PLAIN accepting any
// credentials. setup.sh makes the certificate and points the configured host name at this machine.
// Usage: OPENSSL_CONF=stubs/Smtp/openssl.cnf dotnet stubs/Smtp/bin/Smtp.dll --mail DIR [--port 587] [--cert CERT.pem --key KEY.pem]
using System;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Security.Authentication;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;
using System.Threading.Tasks;

static class Program
{
    static string mailDir = "mail";
    static X509Certificate2 certificate;
    static int count;

    static void Main(string[] args)
    {
        int port = 587;
        string cert = "/etc/mivitia/smtp/smtp.crt", key = "/etc/mivitia/smtp/smtp.key";
        for (int i = 0; i + 1 < args.Length; i += 2)
        {
            switch (args[i])
            {
                case "--mail": mailDir = args[i + 1]; break;
                case "--port": port = int.Parse(args[i + 1]); break;
                case "--cert": cert = args[i + 1]; break;
                case "--key": key = args[i + 1]; break;
            }
        }
        Directory.CreateDirectory(mailDir);
        count = Directory.GetFiles(mailDir, "*.eml").Length;
        if (File.Exists(cert) && File.Exists(key))
        {
            // Loaded through PKCS#12 so that SslStream can use the private key on every platform.
            using var pem = X509Certificate2.CreateFromPemFile(cert, key);
            certificate = X509CertificateLoader.LoadPkcs12(pem.Export(X509ContentType.Pkcs12), null);
        }
        var listener = new TcpListener(IPAddress.Any, port);
        listener.Start();
        Console.WriteLine("SMTP stand-in on port " + port + ", mail to " + Path.GetFullPath(mailDir) + (certificate == null ? ", no STARTTLS" : ""));
        while (true)
        {
            TcpClient client = listener.AcceptTcpClient();
            Task.Run(() => { try { Serve(client); } catch (Exception ex) { Console.WriteLine(ex.GetBaseException().Message); } finally { client.Close(); } });
        }
    }

    static void Serve(TcpClient client)
    {
        Stream stream = client.GetStream();
        var reader = new StreamReader(stream, Encoding.ASCII);
        var writer = new StreamWriter(stream, Encoding.ASCII) { NewLine = "\r\n", AutoFlush = true };
        string from = null, authUser = null;
        var to = new StringBuilder();
        writer.WriteLine("220 " + Dns.GetHostName() + " ESMTP stand-in");
        string line;
        while ((line = reader.ReadLine()) != null)
        {
            string verb = line.Split(' ')[0].ToUpperInvariant();
            switch (verb)
            {
                case "EHLO":
                    writer.WriteLine("250-" + Dns.GetHostName());
                    if (certificate != null && !(stream is SslStream)) writer.WriteLine("250-STARTTLS");
                    writer.WriteLine("250-AUTH LOGIN PLAIN");
                    writer.WriteLine("250 8BITMIME");
                    break;
                case "HELO": writer.WriteLine("250 " + Dns.GetHostName()); break;
                case "STARTTLS":
                    if (certificate == null || stream is SslStream) { writer.WriteLine("454 TLS not available"); break; }
                    writer.WriteLine("220 Ready to start TLS");
                    var ssl = new SslStream(stream);
                    ssl.AuthenticateAsServer(certificate, false, SslProtocols.Tls | SslProtocols.Tls11 | SslProtocols.Tls12 | SslProtocols.Tls13, false);
                    stream = ssl;
                    reader = new StreamReader(stream, Encoding.ASCII);
                    writer = new StreamWriter(stream, Encoding.ASCII) { NewLine = "\r\n", AutoFlush = true };
                    from = null; to.Clear();
                    break;
                case "AUTH":
                    string[] parts = line.Split(' ');
                    if (parts.Length > 1 && parts[1].ToUpperInvariant() == "PLAIN")
                    {
                        string plain = parts.Length > 2 ? parts[2] : Ask(writer, reader, "");
                        authUser = Encoding.UTF8.GetString(Convert.FromBase64String(plain)).Split('\0')[1];
                    }
                    else
                    {
                        authUser = Encoding.UTF8.GetString(Convert.FromBase64String(parts.Length > 2 ? parts[2] : Ask(writer, reader, "VXNlcm5hbWU6")));
                        Ask(writer, reader, "UGFzc3dvcmQ6");
                    }
                    writer.WriteLine("235 Authentication succeeded");
                    break;
                case "MAIL": from = Address(line); to.Clear(); writer.WriteLine("250 OK"); break;
                case "RCPT":
                    if (from == null) { writer.WriteLine("503 MAIL first"); break; }
                    to.Append(to.Length > 0 ? ", " : "").Append(Address(line));
                    writer.WriteLine("250 OK");
                    break;
                case "DATA":
                    if (to.Length == 0) { writer.WriteLine("503 RCPT first"); break; }
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>");
                    var data = new StringBuilder();
                    data.Append("X-Envelope-From: " + from + "\r\nX-Envelope-To: " + to + "\r\nX-Auth-User: " + authUser +
                        "\r\nX-TLS: " + (stream is SslStream ? "yes" : "no") + "\r\n");
                    while ((line = reader.ReadLine()) != null && line != ".")
                    {
                        data.Append(line.StartsWith("..") ? line.Substring(1) : line).Append("\r\n");
                    }
                    string file = Path.Combine(mailDir, Interlocked.Increment(ref count) + ".eml");
                    File.WriteAllText(file, data.ToString());
                    Console.WriteLine("mail from " + from + " to " + to + " stored in " + file);
                    writer.WriteLine("250 OK stored");
                    from = null; to.Clear();
                    break;
                case "RSET": from = null; to.Clear(); writer.WriteLine("250 OK"); break;
                case "NOOP": writer.WriteLine("250 OK"); break;
                case "QUIT": writer.WriteLine("221 Bye"); return;
                default: writer.WriteLine("502 Command not implemented"); break;
            }
        }
    }

    static string Ask(StreamWriter writer, StreamReader reader, string prompt)
    {
        writer.WriteLine("334 " + prompt);
        return reader.ReadLine();
    }

    static string Address(string line)
    {
        int start = line.IndexOf('<'), end = line.IndexOf('>');
        return start >= 0 && end > start ? line.Substring(start + 1, end - start - 1) : line.Substring(line.IndexOf(':') + 1).Trim();
    }
}
