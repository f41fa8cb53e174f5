using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;
using System.Text.RegularExpressions;
using MiviTia_Installer;

namespace Installer.Database
{
    /// <summary>
    /// The installer's database step: loads the galnotia schema script (galnotia.sql beside the
    /// program), adds the licence data of the company dialog to it and runs it, batch by batch
    /// (split on GO), on the server of the install config (CXP-SERVER.dat written by the
    /// installer), else on this machine's SQLEXPRESS instance.
    /// </summary>
    public static class DatabaseSetup
    {
        private static string script;
        private static readonly Dictionary<string, object> licence = new Dictionary<string, object>();

        private static string ConnectionString(bool master)
        {
            string location = "Server=" + Environment.MachineName + "\\SQLEXPRESS;database=galnotia";
            string config = ResourceKeys.GetString(3760);
            if (File.Exists(config))
            {
                using (StreamReader reader = new StreamReader(config))
                {
                    location = reader.ReadLine() ?? location;
                }
            }
            SqlConnectionStringBuilder builder = new SqlConnectionStringBuilder(RXPPM.GetRXPDB(location));
            if (master)
            {
                builder.InitialCatalog = "master";
            }
            return builder.ConnectionString;
        }

        public static bool LoadScript()
        {
            try
            {
                script = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "galnotia.sql"));
                return true;
            }
            catch
            {
                script = null;
                return false;
            }
        }

        /// <summary>
        /// True when the database server answers the login with its version.
        /// </summary>
        public static bool CheckRegistryVersion()
        {
            try
            {
                using (SqlConnection con = new SqlConnection(ConnectionString(true)))
                {
                    con.Open();
                    return !string.IsNullOrEmpty(con.ServerVersion);
                }
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Adds a last batch that writes the company name, address and number of licences into
        /// tblCONFIG, as parameters. False when no script is loaded or no company was entered.
        /// </summary>
        public static bool ApplyLicenseTokens()
        {
            if (script == null || string.IsNullOrEmpty(RXPPM.LICENSED_ENTITY) || string.IsNullOrEmpty(RXPPM.STREET_ADDRESS))
            {
                return false;
            }
            licence["@COMPANY_NAME"] = RXPPM.LICENSED_ENTITY;
            licence["@ADDRESS"] = RXPPM.STREET_ADDRESS;
            licence["@NUMBER_OF_LICENSES"] = RXPPM.NUM_LICENSE.ToString();
            script += Environment.NewLine + "GO" + Environment.NewLine +
                "DELETE FROM tblCONFIG WHERE TYPE IN ('COMPANY_NAME', 'ADDRESS', 'NUMBER_OF_LICENSES')" + Environment.NewLine +
                "INSERT INTO tblCONFIG VALUES('COMPANY_NAME', @COMPANY_NAME)" + Environment.NewLine +
                "INSERT INTO tblCONFIG VALUES('ADDRESS', @ADDRESS)" + Environment.NewLine +
                "INSERT INTO tblCONFIG VALUES('NUMBER_OF_LICENSES', @NUMBER_OF_LICENSES)" + Environment.NewLine;
            return true;
        }

        /// <summary>
        /// Runs the script's batches in order on one connection; false at the first that fails.
        /// </summary>
        public static bool ExecuteScript()
        {
            if (script == null)
            {
                return false;
            }
            try
            {
                using (SqlConnection con = new SqlConnection(ConnectionString(true)))
                {
                    con.Open();
                    foreach (string batch in Regex.Split(script, @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                    {
                        if (batch.Trim().Length == 0)
                        {
                            continue;
                        }
                        using (SqlCommand cmd = new SqlCommand(batch, con))
                        {
                            foreach (KeyValuePair<string, object> token in licence)
                            {
                                if (batch.Contains(token.Key))
                                {
                                    cmd.Parameters.AddWithValue(token.Key, token.Value);
                                }
                            }
                            cmd.ExecuteNonQuery();
                        }
                    }
                }
                return true;
            }
            catch
            {
                return false;
            }
        }
    }
}
