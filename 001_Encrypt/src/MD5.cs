/*
 * Hashes text to an MD5 hex string and moves files through DES encryption and decryption. The
 * encrypt and both decrypt methods share one loop: they read a source file in 100-byte chunks into
 * a CryptoStream that writes to a target file. They use the same byte array for key and IV, so
 * only output from the encrypt method decrypts with the others. The database decrypt goes through
 * a temporary file before replacing the database.
 */
using System.Text;
using System.Windows.Forms;
using System.Security.Cryptography;
using System.IO;

namespace Encrypt
{
    public class MD5
    {
        public static string Hase(string pToEncrypt)
        {
            MD5CryptoServiceProvider provider1 = new MD5CryptoServiceProvider();
            // UTF-7 is used rather than UTF-8, so the digest matches a UTF-8 MD5 only for text
            // that both encodings turn into the same bytes.
            byte[] buffer1 = System.Text.Encoding.UTF7.GetBytes(pToEncrypt);
            buffer1 = provider1.ComputeHash(buffer1);
            StringBuilder builder1 = new StringBuilder();
            foreach (byte num1 in buffer1)
            {
                // Each of the 16 hash bytes becomes two lowercase hex digits, giving a
                // 32-character result.
                builder1.AppendFormat("{0:x2}", num1);
            }
            return builder1.ToString();
        }
        
        //档案Nx加密
        public static void DESEncrypt(string strPlain)
        {
            FileStream stream1 = new FileStream(Application.StartupPath + @"\Data\EvvevanData.mdb", FileMode.Open, FileAccess.Read);
            // OpenOrCreate keeps any existing content, so SetLength(0) is needed to truncate an
            // older, longer file.
            FileStream stream2 = new FileStream(strPlain, FileMode.OpenOrCreate, FileAccess.Write);
            stream2.SetLength((long)0);
            byte[] buffer1 = new byte[100];
            int num1 = 0;
            long n = stream1.Length;
            byte[] buffer2 = new byte[] { 0x01, 0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef };
            // Key and IV are the same array object, not a copy.
            byte[] buffer3 = buffer2;
            DESCryptoServiceProvider provider1 = new DESCryptoServiceProvider();
            CryptoStream stream3 = new CryptoStream(stream2, provider1.CreateEncryptor(buffer2, buffer3), CryptoStreamMode.Write);
            while (num1 < n)
            {
                int num2 = stream1.Read(buffer1, 0, 100);
                stream3.Write(buffer1, 0, num2);
                num1 += num2;
            }
            // The CryptoStream must close first so it writes the final padded block. With the
            // default PKCS7 padding, a 100-byte file becomes 104 bytes.
            stream3.Close();
            stream2.Close();
            stream1.Close();
        }

        //档案Nx解密
        public static void DESDecrypt(string strCipher)
        {
            FileStream stream1 = new FileStream(strCipher, FileMode.Open, FileAccess.Read);
            // Plaintext goes to a temp file first. If decryption throws, for example on bad
            // padding at Close, the copy below never runs and the database stays as it was.
            string strTemp = Path.GetTempFileName();
            FileStream stream2 = new FileStream(strTemp, FileMode.OpenOrCreate, FileAccess.Write);
            stream2.SetLength((long)0);
            byte[] buffer1 = new byte[100];
            int num1 = 0;
            long n = stream1.Length;
            byte[] buffer2 = new byte[] { 0x01, 0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef };
            byte[] buffer3 = buffer2;
            DESCryptoServiceProvider provider1 = new DESCryptoServiceProvider();
            CryptoStream stream3 = new CryptoStream(stream2, provider1.CreateDecryptor(buffer2, buffer3), CryptoStreamMode.Write);
            while (num1 < n)
            {
                int num2 = stream1.Read(buffer1, 0, 100);
                stream3.Write(buffer1, 0, num2);
                num1 += num2;
            }
            stream3.Close();
            stream2.Close();
            stream1.Close();
            // The copy overwrites the database, and only then is the temp file removed.
            File.Copy(strTemp, Application.StartupPath + @"\Data\EvvevanData.mdb", true);
            File.Delete(strTemp);
        }

        public static void DESDecryptXMl()
        {
            FileStream stream1 = new FileStream(Application.StartupPath + @"\Data\NxEfvision.Dat", FileMode.Open, FileAccess.Read);
            // Writes the decrypted XML next to the .Dat file and truncates any earlier output.
            FileStream stream2 = new FileStream(Application.StartupPath + @"\Data\NxEfvision.xml", FileMode.OpenOrCreate, FileAccess.Write);
            stream2.SetLength((long)0);
            byte[] buffer1 = new byte[100];
            int num1 = 0;
            long n = stream1.Length;
            byte[] buffer2 = new byte[] { 0x01, 0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef };
            byte[] buffer3 = buffer2;
            DESCryptoServiceProvider provider1 = new DESCryptoServiceProvider();
            CryptoStream stream3 = new CryptoStream(stream2, provider1.CreateDecryptor(buffer2, buffer3), CryptoStreamMode.Write);
            while (num1 < n)
            {
                int num2 = stream1.Read(buffer1, 0, 100);
                stream3.Write(buffer1, 0, num2);
                num1 += num2;
            }
            stream3.Close();
            stream2.Close();
            stream1.Close();
        }
    }
}
