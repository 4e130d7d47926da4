/*
 * Checks LoadQX.QX, NxTreeView.NxGetTree and the NxData unit editor against rows written straight
 * into a data file rebuilt for each test by constructing DataTests. The rights test builds the
 * side list and a page of buttons by hand, names them after T_User headers, and reads their
 * Enabled state after QX. The tree test pumps messages until the tree combo is filled, and the
 * unit test adds a unit through NxData in add mode, then edits it through a second NxData in edit
 * mode on a grid row.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using BSE.Windows.Forms;
using Xunit;

namespace shopmanager.Tests
{
    /// <summary>
    /// LoadQX's rights, the category tree and the unit editor, each on a fresh data file (made as DataTests makes it).
    /// </summary>
    public class ControlsTests
    {
        public ControlsTests()
        {
            new DataTests();
            GetSet.GetSet.NxPiFuFileName = "Default.skin";
        }

        /// <summary>
        /// Writes go straight to the data file, so the code under test meets only these rows and
        /// the shipped ones.
        /// </summary>
        static void X(string sql) { DataBase.DataBase.execnonsql(sql); }

        [Fact]
        public void QX_applies_the_T_User_rights_and_the_admin_keeps_everything()
        {
            var list = new XPanderPanelList();
            var xp = new XPanderPanel();
            list.Controls.Add(xp);
            PictureBox sell = new PictureBox { Name = "QX_SPXS", Image = new Bitmap(64, 64) };
            PictureBox vip = new PictureBox { Name = "QX_HYZL", Image = new Bitmap(64, 64) };
            xp.Controls.Add(sell);
            xp.Controls.Add(vip);
            var pages = new Panel();
            var page = new Panel();
            pages.Controls.Add(page);
            var del = new LT.WinForm.ImageButton.ImageButton { Name = "imageButton53" };
            var add = new LT.WinForm.ImageButton.ImageButton { Name = "imageButton70", Enabled = false };
            page.Controls.Add(del);
            page.Controls.Add(add);
            // Each row is header, QX, QX_State. The expected result pairs them up: QX_SPXS True
            // gives enabled, QX_HYZL False disabled, imageButton53 False disables a button that
            // started enabled, imageButton70 True enables one that started disabled, and QX_JG
            // False clears GetSet.QX_JG.
            foreach (string row in new[] { "'QX_SPXS', True, True", "'QX_HYZL', False, True", "'imageButton53', False, False",
                                           "'imageButton70', True, False", "'QX_JG', False, True" })
                X("insert into T_User (WorkerID, QX_Header, QX, QX_State) values (9901, " + row + ")");
            // QX_JG starts true, so the false expected afterwards comes from its T_User row.
            GetSet.GetSet.QX_JG = true;
            GetSet.GetSet.UserName = "收银员";

            LoadQX.LoadQX.QX(list, "9901", pages);
            Assert.Equal(new[] { true, false, false, true, false },
                new[] { sell.Enabled, vip.Enabled, del.Enabled, add.Enabled, GetSet.GetSet.QX_JG });
            // QX also sets the panel's background colour, checked as 244, 247, 251.
            Assert.Equal(Color.FromArgb(244, 247, 251), xp.CustomColors.BackColor);

            GetSet.GetSet.UserName = "管理员";
            // As 管理员 the four items all end enabled, whatever T_User held for 9901.
            LoadQX.LoadQX.QX(list, "1", pages);
            Assert.Equal(new[] { true, true, true, true }, new[] { sell.Enabled, vip.Enabled, del.Enabled, add.Enabled });
        }

        [Fact]
        public void NxGetTree_fills_the_tree_combo_from_T_JCZL_SPLB()
        {
            // 饮料 hangs under ID 1 and 果汁 under 饮料, making a three-level chain below the root the
            // file already holds.
            X("insert into T_JCZL_SPLB (ID, parentID, MC) values (2, 1, '饮料')");
            X("insert into T_JCZL_SPLB (ID, parentID, MC) values (3, 2, '果汁')");
            var com = new TreeComboBox.TreeComboBox();
            NxTreeView.NxGetTree(com);
            var wait = Stopwatch.StartNew();
            while (com.Nodes.Count == 0 && wait.Elapsed.TotalSeconds < 20) Application.DoEvents();

            TreeNode all = Assert.Single(com.Nodes.Cast<TreeNode>());
            Assert.Equal("所有分类", all.Text);
            Assert.Equal("饮料", all.Nodes[0].Text);
            // Node tags hold category IDs as strings, here "3" for 果汁.
            Assert.Equal("3", all.Nodes[0].Nodes[0].Tag);
        }

        [Fact]
        public void NxData_adds_and_edits_a_unit()
        {
            var grid = new DataGridView();
            using (var add = new NxFrom.NxData(NxFrom.NxManager.NxDW, NxFrom.NxDataType.NxAdd, null, grid))
            {
                add.Show();
                add.Controls["textBox1"].Text = "箱";
                ((Button)add.AcceptButton).PerformClick();
                // After the accept click textBox1 is cleared for another entry, and the grid's
                // DataSource is a DataTable that now includes the new unit with its ID.
                Assert.Equal("", add.Controls["textBox1"].Text);
            }
            var row = ((System.Data.DataTable)grid.DataSource).Select("MC = '箱'").Single();

            var list = new DataGridView();
            new Form().Controls.Add(list);
            list.Columns.Add("ID", "ID");
            list.Columns.Add("MC", "MC");
            list.Rows.Add(row["ID"], "箱");
            // In edit mode NxData takes the grid row and preloads textBox1 from it; the accept
            // click must write the new name to cell 1 and to T_DanWei.
            using (var edit = new NxFrom.NxData(NxFrom.NxManager.NxDW, NxFrom.NxDataType.NxEdit, list.Rows[0], list))
            {
                edit.Show();
                Assert.Equal("箱", edit.Controls["textBox1"].Text);
                edit.Controls["textBox1"].Text = "大箱";
                ((Button)edit.AcceptButton).PerformClick();
            }
            Assert.Equal("大箱", list.Rows[0].Cells[1].Value);
            Assert.Equal("大箱", DataBase.DataBase.SelectDataTable("select MC from T_DanWei where ID = " + row["ID"]).Rows[0]["MC"]);
        }
    }
}
