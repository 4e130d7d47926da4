/*
 * Keeps application-wide settings and session values in static storage that any form can read or
 * write without passing objects around. These include login and message details, window handles,
 * receipt header text, theme colors and images, and the POS receipt column layout. Nearly every
 * member is a static property that reads and writes one private static field with no checks, so a
 * value is whatever the last writer stored. An unset value reads as its type's default (null,
 * false, 0, IntPtr.Zero, Color.Empty). NxKunColor parses the R,G,B text in NxKuCunColor into a
 * Color, and the write-only _NxPosComboBox copies a Pos58Size or Pos76Size preset into the five
 * POS layout fields.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace GetSet
{
    /// <summary>
    /// Being static, the class cannot be instantiated, and its fields live as long as the
    /// application domain. No member resets them, so every value persists until some caller
    /// overwrites it. Many public names differ from their backing fields only by case or by a
    /// leading underscore, and C# treats each spelling as a separate member.
    /// </summary>
    public static class GetSet
    {


         /// <summary>
         /// Starts bgW1 on a thread-pool thread. bgW1 is a public field that starts as null, so a
         /// caller must first assign a BackgroundWorker with its DoWork handler attached; otherwise
         /// this throws NullReferenceException. Nothing in this class starts bgW2, so callers drive
         /// that worker directly.
         /// </summary>
         public static void StarbgW1()
         {
             // RunWorkerAsync throws InvalidOperationException if the worker is still busy from an
             // earlier start, so a second StarbgW1 must wait until RunWorkerCompleted has fired.
             bgW1.RunWorkerAsync();
         }

        #region 定义转换值
        //conversions
        private static string alarm;
        /// <summary>
        /// Pass-through to alarm. It reads null until some caller assigns text, and nothing here
        /// validates the content.
        /// </summary>
        public static string Alarm { get { return alarm; } set { alarm = value; } }


        /// <summary>
        /// DateTime is a value type, so this field can never hold null. Until it is assigned it
        /// reads as default(DateTime), which equals DateTime.MinValue, so code checking for "no
        /// date set" has to compare against that value.
        /// </summary>
        private static DateTime _NxSetDate;
        /// <summary>
        /// 控制Date类型为空值判断
        /// </summary>
        public static DateTime NxSetDate
        {
            // Returns a copy of the stored struct, so changing the returned value never changes
            // the stored date.
            get
            {
                return _NxSetDate;
            }
            set
            {
                _NxSetDate = value;
            }
        }

        /// <summary>
        /// A separate flag from _KunCun further down. Setting one never changes the other, and both
        /// read false until assigned.
        /// </summary>
        private static bool _NxUserKuChun;
        /// <summary>
        /// 控制库存是否显示的
        /// </summary>
        public static bool NxUserKuChun
        {
            get { return _NxUserKuChun; }
            set { _NxUserKuChun = value; }
        }

        /// <summary>
        /// One of six independent IntPtr slots in this class (NxMainHandle, MyNxMainHandle,
        /// MainHwnd, _intptr, Myintptr, MyIntPtr). None of them updates another, and each reads
        /// IntPtr.Zero until a caller stores a handle.
        /// </summary>
        private static IntPtr _NxMainHandle;
        /// <summary>
        /// 获取NxMain的句柄
        /// </summary>
        public static IntPtr NxMainHandle
        {
            get
            {
                return _NxMainHandle;
            }
            set
            {
                _NxMainHandle = value;
            }
        }

        /// <summary>
        /// Stored separately from NxMainHandle. A caller that needs both must set both, because
        /// writing one leaves the other untouched.
        /// </summary>
        private static IntPtr _MyNxMainHandle;
        /// <summary>
        /// 设置NxMain的当前句柄
        /// </summary>
        public static IntPtr MyNxMainHandle { get { return _MyNxMainHandle; } set { _MyNxMainHandle = value; } }

        /// <summary>
        /// A boolean kept apart from NxSetDate. Assigning a date does not switch this flag on, and
        /// it reads false until set.
        /// </summary>
        private static bool _NxSetDateTime;
        public static bool NxSetDateTime { get { return _NxSetDateTime; } set { _NxSetDateTime = value; } }


        /// <summary>
        /// 开启一个bgW1的线程
        /// </summary>
        public static BackgroundWorker bgW1 = null;
        /// <summary>
        /// 开启一个线程bgW2
        /// </summary>
        public static BackgroundWorker bgW2 = null;

        /// <summary>
        /// 1为编辑模式
        /// </summary>
        public static bool edit = false;

        /// <summary>
        /// Holds the text exactly as given and does no lookup or trimming. It reads null before the
        /// first write.
        /// </summary>
        private static string _WorkerID;
        /// <summary>
        /// 设置用户编号
        /// </summary>
        public static string WorkerID { get { return _WorkerID; } set { _WorkerID = value; } }

        /// <summary>
        /// The field SendMessagetime and the property SendMessageTime differ only in letter case.
        /// Inside the class either name reaches the same value, because the accessors add no logic.
        /// </summary>
        private static bool SendMessagetime;
        /// <summary>
        /// 设置一个参数是否发送消息时间
        /// </summary>
        public static bool SendMessageTime
        {
            get
            {
                return SendMessagetime;
            }
            set
            {
                SendMessagetime = value;
            }

        }

        /// <summary>
        /// 指定一个消息框
        /// </summary>
        public static ListView SendMessagebox
        {
            // Only the reference to the ListView is kept, so items added through this property
            // appear in the form's own control. Windows Forms controls may only be touched on the
            // thread that created them, so code running in bgW1's or bgW2's DoWork must marshal
            // calls through Control.Invoke.
            get
            {
                return Sendmessagebox;
            }
            set
            {
                Sendmessagebox = value;
            }
        }

        /// <summary>
        /// Declared after its property. C# does not care about member order, so this field is still
        /// the storage behind SendMessagebox.
        /// </summary>
        private static ListView Sendmessagebox;

        /// <summary>
        /// Reads as DateTime.MinValue until assigned, like _NxSetDate. Because it is a struct,
        /// every read returns its own copy.
        /// </summary>
        private static DateTime Sendtime;
        /// <summary>
        /// 发送时间
        /// </summary>
        public static DateTime SendTime
        {
            get
            {
                return Sendtime;
            }
            set
            {
                Sendtime = value;
            }
        }

        /// <summary>
        /// SendUsername and SendUserName differ only in case. This value is independent of UserName
        /// further down, so setting one does not fill the other.
        /// </summary>
        private static string SendUsername;
        /// <summary>
        /// 发送用户
        /// </summary>
        public static string SendUserName
        {
            get { return SendUsername; }
            set { SendUsername = value; }
        }

        private static string SendSumn;
        /// <summary>
        /// 发送人的身份
        /// </summary>
        public static string SendSum
        {
            get
            {
                return SendSumn;
            }
            set
            {
                SendSumn = value;
            }
        }

        private static string SendUserpass;
        /// <summary>
        /// 发送人的密码
        /// </summary>
        public static string SendUserPass
        {
            get
            {
                return SendUserpass;
            }
            set
            {
                SendUserpass = value;
            }
        }

        private static string Sendcontext;
        /// <summary>
        /// 发送消息的内容
        /// </summary>
        public static string SendContext
        {
            get
            {
                return Sendcontext;
            }
            set
            {
                Sendcontext = value;
            }
        }

        /// <summary>
        /// Holds only the most recent server message. A second write before anyone reads replaces
        /// the first, because nothing here queues messages.
        /// </summary>
        private static string etesnMsg;

        /// <summary>
        /// 来自服务器的消息
        /// </summary>
        public static string EtesnMsg
        {
            get
            {
                return etesnMsg;
            }
            set
            {
                etesnMsg = value;
            }
        }

        /// <summary>
        /// Holds only the latest user message, separately from EtesnMsg. The two slots never
        /// overwrite each other.
        /// </summary>
        private static string _RecMsg;

        /// <summary>
        /// 来自用户的消息
        /// </summary>
        public static string RecMsg
        {
            get
            {
                return _RecMsg;
            }
            set
            {
                _RecMsg = value;
            }
        }

        /// <summary>
        /// Backs the bool property NxXs. Its string counterpart NxXS differs only in the case of
        /// the last letter, so the compiler picks by exact spelling and callers must use the right
        /// one for the type they need.
        /// </summary>
        private static bool _NXXS;

        /// <summary>
        /// 设置增减
        /// </summary>
        public static bool NxXs
        {
            get
            {
                return _NXXS;
            }
            set
            {
                _NXXS = value;
            }
        }

        /// <summary>
        /// Backs NxXS, the string partner of the bool NxXs. Both are independent; setting the flag
        /// does not set any text.
        /// </summary>
        private static string NxXSstr;
        /// <summary>
        /// 设置增减显示的信息
        /// </summary>
        public static string NxXS
        {
            get
            {
                return NxXSstr;
            }

            set
            {
                NxXSstr = value;
            }
        }

        /// <summary>
        /// This property and the ones that follow (_QuDan, _AutoDenlu, _Title, _tuoPan, _KunCun,
        /// _FilePath, _XFJF, _XSW, _HuiYuanShengj, _Tv, _intptr) put the underscore on the public
        /// name and leave it off the private field. Callers outside the class must use the
        /// underscored spelling.
        /// </summary>
        private static string VIpAigo;
        /// <summary>
        /// 是会员用户
        /// </summary>
        public static string _VIpAigo
        {
            get
            {
                return VIpAigo;
            }
            set
            {
                VIpAigo = value;
            }
        }

        /// <summary>
        /// Stored as a string, not a bool. Whatever text is assigned is returned unchanged, and no
        /// value is treated as true or false here.
        /// </summary>
        private static string QuDan;
        /// <summary>
        /// 是渠道用户
        /// </summary>
        public static string _QuDan
        {
            get
            {
                return QuDan;
            }
            set
            {
                QuDan = value;
            }
        }

        /// <summary>
        /// A long, so it reads 0 until assigned. Negative values are accepted, because the setter
        /// does no range check.
        /// </summary>
        private static long shuliang;
        /// <summary>
        /// 操作的数量
        /// </summary>
        public static long SHuLiang
        {
            get
            {
                return shuliang;
            }
            set
            {
                shuliang = value;
            }
        }


        /// <summary>
        /// Kept as raw text, not a DateTime. Nothing here parses it, so a caller that needs a time
        /// value must convert it and handle text that fails to parse.
        /// </summary>
        private static string _NxTime;
        /// <summary>
        /// 获取服务器的时间
        /// </summary>
        public static string NxTime
        {
            get
            {
                return _NxTime;
            }
            set
            {
                _NxTime = value;
            }
        }

        /// <summary>
        /// 保存主窗体句柄，在FMain里
        /// </summary>
        public static IntPtr MainHwnd
        {
            // Stores the main window handle apart from NxMainHandle, MyNxMainHandle and MyIntPtr.
            // A form that publishes its handle must write to the slot its readers expect.
            get
            {
                return mainHwnd;
            }
            set
            {
                mainHwnd = value;
            }
        }
        private static IntPtr mainHwnd;

        /// <summary>
        /// 随机数
        /// </summary>
        public static string LoadRadom
        {

            // Only stores the text handed to it; no random value is produced here. It reads null
            // until a caller supplies one.
            get
            {
                return loadUrlrandom;
            }
            set
            {
                loadUrlrandom = value;
            }
        }
        private static string loadUrlrandom;

        /// <summary>
        /// 设置自动登录
        /// </summary>
        public static string _AutoDenlu
        {
            get
            {
                return AutoDenlu;
            }
            set
            {
                AutoDenlu = value;
            }
        }
        /// <summary>
        /// Declared below its property _AutoDenlu. It is a string, so any text, including null,
        /// passes straight through.
        /// </summary>
        private static string AutoDenlu;
        /// <summary>
        /// 定义SetFrmMain的设置文件类型的全局路径变量
        /// </summary>
        public static string SetPath
        {
            // SetPath reads and writes the private field SetFile. No path normalising or existence
            // check takes place.
            get
            {
                return SetFile;
            }
            set
            {
                SetFile = value;
            }

        }
        private static string SetFile;


        /// <summary>
        /// The field QX_Zk and property QX_ZK differ only in the case of the last letter. The flag
        /// reads false until set, so by default it is off.
        /// </summary>
        private static bool QX_Zk;
        /// <summary>
        /// 定义权限折扣的
        /// </summary>
        public static bool QX_ZK
        {
            get
            {
                return QX_Zk;
            }
            set
            {
                QX_Zk = value;

            }

        }

        /// <summary>
        /// Same pattern as QX_ZK: QX_Jg and QX_JG differ only in case, and the flag reads false
        /// until assigned.
        /// </summary>
        private static bool QX_Jg;
        /// <summary>
        /// 定义权限价格的
        /// </summary>
        public static bool QX_JG
        {
            get
            {
                return QX_Jg;
            }
            set
            {
                QX_Jg = value;
            }
        }


        /// <summary>
        /// 定义系统标题
        /// </summary>
        public static string _Title
        {
            // Holds only the title text; no form caption changes when it is set, because the
            // setter just stores the string.
            get
            {
                return title;
            }
            set
            {
                title = value;
            }
        }
        private static string title;


        /// <summary>
        /// Reads false until set. Storing a value here does not show or hide any tray icon by
        /// itself; readers act on it.
        /// </summary>
        private static bool tuoPan;
        /// <summary>
        /// 控制窗体托盘
        /// </summary>
        public static bool _tuoPan
        {
            get
            {
                return tuoPan;
            }
            set
            {
                tuoPan = value;

            }
        }

        /// <summary>
        /// Independent of NxUserKuChun. Each flag keeps its own value.
        /// </summary>
        private static bool KunCun;
        /// <summary>
        /// 控制连锁是否显示库存
        /// </summary>
        public static bool _KunCun
        {
            get
            {
                return KunCun;
            }
            set
            {
                KunCun = value;
            }
        }


        /// <summary>
        /// Path text only; the setter neither checks that the file exists nor opens it.
        /// </summary>
        private static string FilePath;


        /// <summary>
        /// 打开文件路径
        /// </summary>
        public static string _FilePath
        {
            get
            {
                return FilePath;
            }
            set
            {
                FilePath = value;
            }

        }


        /// <summary>
        /// 小分接分
        /// </summary>
        private static string XFJF;
        /// <summary>
        /// A string, so no numeric meaning or range is enforced. Callers converting it must handle
        /// null and text that is not a number.
        /// </summary>
        public static string _XFJF
        {
            get
            {
                return XFJF;
            }
            set
            {
                XFJF = value;
            }

        }


        /// <summary>
        /// 小数点位
        /// </summary>
        private static string XSW;
        /// <summary>
        /// Also kept as text. Code that needs the count as a number has to parse it, and a parse of
        /// null or non-digits will fail at that point, not here.
        /// </summary>
        public static string _XSW
        {
            get
            {
                return XSW;
            }
            set
            {
                XSW = value;
            }

        }


        /// <summary>
        /// 控制会员升级
        /// </summary>
        private static bool HuiYuanShengj;
        /// <summary>
        /// The backing field sits above this property with the doc comment attached to it. The flag
        /// reads false until assigned.
        /// </summary>
        public static bool _HuiYuanShengj
        {
            get
            {
                return HuiYuanShengj;
            }
            set
            {
                HuiYuanShengj = value;
            }
        }


        /// <summary>
        /// Stores a reference to a TreeView owned by some form. The same thread rule as
        /// SendMessagebox applies, and the reference stays reachable here after that form closes.
        /// </summary>
        public static TreeView _Tv
        {
            get
            {

                return Tv;

            }
            set
            {
                Tv = value;
            }

        }

        private static TreeView Tv;

        /// <summary>
        /// Separate from SendUserName. Logging in through one path does not fill the other.
        /// </summary>
        public static string UserName
        {
            get
            {
                return username;
            }
            set
            {
                username = value;
            }
        }

        private static string username;


        /// <summary>
        /// Kept apart from SendUserPass. The text is returned exactly as stored.
        /// </summary>
        public static string UserPaw
        {
            get
            {
                return userpaw;
            }
            set
            {
                userpaw = value;
            }
        }

        private static string userpaw;


        /// <summary>
        /// 是否显示pos收银的光标
        /// </summary>
        private static bool Poscursor;
        /// <summary>
        /// The doc comment sits on the backing field Poscursor just above. The property reads false
        /// until set.
        /// </summary>
        public static bool PosCursor
        {

            get
            {
                return Poscursor;
            }
            set
            {
                Poscursor = value;
            }
        }

        /// <summary>
        /// Url1, Url2 and Url3 are three independent slots. Only Url1 carries a doc comment, and
        /// none of them is checked for format.
        /// </summary>
        private static string url1;
        /// <summary>
        /// 广告链接地址
        /// </summary>
        public static string Url1
        {
            get
            {
                return url1;
            }
            set
            {
                url1 = value;
            }
        }

        private static string url2;
        public static string Url2
        {
            get
            {
                return url2;
            }
            set
            {
                url2 = value;
            }
        }

        private static string url3;
        public static string Url3
        {
            get
            {
                return url3;
            }
            set
            {
                url3 = value;
            }
        }

        private static IntPtr intptr;
        /// <summary>
        /// 全局的IntPtr
        /// </summary>
        public static IntPtr _intptr
        {
            get
            {
                return intptr;
            }
            set
            {
                intptr = value;
            }
        }

        private static IntPtr intptr1;
        public static IntPtr Myintptr
        {
            get
            {
                return intptr1;
            }
            set
            {
                intptr1 = value;
            }
        }


        /// <summary>
        /// Despite its name, this field stores the NxKuCunColor text. The text is expected as three
        /// comma-separated integers such as "255,0,0", and NxColor parses it on every NxKunColor
        /// read.
        /// </summary>
        private static string smallprinter;
        /// <summary>
        /// 库存颜色（R,G,B）
        /// </summary>
        public static string NxKuCunColor
        {
            get
            {
                return smallprinter;
            }
            set
            {
                smallprinter = value;
            }
        }


        /// <summary>
        /// Reads false until assigned, so by default this flag is off.
        /// </summary>
        private static bool afterXFPrint;
        /// <summary>
        /// 收银开钱箱的
        /// </summary>
        public static bool AfterXFPrint
        {
            get
            {
                return afterXFPrint;
            }
            set
            {
                afterXFPrint = value;
            }
        }


        /// <summary>
        /// 控制58小票的
        /// </summary>
        private static bool pos58aigo;
        /// <summary>
        /// Independent of _NxPosComboBox. Choosing the 58mm preset there does not turn this flag
        /// on, and setting this flag loads no layout values.
        /// </summary>
        public static bool Pos58aigo
        {
            get
            {
                return pos58aigo;
            }
            set
            {
                pos58aigo = value;
            }
        }

        /// <summary>
        /// The public name is spelled SamllHead, so callers must use that exact spelling. The text
        /// is stored unchanged.
        /// </summary>
        private static string smallhead;
        /// <summary>
        /// 小票的店名
        /// </summary>
        public static string SamllHead
        {
            get
            {
                return smallhead;
            }

            set
            {
                smallhead = value;
            }

        }

        private static string smallTel;
        /// <summary>
        /// 小票的手机
        /// </summary>
        public static string SmallTel
        {
            get
            {
                return smallTel;
            }
            set
            {
                smallTel = value;
            }
        }

        private static string smalladress;
        /// <summary>
        /// 小票的地址
        /// </summary>
        public static string SmallAdress
        {
            get
            {
                return smalladress;
            }
            set
            {
                smalladress = value;
            }
        }


        /// <summary>
        /// The copy count is kept as a string, so nothing limits it to a positive number. A reader
        /// must parse it before use.
        /// </summary>
        private static string copys;
        /// <summary>
        /// 小票的份数
        /// </summary>
        public static string Copys
        {
            get
            {
                return copys;
            }
            set
            {
                copys = value;
            }
        }

        /// <summary>
        /// One more handle slot, distinct from Myintptr and _intptr despite the similar names. Each
        /// keeps its own value.
        /// </summary>
        private static IntPtr MyintPtr;
        /// <summary>
        /// 获取本窗体的句柄
        /// </summary>
        public static IntPtr MyIntPtr
        {
            get
            {
                return MyintPtr;
            }

            set
            {
                MyintPtr = value;
            }
        }


        /// <summary>
        /// One of three skin-name slots (SkinFile, NxPiFuFileName, NxSkin). Writing one leaves the
        /// other two unchanged.
        /// </summary>
        private static string skinfile;
        /// <summary>
        /// 保存本地中设置的皮肤文件名称
        /// </summary>
        public static string SkinFile
        {
            get
            {
                return skinfile;
            }
            set
            {
                skinfile = value;
            }
        }

        /// <summary>
        /// Here and in the company, support and sales members below, the Get-prefixed names are the
        /// private fields and the Set-prefixed names are the public properties. Reading and writing
        /// both go through the Set... name.
        /// </summary>
        private static string GetCompayUrl;
        /// <summary>
        /// 公司的网址
        /// </summary>
        public static string SetCompayUrl
        {
            get
            {
                return GetCompayUrl;
            }
            set
            {
                GetCompayUrl = value;
            }

        }

        /// <summary>
        /// SetCompayTen, SetCompayTen1 and SetCompayTen2 are three separate strings. Nothing copies
        /// one into another.
        /// </summary>
        private static string GetCompayTen;
        /// <summary>
        /// 公司的名称
        /// </summary>
        public static string SetCompayTen
        {
            get
            {
                return GetCompayTen;
            }
            set
            {
                GetCompayTen = value;
            }
        }

        private static string GetCompayTen1;
        /// <summary>
        /// 公司的名称1
        /// </summary>
        public static string SetCompayTen1
        {
            get
            {
                return GetCompayTen1;
            }
            set
            {
                GetCompayTen1 = value;
            }
        }

        private static string GetCompayTen2;
        /// <summary>
        /// 公司的名称2
        /// </summary>
        public static string SetCompayTen2
        {
            get
            {
                return GetCompayTen2;
            }
            set
            {
                GetCompayTen2 = value;
            }
        }

        /// <summary>
        /// Plain text, with no parsing or comparison here.
        /// </summary>
        private static string software;
        /// <summary>
        /// 软件版本
        /// </summary>
        public static string Software
        {
            get
            {
                return software;
            }
            set
            {
                software = value;
            }
        }

        /// <summary>
        /// Setjishu and jishutel further down are separate strings. Filling one leaves the other
        /// null.
        /// </summary>
        private static string Getjishu;
        /// <summary>
        /// 技术支持
        /// </summary>
        public static string Setjishu
        {
            get
            {
                return Getjishu;
            }
            set
            {
                Getjishu = value;
            }
        }

        private static string Getxiaoshou1;
        /// <summary>
        /// 销售电话
        /// </summary>
        public static string Setxiaoshou1
        {
            get
            {
                return Getxiaoshou1;
            }
            set
            {
                Getxiaoshou1 = value;
            }
        }

        private static string Getxiaoshou2;
        /// <summary>
        /// 销售电话
        /// </summary>
        public static string Setxiaoshou2
        {
            get
            {
                return Getxiaoshou2;
            }
            set
            {
                Getxiaoshou2 = value;
            }
        }


        private static string NxYiJian;
        /// <summary>
        /// 意见反馈
        /// </summary>
        public static string NyiJian
        {

            get
            {
                return NxYiJian;
            }
            set
            {
                NxYiJian = value;
            }


        }

        /// <summary>
        /// The three contact properties differ only in the last letter: customertely reads
        /// customertely1, customertelt reads customertely2, and customertell reads customertely3.
        /// Mixing them up silently returns the wrong slot.
        /// </summary>
        private static string customertely1;
        /// <summary>
        /// 客服q群1
        /// </summary>
        public static string customertely
        {
            get
            {
                return customertely1;
            }
            set
            {
                customertely1 = value;
            }
        }

        /// <summary>
        /// Backs customertelt, not customertely, despite the field's name.
        /// </summary>
        private static string customertely2;
        /// <summary>
        /// 客服q群2
        /// </summary>
        public static string customertelt
        {

            get
            {
                return customertely2;
            }
            set
            {
                customertely2 = value;
            }
        }

        /// <summary>
        /// Backs customertell.
        /// </summary>
        private static string customertely3;
        /// <summary>
        /// 客服q群3
        /// </summary>
        public static string customertell
        {
            get
            {
                return customertely3;
            }
            set
            {
                customertely3 = value;
            }
        }

        /// <summary>
        /// Setxiaoshou, Setxiaoshou1, Setxiaoshou2 and Setxiaoshou4 are four independent strings
        /// with the same description. Each must be set on its own.
        /// </summary>
        private static string Getxiaoshou;
        /// <summary>
        /// 销售电话
        /// </summary>
        public static string Setxiaoshou
        {
            get
            {
                return Getxiaoshou;
            }
            set
            {
                Getxiaoshou = value;
            }
        }

        private static string Getxiaoshou4;
        /// <summary>
        /// 销售电话
        /// </summary>
        public static string Setxiaoshou4
        {
            get
            {
                return Getxiaoshou4;
            }
            set
            {
                Getxiaoshou4 = value;
            }
        }

        private static string softwareGuangGao;
        /// <summary>
        /// 软件公告
        /// </summary>
        public static string SoftwareGuangGao
        {
            get
            {
                return softwareGuangGao;
            }
            set
            {
                softwareGuangGao = value;
            }
        }

        /// <summary>
        /// The field Jishutel and the property jishutel differ only in the case of the first
        /// letter.
        /// </summary>
        private static string Jishutel;
        /// <summary>
        /// 技术支持电话
        /// </summary>
        public static string jishutel
        {
            get
            {
                return Jishutel;
            }
            set
            {
                Jishutel = value;
            }
        }

        //传进来图标

        private static Image Logoimg;

        /// <summary>
        /// 公司logo图片
        /// </summary>
        public static Image LogoImg
        {
            // Only the Image reference is kept; it is neither cloned nor disposed. Assigning a new
            // image leaves the old one undisposed, and if the owner disposes the stored one, later
            // drawing with it fails for every reader.
            get
            {
                return Logoimg;
            }
            set
            {
                Logoimg = value;

            }

        }

        /// <summary>
        /// Same ownership rules as LogoImg. This image is separate from NxBackGrongImg.
        /// </summary>
        private static Image BackGrongimg;

        /// <summary>
        /// 框体的背景图片
        /// </summary>
        public static Image BackGrongImg
        {
            get
            {
                return BackGrongimg;
            }

            set
            {
                BackGrongimg = value;

            }
        }

        private static Image NxBackGrongimg;

        /// <summary>
        /// 整体的背景图片
        /// </summary>
        public static Image NxBackGrongImg
        {
            get
            {
                return NxBackGrongimg;

            }
            set
            {
                NxBackGrongimg = value;
            }

        }

        /// <summary>
        /// An int, so it reads 0 until set, and any whole number is accepted.
        /// </summary>
        private static int _NxTop;
        /// <summary>
        /// 对账单顶部1.5px
        /// </summary>
        public static int NxTop
        {
            get
            {
                return _NxTop;

            }
            set
            {
                _NxTop = value;

            }

        }

        /// <summary>
        /// 全局的皮肤文件名
        /// </summary>
        public static string NxPiFuFileName
        {
            // The backing field _NxPiFuFileName is declared after this property.
            get
            {
                return _NxPiFuFileName;
            }
            set
            {
                _NxPiFuFileName = value;
            }
        }
        private static string _NxPiFuFileName;

        //用来指定皮肤的文件名称
        private static string NxSkinFIleName;
        /// <summary>
        /// 指定单独的一个窗体边框皮肤
        /// </summary>
        public static string NxSkin
        {
            // The field NxSkinFIleName has an odd capital I. The property it backs is NxSkin.
            get
            {
                return NxSkinFIleName;
            }
            set
            {
                NxSkinFIleName = value;
            }

        }


        //BorderStype为自定义结构（上下左右边框大小），用来指定界面风格的
        private static BorderStype Nxborderstype;
        /// <summary>
        /// An unset value reads as all borders 0.
        /// </summary>
        public static BorderStype NxBorderStype
        {
            get
            {
                return Nxborderstype;
            }
            set
            {
                Nxborderstype = value;
            }
        }


        //用来指定主窗体界面风格
        private static NxMainBorderStype NxMainborderstype;
        /// <summary>
        /// An unset value reads as all borders 0, like NxBorderStype.
        /// </summary>
        public static NxMainBorderStype NxMainBorderStype
        {
            get
            {
                return NxMainborderstype;
            }
            set
            {
                NxMainborderstype = value;
            }
        }

        /// <summary>
        /// Color is a struct whose default is Color.Empty, whose ARGB value is 0 (alpha 0). Until
        /// set, this and every theme color below reads as that empty, fully transparent value, so
        /// drawing code may need to check IsEmpty.
        /// </summary>
        private static Color _BackColor;
        /// <summary>
        /// 背景颜色
        /// </summary>
        public static Color BackColor
        {

            get
            {
                return _BackColor;
            }
            set
            {
                _BackColor = value;
            }
        }

        private static Color _BorderColor;
        /// <summary>
        /// 边框颜色
        /// </summary>
        public static Color BorderColor
        {

            get
            {
                return _BorderColor;
            }
            set
            {
                _BorderColor = value;
            }

        }

        /// <summary>
        /// The Checked, Pressed, Selected and plain Caption groups each have Begin, Middle and End
        /// colors. None of them is derived from another, so a theme must set all nine entries it
        /// uses.
        /// </summary>
        private static Color _CaptionCheckedGradientBegin;
        /// <summary>
        /// 标题选定渐变开始颜色
        /// </summary>
        public static Color CaptionCheckedGradientBegin
        {
            get
            {
                return _CaptionCheckedGradientBegin;
            }
            set
            {
                _CaptionCheckedGradientBegin = value;
            }
        }

        private static Color _CaptionCheckedGradientEnd;
        /// <summary>
        /// 标题选定渐变结束颜色
        /// </summary>
        public static Color CaptionCheckedGradientEnd
        {

            get
            {
                return _CaptionCheckedGradientEnd;
            }
            set
            {
                _CaptionCheckedGradientEnd = value;
            }
        }

        private static Color _CaptionCheckedGradientMiddle;
        /// <summary>
        /// 标题选中渐变中间色
        /// </summary>
        public static Color CaptionCheckedGradientMiddle
        {
            get
            {
                return _CaptionCheckedGradientMiddle;
            }
            set
            {
                _CaptionCheckedGradientMiddle = value;
            }
        }

        private static Color _CaptionCloseIcon;
        /// <summary>
        /// 标题关闭图标颜色
        /// </summary>
        public static Color CaptionCloseIcon
        {
            get
            {
                return _CaptionCloseIcon;

            }
            set
            {
                _CaptionCloseIcon = value;
            }

        }

        private static Color _CaptionExpandIcon;
        /// <summary>
        /// 标题展开图标
        /// </summary>
        public static Color CaptionExpandIcon
        {
            get
            {
                return _CaptionExpandIcon;

            }
            set
            {
                _CaptionExpandIcon = value;
            }
        }

        private static Color _CaptionGradientBegin;
        /// <summary>
        /// 标题渐变开始颜色
        /// </summary>
        public static Color CaptionGradientBegin
        {

            get
            {
                return _CaptionGradientBegin;
            }
            set
            {
                _CaptionGradientBegin = value;
            }

        }

        private static Color _CaptionGradientEnd;
        /// <summary>
        /// 标题渐变结束颜色
        /// </summary>
        public static Color CaptionGradientEnd
        {
            get
            {
                return _CaptionGradientEnd;
            }
            set
            {
                _CaptionGradientEnd = value;
            }
        }

        private static Color _CaptionGradientMiddle;
        /// <summary>
        /// 标题渐变中间色
        /// </summary>
        public static Color CaptionGradientMiddle
        {
            get
            {
                return _CaptionGradientMiddle;
            }
            set
            {
                _CaptionGradientMiddle = value;
            }
        }

        private static Color _CaptionPressedGradientBegin;
        /// <summary>
        /// 标题按下时渐变开始颜色
        /// </summary>
        public static Color CaptionPressedGradientBegin
        {
            get
            {
                return _CaptionPressedGradientBegin;
            }
            set
            {
                _CaptionPressedGradientBegin = value;
            }
        }

        private static Color _CaptionPressedGradientEnd;
        /// <summary>
        /// 标题菜单按下时渐变结束颜色
        /// </summary>
        public static Color CaptionPressedGradientEnd
        {
            get
            {
                return _CaptionPressedGradientEnd;
            }
            set
            {
                _CaptionPressedGradientEnd = value;
            }
        }

        private static Color _CaptionPressedGradientMiddle;
        /// <summary>
        /// 标题按下时渐变中间颜色
        /// </summary>
        public static Color CaptionPressedGradientMiddle
        {
            get
            {
                return _CaptionPressedGradientMiddle;

            }
            set
            {
                _CaptionPressedGradientMiddle = value;
            }


        }

        private static Color _CaptionSelectedGradientBegin;
        /// <summary>
        /// 选中标题渐变开始颜色
        /// </summary>
        public static Color CaptionSelectedGradientBegin
        {
            get
            {
                return _CaptionSelectedGradientBegin;

            }
            set
            {
                _CaptionSelectedGradientBegin = value;
            }
        }

        private static Color _CaptionSelectedGradientEnd;
        /// <summary>
        /// 选中标题渐变结束颜色
        /// </summary>
        public static Color CaptionSelectedGradientEnd
        {
            get
            {
                return _CaptionSelectedGradientEnd;
            }
            set
            {
                _CaptionSelectedGradientEnd = value;
            }

        }

        private static Color _CaptionSelectedGradientMiddle;
        /// <summary>
        /// 选中标题渐变中间颜色
        /// </summary>
        public static Color CaptionSelectedGradientMiddle
        {
            get
            {
                return _CaptionSelectedGradientMiddle;
            }
            set
            {
                _CaptionSelectedGradientMiddle = value;
            }
        }

        /// <summary>
        /// The flat caption set has only Begin and End, with no Middle color.
        /// </summary>
        private static Color _FlatCaptionGradientBegin;
        /// <summary>
        /// 扁平标题渐变开始颜色
        /// </summary>
        public static Color FlatCaptionGradientBegin
        {

            get
            {
                return _FlatCaptionGradientBegin;
            }
            set
            {
                _FlatCaptionGradientBegin = value;
            }
        }


        private static Color _FlatCaptionGradientEnd;
        /// <summary>
        /// 扁平标题渐变结束颜色
        /// </summary>
        public static Color FlatCaptionGradientEnd
        {
            get
            {
                return _FlatCaptionGradientEnd;
            }
            set
            {
                _FlatCaptionGradientEnd = value;
            }
        }

        private static Color _InnerBorderColor;
        /// <summary>
        /// 内边框颜色
        /// </summary>
        public static Color InnerBorderColor
        {
            get
            {
                return _InnerBorderColor;
            }
            set
            {
                _InnerBorderColor = value;
            }
        }


        /// <summary>
        /// DataGridViewColumnBegin, Middle and End are stored independently of the caption colors.
        /// Setting one group leaves the others at Color.Empty.
        /// </summary>
        private static Color _DataGridViewColumnBegin;
        /// <summary>
        /// 表格列背景颜色
        /// </summary>
        public static Color DataGridViewColumnBegin
        {
            get
            {
                return _DataGridViewColumnBegin;
            }
            set
            {
                _DataGridViewColumnBegin = value;
            }
        }

        private static Color _DataGridViewColumnEnd;
        /// <summary>
        /// 表格结束颜色
        /// </summary>
        public static Color DataGridViewColumnEnd
        {
            get
            {
                return _DataGridViewColumnEnd;
            }
            set
            {
                _DataGridViewColumnEnd = value;
            }
        }

        private static Color _DataGridViewColumnMiddle;
        /// <summary>
        /// 表格中间颜色
        /// </summary>
        public static Color DataGridViewColumnMiddle
        {
            get
            {
                return _DataGridViewColumnMiddle;
            }
            set
            {
                _DataGridViewColumnMiddle = value;
            }
        }

        #endregion


        /// <summary>
        /// 超市库存
        /// </summary>
        public static Color NxKunColor
        {
            // There is no setter, so the value can only be changed through NxKuCunColor. The text
            // is parsed again on every read, and nothing is cached.
            get
            {
                return NxColor();
            }

        }
        /// <summary>
        /// Turns the NxKuCunColor text into a Color. For example, "0,128,255" splits into "0",
        /// "128" and "255", which become Color.FromArgb(0, 128, 255) with alpha 255.
        /// </summary>
        private static Color NxColor()
        {
            // Only null takes the fallback. Any non-null text goes straight into the parse,
            // whatever its form.
            if (NxKuCunColor != null)
            {
                // Parts beyond the third are ignored, so "10,20,30,40" gives (10,20,30). Fewer
                // than three parts throws IndexOutOfRangeException when s[2] is read.
                string[] s = NxKuCunColor.Split(',');
                // Convert.ToInt32 throws FormatException on a part that is not an integer.
                // Color.FromArgb throws ArgumentException if any number falls outside 0 to 255,
                // for example "300,0,0".
                Color MycolorR = Color.FromArgb(Convert.ToInt32(s[0]), Convert.ToInt32(s[1]), Convert.ToInt32(s[2]));
                return MycolorR;
            }
            else
            {
                // Red is returned when no color text has been stored, so stock shows in red by
                // default.
                return Color.Red;
            }
        }


        /// <summary>
        /// 保存pos的类型
        /// </summary>
        public static string _NxPosComboBox
        {

            // The property is write-only, so the selected text is not kept. Its only effect is on
            // the five layout fields, and callers read the result through _NxPosWidth,
            // _NxMCPercent, _NxSLPercent, _NxZKPercent and _NxHJPercent.
            set
            {


                // Calling ToString on a string returns the same text, and a null value throws
                // NullReferenceException here. Trim drops surrounding spaces, so " 宽：76mm尺寸 "
                // still matches its case.
                switch (value.ToString().Trim())
                {
                    // The custom choice changes nothing. The five fields keep whatever an earlier
                    // preset or a direct _NxPos... write left, and before any write that is 0.
                    case "自定义尺寸":
                        break;
                    // Inside this class, GetSet.NxPosWidth and its siblings name the private
                    // decimal fields behind the _NxPos... properties, not the same-named fields of
                    // Pos58Size.
                    case "宽：58mm尺寸":
                        {
                            // The values are copied when the setter runs. Later edits to
                            // Pos58Size's public fields do not reach these fields until the setter
                            // runs again.
                            GetSet.NxPosWidth = Pos58Size.NxPosWidth;
                            GetSet.NxMCPercent = Pos58Size.NxMCPercent;
                            GetSet.NxSLPercent = Pos58Size.NxSLPercent;
                            GetSet.NxZKPercent = Pos58Size.NxZKPercent;
                            GetSet.NxHJPercent = Pos58Size.NxHJPercent;
                        }
                        break;
                    // Selecting the 76mm text yields a width of 44, a name ratio of 0.6, and 0.17
                    // each for quantity, discount and total.
                    case "宽：76mm尺寸":
                        {
                            GetSet.NxPosWidth = Pos76Size.NxPosWidth;
                            GetSet.NxMCPercent = Pos76Size.NxMCPercent;
                            GetSet.NxSLPercent = Pos76Size.NxSLPercent;
                            GetSet.NxZKPercent = Pos76Size.NxZKPercent;
                            GetSet.NxHJPercent = Pos76Size.NxHJPercent;
                        }
                        break;
                    // Any unrecognised text falls back to the 58mm numbers: width 33, name 0.55,
                    // quantity 0.17, discount 0.20, total 0.17.
                    default:
                        {
                            GetSet.NxPosWidth = Pos58Size.NxPosWidth;
                            GetSet.NxMCPercent = Pos58Size.NxMCPercent;
                            GetSet.NxSLPercent = Pos58Size.NxSLPercent;
                            GetSet.NxZKPercent = Pos58Size.NxZKPercent;
                            GetSet.NxHJPercent = Pos58Size.NxHJPercent;
                            break;
                        }
                }
            }




        }

        /// <summary>
        /// The decimal reads 0 until _NxPosComboBox copies a preset or a caller sets _NxPosWidth
        /// directly.
        /// </summary>
        private static decimal NxPosWidth;
        /// <summary>
        /// pos的宽度
        /// </summary>
        public static decimal _NxPosWidth
        {
            get
            {
                return NxPosWidth;

            }
            set
            {
                NxPosWidth = value;
            }

        }

        /// <summary>
        /// This field and the three ratio fields below are overwritten together whenever
        /// _NxPosComboBox gets a preset text. A single ratio set directly beforehand is replaced by
        /// the preset's value.
        /// </summary>
        private static decimal NxMCPercent;
        /// <summary>
        /// 收银机名称的比例
        /// </summary>
        public static decimal _NxMCPercent
        {
            get
            {
                return NxMCPercent;

            }
            set
            {
                NxMCPercent = value;
            }

        }

        /// <summary>
        /// Both presets put 0.17 here, so switching between 58mm and 76mm leaves this ratio
        /// unchanged.
        /// </summary>
        private static decimal NxSLPercent;
        /// <summary>
        /// 收银机数量的比例
        /// </summary>
        public static decimal _NxSLPercent
        {
            get
            {
                return NxSLPercent;

            }
            set
            {
                NxSLPercent = value;
            }
        }


        /// <summary>
        /// Set to 0.20 by the 58mm preset and 0.17 by the 76mm one.
        /// </summary>
        private static decimal NxZKPercent;
        /// <summary>
        /// 收银机的折扣比例
        /// </summary>
        public static decimal _NxZKPercent
        {
            get
            {
                return NxZKPercent;

            }
            set
            {
                NxZKPercent = value;
            }

        }

        /// <summary>
        /// Set to 0.17 by both presets.
        /// </summary>
        private static decimal NxHJPercent;

        /// <summary>
        /// 收银机的合计比例
        /// </summary>
        public static decimal _NxHJPercent
        {
            get
            {
                return NxHJPercent;

            }
            set
            {

                NxHJPercent = value;
            }

        }


        /// <summary>
        /// _NxPosComboBox never writes this name. It changes only through _NxPosName.
        /// </summary>
        private static string NxPosName;

        /// <summary>
        /// pos的名称
        /// </summary>
        public static string _NxPosName
        {
            get
            {
                return NxPosName;
            }
            set
            {
                NxPosName = value;

            }


        }





    }
}



/// <summary>
/// An internal class in the global namespace holding the 58mm preset that _NxPosComboBox copies
/// from, both for its own text and for any text it does not recognise.
/// </summary>
class Pos58Size
{
    /// <summary>
    /// These fields are public, static and not readonly, so any code can change a preset. The
    /// change only applies to layouts copied after it.
    /// </summary>
    public static decimal NxPosWidth = 33;
    public static decimal NxMCPercent = 0.55m;
    public static decimal NxSLPercent = 0.17m;
    public static decimal NxZKPercent = 0.20m;
    public static decimal NxHJPercent = 0.17m;

}

/// <summary>
/// The 76mm preset, read only by the matching case in _NxPosComboBox.
/// </summary>
class Pos76Size
{
    public static decimal NxPosWidth = 44;
    /// <summary>
    /// Only the name ratio (0.6 against 0.55) and the discount ratio (0.17 against 0.20) differ
    /// from Pos58Size, apart from the width.
    /// </summary>
    public static decimal NxMCPercent = 0.6m;
    public static decimal NxSLPercent = 0.17m;
    public static decimal NxZKPercent = 0.17m;
    public static decimal NxHJPercent = 0.17m;

}
