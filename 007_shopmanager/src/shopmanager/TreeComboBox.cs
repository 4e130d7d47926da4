/*
 * Builds a combo box from a borderless text box, a narrow flat button and a TreeView hosted in a
 * ToolStripDropDown that opens beneath the control. The button toggles the drop-down. Clicking a
 * node copies its text into the text box, keeps its Tag in NxTag, closes the drop-down and raises
 * NxValeEvent. Typed text is not matched against the tree; key releases are only forwarded through
 * NxKeyUp.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace TreeComboBox
{
    /// <summary>
    /// 选中的树结点
    /// </summary>
    public class ValeChangedEventArgs : EventArgs
    {
        public ValeChangedEventArgs(TreeNode Node) { this.Node = Node; }

        public TreeNode Node { get; private set; }
    }

    public delegate void ValeChangedEventHandler(object sender, ValeChangedEventArgs e);

    /// <summary>
    /// 下拉类别树的组合框：可输入的文本框加下拉按钮，下拉出 NxTV。点选一个结点后，文本框显示结点文字，
    /// NxTag 为结点的 Tag，并触发 NxValeEvent；文本框里按键松开时触发 NxKeyUp。
    /// </summary>
    public class TreeComboBox : UserControl
    {
        private readonly TextBox NxTB = new TextBox();
        private readonly Button NxBtn = new Button();
        private readonly ToolStripDropDown NxDrop = new ToolStripDropDown();
        /// <summary>
        /// Wraps the TreeView so it can sit in the drop-down. AutoSize is off so that NxShow
        /// decides its size.
        /// </summary>
        private readonly ToolStripControlHost NxHost;

        public event ValeChangedEventHandler NxValeEvent;
        public event KeyEventHandler NxKeyUp;

        public TreeComboBox()
        {
            NxTV = new TreeView();
            NxTV.HideSelection = false;
            NxTV.BorderStyle = BorderStyle.None;
            NxTV.NodeMouseClick += NxTV_NodeMouseClick;
            NxHost = new ToolStripControlHost(NxTV);
            NxHost.AutoSize = false;
            NxHost.Margin = Padding.Empty;
            NxDrop.Padding = Padding.Empty;
            NxDrop.Items.Add(NxHost);

            NxBtn.Dock = DockStyle.Right;
            NxBtn.Width = 20;
            NxBtn.FlatStyle = FlatStyle.Flat;
            NxBtn.FlatAppearance.BorderSize = 0;
            NxBtn.Text = "▼";
            // A 6-point font in the control's font family keeps the arrow within the 20 px button.
            NxBtn.Font = new Font(Font.FontFamily, 6f);
            NxBtn.Click += delegate { NxShow(!NxDrop.Visible); };
            NxTB.Dock = DockStyle.Fill;
            NxTB.BorderStyle = BorderStyle.None;
            // The event is re-raised with the combo box, not the inner text box, as sender.
            NxTB.KeyUp += delegate (object sender, KeyEventArgs e) { if (NxKeyUp != null) NxKeyUp(this, e); };
            BorderStyle = BorderStyle.FixedSingle;
            BackColor = SystemColors.Window;
            Controls.Add(NxTB);
            // The button is added last, so it docks to the right first and the Fill text box takes
            // the remaining width.
            Controls.Add(NxBtn);
            // The height is the text box's preferred height plus 2 px for the FixedSingle border.
            Size = new Size(150, NxTB.PreferredHeight + 2);
        }

        /// <summary>
        /// 下拉出来的类别树
        /// </summary>
        public TreeView NxTV { get; private set; }

        public TreeNodeCollection Nodes { get { return NxTV.Nodes; } }

        /// <summary>
        /// 文本框中的文字
        /// </summary>
        public string NxText { get { return NxTB.Text; } set { NxTB.Text = value; } }

        /// <summary>
        /// 最后点选的结点的 Tag
        /// </summary>
        public object NxTag { get; set; }

        /// <summary>
        /// 打开或收起下拉树
        /// </summary>
        public void NxShow(bool show)
        {
            if (!show)
            {
                NxDrop.Close();
                return;
            }
            // The drop-down is at least 150 px wide, matching the control when the control is
            // wider, and always 220 px tall.
            NxHost.Size = new Size(Math.Max(Width, 150), 220);
            // Showing at (0, Height) in control coordinates places the drop-down directly under
            // the control.
            NxDrop.Show(this, 0, Height);
            NxTV.Focus();
        }

        private void NxTV_NodeMouseClick(object sender, TreeNodeMouseClickEventArgs e)
        {
            // A click on the expand/collapse glyph only toggles the branch; it neither selects the
            // node nor closes the drop-down.
            if (NxTV.HitTest(e.Location).Location == TreeViewHitTestLocations.PlusMinus) return;
            NxTV.SelectedNode = e.Node;
            NxTB.Text = e.Node.Text;
            NxTag = e.Node.Tag;
            NxShow(false);
            // Subscribers see the updated text and NxTag, because the event is raised after both
            // are set and the drop-down is closed.
            if (NxValeEvent != null) NxValeEvent(this, new ValeChangedEventArgs(e.Node));
        }
    }
}
