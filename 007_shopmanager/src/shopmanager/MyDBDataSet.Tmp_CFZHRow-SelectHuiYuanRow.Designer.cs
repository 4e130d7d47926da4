#pragma warning disable 1591

namespace shopmanager {
    
    
    public partial class MyDBDataSet : global::System.Data.DataSet {
        
        public partial class Tmp_CFZHRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableTmp_CFZH.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableTmp_CFZH.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableTmp_CFZH.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableTmp_CFZH.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableTmp_CFZH.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodPPNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodPPColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodPPNull() {
                this[this.tableTmp_CFZH.GoodPPColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableTmp_CFZH.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableTmp_CFZH.SLColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class Tmp_DRow : global::System.Data.DataRow {
            
            private Tmp_DDataTable tableTmp_D;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Tmp_DRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTmp_D = ((Tmp_DDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableTmp_D.IDColumn]));
                }
                set {
                    this[this.tableTmp_D.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableTmp_D.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableTmp_D.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double myPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.myPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“myPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.myPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.SlColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.SlColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double GoodAigo {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.GoodAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“GoodAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.GoodAigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool JFF {
                get {
                    try {
                        return ((bool)(this[this.tableTmp_D.JFFColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“JFF”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.JFFColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string YWY {
                get {
                    try {
                        return ((string)(this[this.tableTmp_D.YWYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“YWY”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.YWYColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double YJHJ {
                get {
                    try {
                        return ((double)(this[this.tableTmp_D.YJHJColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_D”中列“YJHJ”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_D.YJHJColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableTmp_D.M_IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableTmp_D.M_IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableTmp_D.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableTmp_D.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableTmp_D.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableTmp_D.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableTmp_D.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableTmp_D.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsmyPriceNull() {
                return this.IsNull(this.tableTmp_D.myPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetmyPriceNull() {
                this[this.tableTmp_D.myPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSlNull() {
                return this.IsNull(this.tableTmp_D.SlColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSlNull() {
                this[this.tableTmp_D.SlColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodAigoNull() {
                return this.IsNull(this.tableTmp_D.GoodAigoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodAigoNull() {
                this[this.tableTmp_D.GoodAigoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableTmp_D.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableTmp_D.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJFFNull() {
                return this.IsNull(this.tableTmp_D.JFFColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJFFNull() {
                this[this.tableTmp_D.JFFColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYWYNull() {
                return this.IsNull(this.tableTmp_D.YWYColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYWYNull() {
                this[this.tableTmp_D.YWYColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYJHJNull() {
                return this.IsNull(this.tableTmp_D.YJHJColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYJHJNull() {
                this[this.tableTmp_D.YJHJColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class Tmp_MRow : global::System.Data.DataRow {
            
            private Tmp_MDataTable tableTmp_M;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Tmp_MRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTmp_M = ((Tmp_MDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableTmp_M.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    return ((string)(this[this.tableTmp_M.M_IDColumn]));
                }
                set {
                    this[this.tableTmp_M.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableTmp_M.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableTmp_M.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double tolCount {
                get {
                    try {
                        return ((double)(this[this.tableTmp_M.tolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“tolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.tolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolPoint {
                get {
                    try {
                        return ((double)(this[this.tableTmp_M.TolPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“TolPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.TolPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string OpWorker {
                get {
                    try {
                        return ((string)(this[this.tableTmp_M.OpWorkerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“OpWorker”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.OpWorkerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableTmp_M.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_M”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_M.OpDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableTmp_M.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableTmp_M.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableTmp_M.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableTmp_M.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableTmp_M.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableTmp_M.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IstolCountNull() {
                return this.IsNull(this.tableTmp_M.tolCountColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SettolCountNull() {
                this[this.tableTmp_M.tolCountColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolPointNull() {
                return this.IsNull(this.tableTmp_M.TolPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolPointNull() {
                this[this.tableTmp_M.TolPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpWorkerNull() {
                return this.IsNull(this.tableTmp_M.OpWorkerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpWorkerNull() {
                this[this.tableTmp_M.OpWorkerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableTmp_M.OpDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableTmp_M.OpDateColumn] = global::System.Convert.DBNull;
            }
        }

        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class SelectHuiYuanRow : global::System.Data.DataRow {

            private SelectHuiYuanDataTable tableSelectHuiYuan;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal SelectHuiYuanRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableSelectHuiYuan = ((SelectHuiYuanDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int XH {
                get {
                    try {
                        return ((int)(this[this.tableSelectHuiYuan.XHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“XH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.XHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipName {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.VipNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“VipName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.VipNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int CardGrade {
                get {
                    try {
                        return ((int)(this[this.tableSelectHuiYuan.CardGradeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“CardGrade”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.CardGradeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CardPoint {
                get {
                    try {
                        return ((double)(this[this.tableSelectHuiYuan.CardPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“CardPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.CardPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime StartDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableSelectHuiYuan.StartDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“StartDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.StartDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableSelectHuiYuan.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short TolCount {
                get {
                    try {
                        return ((short)(this[this.tableSelectHuiYuan.TolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“TolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.TolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipSex {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.VipSexColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“VipSex”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.VipSexColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipTel {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.VipTelColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“VipTel”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.VipTelColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipAddress {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.VipAddressColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“VipAddress”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.VipAddressColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string brithday {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.brithdayColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“brithday”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.brithdayColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableSelectHuiYuan.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double VIpAigo {
                get {
                    try {
                        return ((double)(this[this.tableSelectHuiYuan.VIpAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“VIpAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.VIpAigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double MinPoint {
                get {
                    try {
                        return ((double)(this[this.tableSelectHuiYuan.MinPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectHuiYuan”中列“MinPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectHuiYuan.MinPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXHNull() {
                return this.IsNull(this.tableSelectHuiYuan.XHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXHNull() {
                this[this.tableSelectHuiYuan.XHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableSelectHuiYuan.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableSelectHuiYuan.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipNameNull() {
                return this.IsNull(this.tableSelectHuiYuan.VipNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipNameNull() {
                this[this.tableSelectHuiYuan.VipNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardGradeNull() {
                return this.IsNull(this.tableSelectHuiYuan.CardGradeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardGradeNull() {
                this[this.tableSelectHuiYuan.CardGradeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardPointNull() {
                return this.IsNull(this.tableSelectHuiYuan.CardPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardPointNull() {
                this[this.tableSelectHuiYuan.CardPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsStartDateNull() {
                return this.IsNull(this.tableSelectHuiYuan.StartDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetStartDateNull() {
                this[this.tableSelectHuiYuan.StartDateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableSelectHuiYuan.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableSelectHuiYuan.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolCountNull() {
                return this.IsNull(this.tableSelectHuiYuan.TolCountColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolCountNull() {
                this[this.tableSelectHuiYuan.TolCountColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipSexNull() {
                return this.IsNull(this.tableSelectHuiYuan.VipSexColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipSexNull() {
                this[this.tableSelectHuiYuan.VipSexColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipTelNull() {
                return this.IsNull(this.tableSelectHuiYuan.VipTelColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipTelNull() {
                this[this.tableSelectHuiYuan.VipTelColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipAddressNull() {
                return this.IsNull(this.tableSelectHuiYuan.VipAddressColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipAddressNull() {
                this[this.tableSelectHuiYuan.VipAddressColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableSelectHuiYuan.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableSelectHuiYuan.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsbrithdayNull() {
                return this.IsNull(this.tableSelectHuiYuan.brithdayColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetbrithdayNull() {
                this[this.tableSelectHuiYuan.brithdayColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableSelectHuiYuan.MCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableSelectHuiYuan.MCColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVIpAigoNull() {
                return this.IsNull(this.tableSelectHuiYuan.VIpAigoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVIpAigoNull() {
                this[this.tableSelectHuiYuan.VIpAigoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMinPointNull() {
                return this.IsNull(this.tableSelectHuiYuan.MinPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMinPointNull() {
                this[this.tableSelectHuiYuan.MinPointColumn] = global::System.Convert.DBNull;
            }
        }
    }
}

#pragma warning restore 1591
