/*
 * Loads product categories from a parent-linked table into a tree combo box on a background
 * worker. It also adds a close image button to forms, reads one node's text from an XML source,
 * URL-encodes text as GB2312, and reports a control's screen rectangle. NxGetTree clears the box
 * and starts the worker, SetTreeNodeText builds the tree through LoadTreeNode, and the completion
 * handler attaches the result. NxImageButton wires imageButton4_Click, which closes the hosting
 * form, or exits the application when that form is named "Load".
 */
using System;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Drawing;
using System.Data;

namespace shopmanager
{
   public class NxTreeView
    {
       /// <summary>
       /// 加载树
       /// </summary>
       public static void NxGetTree(TreeComboBox.TreeComboBox Com)
       {
           // The old nodes are cleared right away, before the background query starts.
           Com.Nodes.Clear();
           System.ComponentModel.BackgroundWorker NxTest = new System.ComponentModel.BackgroundWorker();  //创建一个后台调用
           NxTest.DoWork += new System.ComponentModel.DoWorkEventHandler(NxBW_DoWork);  //绑定调用
           NxTest.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(NxBW_RunWorkerCompleted);
           // The combo box is passed as the argument so DoWork can hand it back in e.Result.
           // Controls are only touched in the completion handler, which runs after DoWork
           // finishes.
           NxTest.RunWorkerAsync(Com);
       }

       private static void NxBW_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
       {
           // If building the tree threw, e.Error is set and reading e.Result would throw, so only
           // the message is shown.
           if (e.Error != null)
           {
               MessageBox.Show(e.Error.Message);
               return;
           }
           object[] NxResult = (object[])e.Result;
           TreeComboBox.TreeComboBox NxBox = (TreeComboBox.TreeComboBox)NxResult[0];
           TreeNode NxRoot = (TreeNode)NxResult[1];
           if (NxRoot == null) return;
           
           // A container node has no Tag. When it holds two or more categories, its children are
           // copied out and detached before being added as top-level nodes, because a node can sit
           // in only one collection. With no categories at all, the empty container itself goes to
           // the else branch.
           if (NxRoot.Tag == null && NxRoot.Nodes.Count > 1)
           {
               TreeNode[] NxRoots = new TreeNode[NxRoot.Nodes.Count];
               NxRoot.Nodes.CopyTo(NxRoots, 0);
               NxRoot.Nodes.Clear();
               NxBox.NxTV.Nodes.AddRange(NxRoots);
           }
           else
               NxBox.NxTV.Nodes.Add(NxRoot);
          
       }
       private static void NxBW_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
       {
           // Index 0 is the box and index 1 is the tree, matching the casts in the completion
           // handler.
           e.Result = new object[] { e.Argument, SetTreeNodeText() };
       }


       /// <summary>
       /// 设置树结点
       /// </summary>
       public static TreeNode SetTreeNodeText()
       {
           TreeNode tv = new TreeNode();
           StringBuilder NxSql = new StringBuilder();
           NxSql.Append("select * from T_JCZL_SPLB");
           DataTable dt = DataBase.DataBase.SelectDataTable(NxSql.ToString());
           // The whole table is read once and filtered in memory. Rows with parentID 0 become
           // children of the untagged container tv.
           DataRow[] drList = dt.Select("parentID=0");

           foreach (DataRow dr in drList)
           {
               TreeNode rootTN = new TreeNode();
               rootTN.Text = dr["MC"].ToString();
               rootTN.Tag = dr["ID"].ToString();
               rootTN.Expand();
               LoadTreeNode(rootTN.Tag.ToString(), rootTN, dt);
               tv.Nodes.Add(rootTN);
           }
           // With exactly one top-level row, for example ID 5, that node is detached and returned
           // with Tag "5", so it is added as the single root.
           if (tv.Nodes.Count == 1)
           {
               TreeNode single = tv.Nodes[0];
               single.Remove();
               return single;
           }
           return tv;
       }
       private static void LoadTreeNode(string ID, TreeNode tv, DataTable dt)
       {
           TreeNode childTN;
           // ID is concatenated into a DataTable filter expression. The "parentID<>0" term means
           // an ID of "0" matches nothing, so top-level rows never load as their own children. The
           // parent links must form no cycle, because each level recurses.
           DataRow[] childNode = dt.Select("parentID<>0 and parentID=" + ID);
           foreach (DataRow drChild in childNode)
           {
               childTN = new TreeNode();
               childTN.Text = drChild["MC"].ToString();
               childTN.Tag = drChild["ID"].ToString();
               tv.Nodes.Add(childTN);
               LoadTreeNode(childTN.Tag.ToString(), childTN, dt);

           }
       }



