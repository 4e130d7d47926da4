/*
 * Unit tests for helper classes that need no main window: password hashing, DES backup and
 * restore, the day journal, path splitting, pinyin initials, receipt presets and colour parsing.
 * Several of them change static fields of GetSet or Chinese; only NxDt is put back afterwards.
 */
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
            // Makes sure the Data folder exists before the test file is written.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(data)));
            byte[] original = new byte[1000];
            // Seed 7 gives the same 1000 bytes on every run.
            new Random(7).NextBytes(original);
            File.WriteAllBytes(data, original);
            string bak = Path.Combine(Path.GetTempPath(), "des-" + Guid.NewGuid() + ".bck");

            // Encrypts the data file into bak, which must then differ from the plain bytes.
            Encrypt.MD5.DESEncrypt(bak);
            Assert.NotEqual(original, File.ReadAllBytes(bak));
            // The data file is emptied, so only the restore can bring its bytes back.
            File.WriteAllBytes(data, new byte[0]);
            Encrypt.MD5.DESDecrypt(bak);

            Assert.Equal(original, File.ReadAllBytes(data));
            // A 3-byte backup must fail to decrypt and leave the data file as it was.
            File.WriteAllBytes(bak, new byte[] { 1, 2, 3 });
            Assert.ThrowsAny<Exception>(() => Encrypt.MD5.DESDecrypt(bak));
            Assert.Equal(original, File.ReadAllBytes(data));
            File.Delete(bak);
        }

        [Fact]
        public void Journal_appends_to_the_day_file()
        {
            // The journal writes to one file per day under log.
            string file = "log//" + DateTime.Now.ToString("yyyyMMdd") + ".log";
            string mark = Guid.NewGuid().ToString();
            journal.journal._journal(mark, "管理员");
            Assert.Contains("Admin：管理员   Content：" + mark, File.ReadAllText(file));
        }

        [Fact]
        public void SetData_splits_a_path_into_items()
        {
            var com = new ComboBox();
            // Both "\" and "/" split the path and empty parts are dropped, so "\a\\b/c" gives
            // exactly a, b and c.
            GetData.GetData.SetData(com, @"\a\\b/c");
            Assert.Equal(new object[] { "a", "b", "c" }, new object[] { com.Items[0], com.Items[1], com.Items[2] });
            Assert.Equal(3, com.Items.Count);
        }

        [Fact]
        public void ConvertGetFrist_gives_pinyin_initials_and_keeps_other_characters()
        {
            // Chinese characters become capital initials; letters, digits and the comma are kept,
            // and 鑫 is kept unchanged.
            Assert.Equal("ZSFTea2H，鑫", Chinese.Chinese.ConvertGetFrist("张三丰Tea2号，鑫"));
            var dt = new System.Data.DataTable();
            dt.Columns.Add("Chinese");
            dt.Columns.Add("Pinyin");
            // With NxDt set, 重 is looked up as "chong" and gives lowercase "c", while 庆 still
            // gives "Q".
            dt.Rows.Add("重", "chong");
            Chinese.Chinese.NxDt = dt;
            try
            {
                Assert.Equal("cQ", Chinese.Chinese.ConvertGetFrist("重庆"));
            }
            finally
            {
                // NxDt is reset so other tests use the built-in conversion.
                Chinese.Chinese.NxDt = null;
            }
        }

        [Fact]
        public void Pos_preset_sets_the_receipt_widths()
        {
            // Spaces around the preset and the 尺寸 suffix still select the 76 mm values: width 44
            // and the four percentages.
            GetSet.GetSet._NxPosComboBox = " 宽：76mm尺寸 ";
            Assert.Equal(new[] { 44m, 0.6m, 0.17m, 0.17m, 0.17m }, PosSizes());
            // 自定义尺寸 leaves the values as they were.
            GetSet.GetSet._NxPosComboBox = "自定义尺寸";
            Assert.Equal(new[] { 44m, 0.6m, 0.17m, 0.17m, 0.17m }, PosSizes());
            GetSet.GetSet._NxPosComboBox = "宽：80mm";
            Assert.Equal(new[] { 33m, 0.55m, 0.17m, 0.20m, 0.17m }, PosSizes());
            // Width 50 is then overwritten by the 58 mm preset, which gives the same values as 80
            // mm.
            GetSet.GetSet._NxPosWidth = 50;
            GetSet.GetSet._NxPosComboBox = "宽：58mm尺寸";
            Assert.Equal(new[] { 33m, 0.55m, 0.17m, 0.20m, 0.17m }, PosSizes());
        }

        static decimal[] PosSizes()
        {
            return new[] { GetSet.GetSet._NxPosWidth, GetSet.GetSet._NxMCPercent, GetSet.GetSet._NxSLPercent,
                GetSet.GetSet._NxZKPercent, GetSet.GetSet._NxHJPercent };
        }

        [Fact]
        public void NxGetColor_reads_R_G_B_and_gives_Empty_for_bad_text()
        {
            Assert.Equal(System.Drawing.Color.FromArgb(147, 96, 92), LoadQX.LoadQX.NxGetColor("147,96,92"));
            // Two parts, non-numbers, 300 (outside 0–255) and null all give Color.Empty.
            foreach (string bad in new[] { "147,96", "a,b,c", "300,1,1", null })
                Assert.Equal(System.Drawing.Color.Empty, LoadQX.LoadQX.NxGetColor(bad));
        }
    }
}
