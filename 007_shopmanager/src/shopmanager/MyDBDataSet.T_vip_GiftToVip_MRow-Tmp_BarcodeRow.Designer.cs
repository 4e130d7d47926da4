namespace shopmanager {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        /// <summary>
        ///Es stellt die typisierte DataRow dar.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_vip_GiftToVip_MRow : global::System.Data.DataRow {
            
            private T_vip_GiftToVip_MDataTable tableT_vip_GiftToVip_M;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_vip_GiftToVip_MRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_vip_GiftToVip_M = ((T_vip_GiftToVip_MDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int id {
                get {
                    try {
                        return ((int)(this[this.tableT_vip_GiftToVip_M.idColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“id”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.idColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    return ((string)(this[this.tableT_vip_GiftToVip_M.M_IDColumn]));
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableT_vip_GiftToVip_M.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TolPoint {
                get {
                    try {
                        return ((int)(this[this.tableT_vip_GiftToVip_M.TolPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“TolPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.TolPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TolCount {
                get {
                    try {
                        return ((int)(this[this.tableT_vip_GiftToVip_M.TolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“TolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.TolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TolMoney {
                get {
                    try {
                        return ((int)(this[this.tableT_vip_GiftToVip_M.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableT_vip_GiftToVip_M.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.OpDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string OpWorker {
                get {
                    try {
                        return ((string)(this[this.tableT_vip_GiftToVip_M.OpWorkerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“OpWorker”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.OpWorkerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_vip_GiftToVip_M.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_M”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_M.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsidNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.idColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetidNull() {
                this[this.tableT_vip_GiftToVip_M.idColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableT_vip_GiftToVip_M.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolPointNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.TolPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolPointNull() {
                this[this.tableT_vip_GiftToVip_M.TolPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolCountNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.TolCountColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolCountNull() {
                this[this.tableT_vip_GiftToVip_M.TolCountColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableT_vip_GiftToVip_M.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.OpDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableT_vip_GiftToVip_M.OpDateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpWorkerNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.OpWorkerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpWorkerNull() {
                this[this.tableT_vip_GiftToVip_M.OpWorkerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_M.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_vip_GiftToVip_M.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }
        
        public partial class T_vip_GiftToVip_DRow : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double tolMoney {
                get {
                    try {
                        return ((double)(this[this.tableT_vip_GiftToVip_D.tolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_D”中列“tolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.tolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_D.M_IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableT_vip_GiftToVip_D.M_IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_D.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableT_vip_GiftToVip_D.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_D.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableT_vip_GiftToVip_D.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_D.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableT_vip_GiftToVip_D.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_D.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableT_vip_GiftToVip_D.SLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IstolMoneyNull() {
                return this.IsNull(this.tableT_vip_GiftToVip_D.tolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SettolMoneyNull() {
                this[this.tableT_vip_GiftToVip_D.tolMoneyColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Es stellt die typisierte DataRow dar.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_VIP_XiaoFei_MRow : global::System.Data.DataRow {
            
            private T_VIP_XiaoFei_MDataTable tableT_VIP_XiaoFei_M;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_VIP_XiaoFei_MRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_VIP_XiaoFei_M = ((T_VIP_XiaoFei_MDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableT_VIP_XiaoFei_M.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    return ((string)(this[this.tableT_VIP_XiaoFei_M.M_IDColumn]));
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableT_VIP_XiaoFei_M.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_M.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double tolCount {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_M.tolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“tolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.tolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolPoint {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_M.TolPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“TolPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.TolPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string OpWorker {
                get {
                    try {
                        return ((string)(this[this.tableT_VIP_XiaoFei_M.OpWorkerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“OpWorker”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.OpWorkerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableT_VIP_XiaoFei_M.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_M”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_M.OpDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableT_VIP_XiaoFei_M.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableT_VIP_XiaoFei_M.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableT_VIP_XiaoFei_M.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IstolCountNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.tolCountColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SettolCountNull() {
                this[this.tableT_VIP_XiaoFei_M.tolCountColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolPointNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.TolPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolPointNull() {
                this[this.tableT_VIP_XiaoFei_M.TolPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpWorkerNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.OpWorkerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpWorkerNull() {
                this[this.tableT_VIP_XiaoFei_M.OpWorkerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_M.OpDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableT_VIP_XiaoFei_M.OpDateColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Es stellt die typisierte DataRow dar.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_VIP_XiaoFei_DRow : global::System.Data.DataRow {
            
            private T_VIP_XiaoFei_DDataTable tableT_VIP_XiaoFei_D;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_VIP_XiaoFei_DRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_VIP_XiaoFei_D = ((T_VIP_XiaoFei_DDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableT_VIP_XiaoFei_D.IDColumn]));
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableT_VIP_XiaoFei_D.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableT_VIP_XiaoFei_D.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double myPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.myPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“myPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.myPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.SlColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.SlColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double GoodAigo {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.GoodAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“GoodAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.GoodAigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool JFF {
                get {
                    try {
                        return ((bool)(this[this.tableT_VIP_XiaoFei_D.JFFColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“JFF”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.JFFColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string YWY {
                get {
                    try {
                        return ((string)(this[this.tableT_VIP_XiaoFei_D.YWYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“YWY”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.YWYColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double YJHJ {
                get {
                    try {
                        return ((double)(this[this.tableT_VIP_XiaoFei_D.YJHJColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_VIP_XiaoFei_D”中列“YJHJ”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_VIP_XiaoFei_D.YJHJColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.M_IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableT_VIP_XiaoFei_D.M_IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableT_VIP_XiaoFei_D.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableT_VIP_XiaoFei_D.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableT_VIP_XiaoFei_D.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsmyPriceNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.myPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetmyPriceNull() {
                this[this.tableT_VIP_XiaoFei_D.myPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSlNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.SlColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSlNull() {
                this[this.tableT_VIP_XiaoFei_D.SlColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodAigoNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.GoodAigoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodAigoNull() {
                this[this.tableT_VIP_XiaoFei_D.GoodAigoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableT_VIP_XiaoFei_D.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJFFNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.JFFColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJFFNull() {
                this[this.tableT_VIP_XiaoFei_D.JFFColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYWYNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.YWYColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYWYNull() {
                this[this.tableT_VIP_XiaoFei_D.YWYColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYJHJNull() {
                return this.IsNull(this.tableT_VIP_XiaoFei_D.YJHJColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYJHJNull() {
                this[this.tableT_VIP_XiaoFei_D.YJHJColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Es stellt die typisierte DataRow dar.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class Tmp_BarcodeRow : global::System.Data.DataRow {
            
            private Tmp_BarcodeDataTable tableTmp_Barcode;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Tmp_BarcodeRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTmp_Barcode = ((Tmp_BarcodeDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableTmp_Barcode.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableTmp_Barcode.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableTmp_Barcode.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodLB {
                get {
                    try {
                        return ((short)(this[this.tableTmp_Barcode.GoodLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodLBColumn] = value;
                }
            }
        }
    }
}
#pragma warning restore 1591