       /// <summary>  /// 加载关闭按钮
       /// </summary>
       public static void NxImageButton(Form from1)
       {
           LT.WinForm.ImageButton.ImageButton NximageButton4 = new LT.WinForm.ImageButton.ImageButton();//加载图片按钮
           
               // The button is anchored top-right and placed 30 pixels from the form's right edge.
               NximageButton4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
               NximageButton4.BackColor = System.Drawing.Color.Transparent;
               // The three images (normal, pressed and hover) come from the resource named by
               // GetSet.GetSet.NxPiFuFileName.
               NximageButton4.ButtonImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "colse1");
               NximageButton4.ButtonText = "";
               NximageButton4.Cursor = System.Windows.Forms.Cursors.Arrow;
               NximageButton4.Location = new System.Drawing.Point(from1.Width - 30, 5);
               NximageButton4.MouseClickImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "colse2");
               NximageButton4.MouseOverImage = (Image)NxGetResources.NxGetResources.NxGetVale(GetSet.GetSet.NxPiFuFileName, "colse");
               NximageButton4.Name = "imageButton4";
               NximageButton4.Size = new System.Drawing.Size(22, 22);
               NximageButton4.TabIndex = 80;
               NximageButton4.Click += new LT.WinForm.ImageButton.ImageButton.ClickEventHandler(imageButton4_Click);
              from1.Controls.Add(NximageButton4);
              from1.Padding = new Padding(GetSet.GetSet.NxBorderStype.Left, GetSet.GetSet.NxBorderStype.Top, GetSet.GetSet.NxBorderStype.Right, GetSet.GetSet.NxBorderStype.Down);
              // The button is shifted up by the top border value. For example, width 400 and top 4
              // give (370, 1).
              NximageButton4.Location = new Point(NximageButton4.Location.X, NximageButton4.Location.Y - GetSet.GetSet.NxBorderStype.Top);
       }

       private static void imageButton4_Click(object sender, EventArgs e)
       {
           LT.WinForm.ImageButton.ImageButton NximageButton4 = sender as LT.WinForm.ImageButton.ImageButton;
           // The cast holds because NxImageButton adds the button directly to the form's Controls.
           Form NxF1 = (Form)NximageButton4.Parent;
           if (NxF1.Name == "Load")
           {
               Application.Exit();
               return;
           }
           NxF1.Close();
       }        
      
       /// <summary>
       /// 读取XML文档中指定结点的内容
       /// </summary>
       /// <returns></returns>
       public static string SendMessage(string Context, string NodeName)
       {
           try
           {
               System.Xml.XmlDocument NxDoc = new System.Xml.XmlDocument();
               System.Xml.XmlReaderSettings NxSettings = new System.Xml.XmlReaderSettings();
               NxSettings.DtdProcessing = System.Xml.DtdProcessing.Ignore;
               // Context is opened as a file path or URI, not parsed as XML text. DTDs are
               // skipped, not rejected.
               using (System.Xml.XmlReader NxReader = System.Xml.XmlReader.Create(Context, NxSettings))
               {
                   NxDoc.Load(NxReader);
               }
               // NodeName is an XPath expression. When no node matches, InnerText throws and the
               // catch returns "-1", the same as for a load failure.
               System.Xml.XmlNode NxNode = NxDoc.SelectSingleNode(NodeName);
               return NxNode.InnerText;
           }
           catch
           {
               return "-1";
           }

       }
       

       public static string NxEncoding(string Context)
       {

           Encoding Ncode = Encoding.GetEncoding("gb2312");
           return System.Web.HttpUtility.UrlEncode(Context, Ncode);
       }
   }

    /// <summary>  /// 获取窗体边框大小
    /// </summary>  
    public class NxGetRect
    {
        public static RECT NxRect(IntPtr NxHand)
        {

            RECT lpRect;

            // The result is given in screen coordinates, including the non-client border.
            Control NxC = Control.FromHandle(NxHand);
            // A control without a parent already reports screen bounds. Otherwise the parent
            // converts the bounds, and Right and Bottom equal Left + Width and Top + Height.
            Rectangle NxR = NxC.Parent == null ? NxC.Bounds : NxC.Parent.RectangleToScreen(NxC.Bounds);
            lpRect.Left = NxR.Left; lpRect.Top = NxR.Top; lpRect.Right = NxR.Right; lpRect.Bottom = NxR.Bottom;

            return lpRect;
        }
    }
}
