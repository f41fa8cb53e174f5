// Stand-in for the mail server (smtp.live.com:587 as the POS's Environment > Apply sets it): SMTP with
// STARTTLS is the package SmtpServer's; this file's own part is the message store, which keeps each mail
// as a file (<mail dir>/<n>.eml: the envelope and whether it came over TLS as X- lines, then the mail as
// sent). setup.sh makes the certificate in /etc/mivitia/smtp and points the host name at this machine.
// Usage: OPENSSL_CONF=stubs/Smtp/openssl.cnf dotnet stubs/Smtp/bin/Smtp.dll --mail DIR
using System;
using System.Buffers;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Authentication;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using SmtpServer;
using SmtpServer.ComponentModel;
using SmtpServer.Mail;
using SmtpServer.Protocol;
using SmtpServer.Storage;

static class Program
{
    static async Task Main(string[] args)
    {
        int i = Array.IndexOf(args, "--mail");
        string mailDir = i >= 0 && i + 1 < args.Length ? args[i + 1] : "mail";
        Directory.CreateDirectory(mailDir);
        var certificate = X509Certificate2.CreateFromPemFile("/etc/mivitia/smtp/smtp.crt", "/etc/mivitia/smtp/smtp.key");
        var options = new SmtpServerOptionsBuilder()
            .ServerName(Dns.GetHostName())
            .Endpoint(e => e.Port(587).Certificate(certificate).SupportedSslProtocols(SslProtocols.Tls | SslProtocols.Tls12))
            .Build();
        var services = new ServiceProvider();
        services.Add(new FileStore(mailDir));
        Console.WriteLine("SMTP stand-in on port 587, mail to " + Path.GetFullPath(mailDir));
        await new SmtpServer.SmtpServer(options, services).StartAsync(CancellationToken.None);
    }
}

class FileStore : MessageStore
{
    readonly string dir;
    int count;

    public FileStore(string dir)
    {
        this.dir = dir;
        count = Directory.GetFiles(dir, "*.eml").Length;
    }

    public override async Task<SmtpResponse> SaveAsync(ISessionContext context, IMessageTransaction transaction, ReadOnlySequence<byte> buffer, CancellationToken cancellationToken)
    {
        string from = transaction.From.AsAddress(), to = string.Join(", ", transaction.To.Select(m => m.AsAddress()));
        string file = Path.Combine(dir, Interlocked.Increment(ref count) + ".eml");
        using (var stream = File.Create(file))
        {
            await stream.WriteAsync(Encoding.ASCII.GetBytes("X-Envelope-From: " + from + "\r\nX-Envelope-To: " + to +
                "\r\nX-TLS: " + (context.Pipe.IsSecure ? "yes" : "no") + "\r\n"), cancellationToken);
            foreach (ReadOnlyMemory<byte> part in buffer)
            {
                await stream.WriteAsync(part, cancellationToken);
            }
        }
        Console.WriteLine("mail from " + from + " to " + to + " stored in " + file);
        return SmtpResponse.Ok;
    }
}
