using System;
using System.IO;
using System.Windows.Forms;
using Xunit;

namespace shopmanager.Tests
{
    public class PartsTests
    {
        [Fact]
        public void Hase_gives_md5_hex_of_the_password()
        {
            Assert.Equal("e10adc3949ba59abbe56e057f20f883e", Encrypt.MD5.Hase("123456"));
        }

        [Fact]
        public void DES_backup_restores_the_data_file()
        {
            string data = Application.StartupPath + @"\Data\EvvevanData.mdb";
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(data)));
            byte[] original = new byte[1000];
            new Random(7).NextBytes(original);
            File.WriteAllBytes(data, original);
            string bak = Path.Combine(Path.GetTempPath(), "des-" + Guid.NewGuid() + ".bck");

            Encrypt.MD5.DESEncrypt(bak);
            Assert.NotEqual(original, File.ReadAllBytes(bak));
            File.WriteAllBytes(data, new byte[0]);
            Encrypt.MD5.DESDecrypt(bak);

            Assert.Equal(original, File.ReadAllBytes(data));
            File.Delete(bak);
        }

        [Fact]
        public void Journal_appends_to_the_day_file()
        {
            string file = "log//" + DateTime.Now.ToString("yyyyMMdd") + ".log";
            string mark = Guid.NewGuid().ToString();
            journal.journal._journal(mark, "管理员");
            Assert.Contains("Admin：管理员   Content：" + mark, File.ReadAllText(file));
        }

        [Fact]
        public void SetData_splits_a_path_into_items()
        {
            var com = new ComboBox();
            GetData.GetData.SetData(com, @"\a\\b/c");
            Assert.Equal(new object[] { "a", "b", "c" }, new object[] { com.Items[0], com.Items[1], com.Items[2] });
            Assert.Equal(3, com.Items.Count);
        }
    }
}
