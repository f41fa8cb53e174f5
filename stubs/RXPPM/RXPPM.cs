// Stand-in for the maker's licence and connection module RXPPM, which can't be had (README: stubs).
// Written from its callers in 001, 006 and 007. The database password and the pool's location come
// from this machine's setting /etc/mivitia/rxppm.conf (KEY=value lines; env RXPPM_CONF may name
// another file). Its licence part always refuses a product key.
using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

public static class RXPPM
{
    public static string USER = "cxp";
    public static string POS;
    public static string LICENSED_ENTITY;
    public static string STREET_ADDRESS;
    public static int NUM_LICENSE;

    /// <summary>A value of the machine setting, or "" when the file or key is absent.</summary>
    private static string Setting(string key)
    {
        string path = Environment.GetEnvironmentVariable("RXPPM_CONF") ?? "/etc/mivitia/rxppm.conf";
        if (File.Exists(path))
        {
            foreach (string line in File.ReadAllLines(path))
            {
                int eq = line.IndexOf('=');
                if (eq > 0 && line.Substring(0, eq).Trim() == key)
                {
                    return line.Substring(eq + 1).Trim();
                }
            }
        }
        return "";
    }

    /// <summary>
    /// The whole connection string of the shop database: the location line of CXP-SERVER.dat
    /// ("Server=host\SQLEXPRESS;database=galnotia", or a bare server name) plus the login.
    /// </summary>
    public static string GetRXPDB(string location)
    {
        location = (location ?? "").Trim().TrimEnd(';');
        if (!location.Contains("="))
        {
            location = "Server=" + location + ";database=galnotia";
        }
        return location + ";User ID=" + USER + ";Password=" + Setting("DB_PASSWORD");
    }

    /// <summary>The connection string of the item "pool" database at POOL_LOCATION.</summary>
    public static string GetRXPDBP()
    {
        return GetRXPDB("Server=" + Setting("POOL_LOCATION") + ";database=pool");
    }

    /// <summary>The login the installer's SQLCMD step passes after -U.</summary>
    public static string GetRXPDS()
    {
        return USER;
    }

    /// <summary>This installation's product id, derived from the machine name.</summary>
    public static string GetRXPP()
    {
        byte[] hash;
        using (SHA1 sha = SHA1.Create())
        {
            hash = sha.ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName.ToUpperInvariant()));
        }
        string hex = BitConverter.ToString(hash).Replace("-", "");
        return hex.Substring(0, 5) + "-" + hex.Substring(5, 5) + "-" + hex.Substring(10, 5) + "-" + hex.Substring(15, 5);
    }

    /// <summary>The licence check of a product key: this stand-in refuses every key.</summary>
    public static bool IsValidProductKey(string key)
    {
        return false;
    }
}
