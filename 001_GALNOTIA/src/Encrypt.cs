using System;
using System.Text;
using System.IO;
using System.Security.Cryptography;

namespace GALNOTIA
{
    internal static class Encrypt
    {
        [System.Runtime.InteropServices.DllImport("KERNEL32.DLL", EntryPoint = "RtlZeroMemory")]
        public static extern bool ZeroMemory(IntPtr Destination, int Length);

        /// <summary>
        /// Generate a key for de/encrypting files
        /// </summary>
        public static string GenerateKey()
        {
            DESCryptoServiceProvider desCrypto = (DESCryptoServiceProvider)DESCryptoServiceProvider.Create();
            return ASCIIEncoding.ASCII.GetString(desCrypto.Key);
        }

        public static void EncryptFile(string sInputFilename, string sOutputFilename, string sKey)
        {
            CryptoStream cStream = null;
            FileStream rgbStream = null;
            FileStream fsOutput = null;

            try
            {
                rgbStream = new FileStream(sInputFilename, FileMode.Open, FileAccess.Read);
                fsOutput = new FileStream(sOutputFilename, FileMode.Create, FileAccess.Write);
                
                DESCryptoServiceProvider desCrypto = new DESCryptoServiceProvider();
                desCrypto.Key = System.Text.Encoding.ASCII.GetBytes(sKey);
                desCrypto.IV = System.Text.Encoding.ASCII.GetBytes(sKey);

                ICryptoTransform cryptoTransform = desCrypto.CreateEncryptor();

                cStream = new CryptoStream(fsOutput, cryptoTransform, CryptoStreamMode.Write);

                byte[] bytearrayinput = new byte[rgbStream.Length];
                rgbStream.Read(bytearrayinput, 0, bytearrayinput.Length);
                cStream.Write(bytearrayinput, 0, bytearrayinput.Length);

                cStream.Close();
                rgbStream.Close();
                fsOutput.Close();
            }
            catch
            {
                if (cStream != null) { cStream.Close(); }
                if (rgbStream != null) { rgbStream.Close(); }
                if (fsOutput != null) { fsOutput.Close(); }
            }
        }

        public static bool DecryptFile(string sInputFilename, string sOutputFilename, string sKey)
        {
            bool w_fsDecrypted = false;
            CryptoStream cStream = null;
            StreamWriter fsDecrypted = null;
            FileStream fsInput = null;

            try
            {
                DESCryptoServiceProvider DES = new DESCryptoServiceProvider();
                DES.Key = System.Text.Encoding.ASCII.GetBytes(sKey);
                DES.IV = System.Text.Encoding.ASCII.GetBytes(sKey);
                fsInput = new FileStream(sInputFilename, FileMode.Open, FileAccess.Read);

                ICryptoTransform desDecrypt = DES.CreateDecryptor();
                cStream = new CryptoStream(fsInput, desDecrypt, CryptoStreamMode.Read);

                fsDecrypted = new StreamWriter(sOutputFilename);
                fsDecrypted.Write(new StreamReader(cStream).ReadToEnd());

                cStream.Close();
                fsDecrypted.Flush();
                fsDecrypted.Close();
                fsInput.Close();

                w_fsDecrypted = true;
            }
            catch
            {
                if (fsDecrypted != null)
                {
                    fsDecrypted.Flush();
                    fsDecrypted.Close();
                }

                if (fsInput != null) { fsInput.Close(); }
            }

            return w_fsDecrypted;
        }

    }
}
