// Placeholders for the forms that the screen issues build. Until its issue is done, each stands as an empty Form with the
// constructor (and the static members) its callers use, and nothing more; the issue replaces its line here.
using System;
using System.Windows.Forms;

namespace shopmanager
{
    public class 销售退换货 : Form { public 销售退换货(string YWY, ComboBox NxYWY) { } }
    public class 会员管理 : Form { public 会员管理(int i) { } }
    public class 商品选择 : Form { public 商品选择(string Text, string YWY, int i, string YWYID) { } }
    public class 添加会员 : Form { }
    public class 会员修改 : Form
    {
        public 会员修改(string CardNO, string VipName, string MC, string CardPoint, DateTime StartDate, string TolMoney, string TolCount,
            string VipSex, string VipTel, string VipAddress, string MyRemark, DateTime brithday, DataGridViewRow dgvr) { }
    }
    public class 补办新卡 : Form { }
    public class 添加赠送礼品 : Form { }
    public class 会员等级管理2 : Form { }
    public class 进货单修改 : Form { public 进货单修改(DataGridViewRow dgvr) { } }
    public class 换货 : Form { }
    public class 新增类别 : Form { public static bool bo; }
    public class 添加供应商 : Form { public 添加供应商(string quanxian) { } }
    public class 采购退货 : Form { }
    public class Pos : Form
    {
        public static IntPtr NsHand;
        public Pos(Label XSD, TextBox CardNO, Label VipName, Label MC, Label CardPoint, System.Drawing.Color NxBackColor, CheckBox NxCheck,
            DateTimePicker NxDate, ComboBox NxZheKou) { }
    }
    public class 修改 : Form { public 修改(DataGridViewRow dgvr, int index) { } }
    public class 统一折扣 : Form { public 统一折扣(DataGridView dgv, ComboBox NxZheKou) { } }
    public class 商品资料修改 : Form { public 商品资料修改(string id, DataGridViewRow dgvr) { } }
    public class 调价 : Form { public 调价(DataGridViewRow dgvr) { } }
}

namespace shopmanager.NxFrom
{
    public class NxZheKou : Form { }
}
