#pragma warning disable 1591

namespace shopmanager {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class T_UserRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool QX {
                get {
                    try {
                        return ((bool)(this[this.tableT_User.QXColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_User”中列“QX”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_User.QXColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool QX_State {
                get {
                    try {
                        return ((bool)(this[this.tableT_User.QX_StateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_User”中列“QX_State”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_User.QX_StateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string QX_ShuoMing {
                get {
                    try {
                        return ((string)(this[this.tableT_User.QX_ShuoMingColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_User”中列“QX_ShuoMing”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_User.QX_ShuoMingColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerIDNull() {
                return this.IsNull(this.tableT_User.WorkerIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerIDNull() {
                this[this.tableT_User.WorkerIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsQX_HeaderNull() {
                return this.IsNull(this.tableT_User.QX_HeaderColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetQX_HeaderNull() {
                this[this.tableT_User.QX_HeaderColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsQXNull() {
                return this.IsNull(this.tableT_User.QXColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetQXNull() {
                this[this.tableT_User.QXColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsQX_StateNull() {
                return this.IsNull(this.tableT_User.QX_StateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetQX_StateNull() {
                this[this.tableT_User.QX_StateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsQX_ShuoMingNull() {
                return this.IsNull(this.tableT_User.QX_ShuoMingColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetQX_ShuoMingNull() {
                this[this.tableT_User.QX_ShuoMingColumn] = global::System.Convert.DBNull;
            }
        }
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class XiaoFeiSelectRow : global::System.Data.DataRow {
            
            private XiaoFeiSelectDataTable tableXiaoFeiSelect;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal XiaoFeiSelectRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableXiaoFeiSelect = ((XiaoFeiSelectDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableXiaoFeiSelect.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Expr1002 {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.Expr1002Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“Expr1002”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.Expr1002Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.SlColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.SlColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double ChengBenSum {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.ChengBenSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“ChengBenSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.ChengBenSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XiaoShouSum {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.XiaoShouSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“XiaoShouSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.XiaoShouSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableXiaoFeiSelect.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.OpDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string YWY {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.YWYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“YWY”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.YWYColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double myPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.myPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“myPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.myPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double GoodAigo {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.GoodAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“GoodAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.GoodAigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerName {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.WorkerNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“WorkerName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.WorkerNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableXiaoFeiSelect.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double MaoLiRun {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.MaoLiRunColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“MaoLiRun”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.MaoLiRunColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double MaoLiLu {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiSelect.MaoLiLuColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“MaoLiLu”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.MaoLiLuColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerID {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.WorkerIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“WorkerID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.WorkerIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiSelect.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiSelect”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiSelect.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableXiaoFeiSelect.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableXiaoFeiSelect.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableXiaoFeiSelect.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableXiaoFeiSelect.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsExpr1002Null() {
                return this.IsNull(this.tableXiaoFeiSelect.Expr1002Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetExpr1002Null() {
                this[this.tableXiaoFeiSelect.Expr1002Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableXiaoFeiSelect.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableXiaoFeiSelect.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableXiaoFeiSelect.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableXiaoFeiSelect.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSlNull() {
                return this.IsNull(this.tableXiaoFeiSelect.SlColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSlNull() {
                this[this.tableXiaoFeiSelect.SlColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableXiaoFeiSelect.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableXiaoFeiSelect.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsChengBenSumNull() {
                return this.IsNull(this.tableXiaoFeiSelect.ChengBenSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetChengBenSumNull() {
                this[this.tableXiaoFeiSelect.ChengBenSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXiaoShouSumNull() {
                return this.IsNull(this.tableXiaoFeiSelect.XiaoShouSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXiaoShouSumNull() {
                this[this.tableXiaoFeiSelect.XiaoShouSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableXiaoFeiSelect.OpDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableXiaoFeiSelect.OpDateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYWYNull() {
                return this.IsNull(this.tableXiaoFeiSelect.YWYColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYWYNull() {
                this[this.tableXiaoFeiSelect.YWYColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableXiaoFeiSelect.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableXiaoFeiSelect.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableXiaoFeiSelect.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableXiaoFeiSelect.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableXiaoFeiSelect.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableXiaoFeiSelect.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableXiaoFeiSelect.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableXiaoFeiSelect.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableXiaoFeiSelect.M_IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableXiaoFeiSelect.M_IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsmyPriceNull() {
                return this.IsNull(this.tableXiaoFeiSelect.myPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetmyPriceNull() {
                this[this.tableXiaoFeiSelect.myPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodAigoNull() {
                return this.IsNull(this.tableXiaoFeiSelect.GoodAigoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodAigoNull() {
                this[this.tableXiaoFeiSelect.GoodAigoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerNameNull() {
                return this.IsNull(this.tableXiaoFeiSelect.WorkerNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerNameNull() {
                this[this.tableXiaoFeiSelect.WorkerNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableXiaoFeiSelect.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableXiaoFeiSelect.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMaoLiRunNull() {
                return this.IsNull(this.tableXiaoFeiSelect.MaoLiRunColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMaoLiRunNull() {
                this[this.tableXiaoFeiSelect.MaoLiRunColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMaoLiLuNull() {
                return this.IsNull(this.tableXiaoFeiSelect.MaoLiLuColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMaoLiLuNull() {
                this[this.tableXiaoFeiSelect.MaoLiLuColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerIDNull() {
                return this.IsNull(this.tableXiaoFeiSelect.WorkerIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerIDNull() {
                this[this.tableXiaoFeiSelect.WorkerIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableXiaoFeiSelect.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableXiaoFeiSelect.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
        }
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class GoodJinHuoViewRow : global::System.Data.DataRow {
            
            private GoodJinHuoViewDataTable tableGoodJinHuoView;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal GoodJinHuoViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableGoodJinHuoView = ((GoodJinHuoViewDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int GoodsID {
                get {
                    try {
                        return ((int)(this[this.tableGoodJinHuoView.GoodsIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“GoodsID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.GoodsIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableGoodJinHuoView.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableGoodJinHuoView.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int SPLBID {
                get {
                    try {
                        return ((int)(this[this.tableGoodJinHuoView.SPLBIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“SPLBID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.SPLBIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double ChengBenSum {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.ChengBenSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“ChengBenSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.ChengBenSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XlaoShouSum {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.XlaoShouSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“XlaoShouSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.XlaoShouSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Expr1006 {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.Expr1006Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“Expr1006”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.Expr1006Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.KCSLColumn] = value;
                }
            }
        }
    }
}
