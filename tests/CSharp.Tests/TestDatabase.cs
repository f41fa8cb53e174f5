// Test helper (shared by the tests of every part): makes a fresh database, under a name of its own,
// from a schema script that ships with the main code, on the SQL Server stand-in that run-tests.sh
// starts (stubs/SqlServer). The login password is DB_PASSWORD of the machine setting file.
using System;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

// Tests read the machine setting through the process-wide RXPPM_CONF, which a test may point elsewhere
// for a while: the test classes run one after another.
[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace Tests
{
    public static class TestDatabase
    {
        public static string Root
        {
            get
            {
                var dir = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
                while (!File.Exists(Path.Combine(dir.FullName, "All.slnx"))) dir = dir.Parent;
                return dir.FullName;
            }
        }

        public static string Password
        {
            get
            {
                string conf = Environment.GetEnvironmentVariable("RXPPM_CONF") ?? "/etc/mivitia/rxppm.conf";
                return File.ReadAllLines(conf).First(l => l.StartsWith("DB_PASSWORD=")).Substring(12);
            }
        }

        /// <summary>The server as the programs name it: this machine's SQLEXPRESS instance.</summary>
        public static string Server => Environment.MachineName + "\\SQLEXPRESS";

        public static string ConnectionString(string database, string user = "cxp", string password = null) =>
            "Server=" + Server + ";database=" + database + ";User Id=" + user + ";Password=" + (password ?? Password);

        /// <summary>Runs a script such as "001_GALNOTIA/src/Database/galnotia.sql" (batches split on GO)
        /// with its database renamed to a fresh unique name (or to the given name), and returns that name.</summary>
        public static string Create(string script, string name = null)
        {
            string text = File.ReadAllText(Path.Combine(Root, script));
            string db = Regex.Match(text, @"CREATE DATABASE (\w+)").Groups[1].Value;
            name = name ?? db + "_" + Guid.NewGuid().ToString("N").Substring(0, 8);
            text = Regex.Replace(text, @"\b(CREATE DATABASE|USE) " + db + @"\b", "$1 " + name);
            using (var con = new SqlConnection(ConnectionString("master")))
            {
                con.Open();
                foreach (string batch in Regex.Split(text, @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                    if (batch.Trim().Length > 0) new SqlCommand(batch, con).ExecuteNonQuery();
            }
            return name;
        }

        /// <summary>Drops the database of that name if there is one (galnotia, the name that the POS's backup,
        /// the start-up restore and the installer use), with no pooled session left on it.</summary>
        public static void Drop(string name)
        {
            SqlConnection.ClearAllPools();
            using (var con = new SqlConnection(ConnectionString("master")))
            {
                con.Open();
                try { new SqlCommand("DROP DATABASE " + name, con).ExecuteNonQuery(); } catch (SqlException) { }
            }
        }
    }
}
