namespace shopmanager {
    public partial class MyDBDataSet : global::System.Data.DataSet {
        public partial class VipViewRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardGradeNull() {
                return this.IsNull(this.tableVipView.CardGradeColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardGradeNull() {
                this[this.tableVipView.CardGradeColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardPointNull() {
                return this.IsNull(this.tableVipView.CardPointColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardPointNull() {
                this[this.tableVipView.CardPointColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsStartDateNull() {
                return this.IsNull(this.tableVipView.StartDateColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetStartDateNull() {
                this[this.tableVipView.StartDateColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableVipView.TolMoneyColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableVipView.TolMoneyColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolCountNull() {
                return this.IsNull(this.tableVipView.TolCountColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolCountNull() {
                this[this.tableVipView.TolCountColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipSexNull() {
                return this.IsNull(this.tableVipView.VipSexColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipSexNull() {
                this[this.tableVipView.VipSexColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipTelNull() {
                return this.IsNull(this.tableVipView.VipTelColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipTelNull() {
                this[this.tableVipView.VipTelColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipAddressNull() {
                return this.IsNull(this.tableVipView.VipAddressColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipAddressNull() {
                this[this.tableVipView.VipAddressColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableVipView.MyRemarkColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableVipView.MyRemarkColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsbrithdayNull() {
                return this.IsNull(this.tableVipView.brithdayColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetbrithdayNull() {
                this[this.tableVipView.brithdayColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableVipView.MCColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableVipView.MCColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVIpAigoNull() {
                return this.IsNull(this.tableVipView.VIpAigoColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVIpAigoNull() {
                this[this.tableVipView.VIpAigoColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMinPointNull() {
                return this.IsNull(this.tableVipView.MinPointColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMinPointNull() {
                this[this.tableVipView.MinPointColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class T_JCZL_VipGradeRow : global::System.Data.DataRow {

            private T_JCZL_VipGradeDataTable tableT_JCZL_VipGrade;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_JCZL_VipGradeRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_JCZL_VipGrade = ((T_JCZL_VipGradeDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableT_JCZL_VipGrade.IDColumn]));
                }
                set {
                    this[this.tableT_JCZL_VipGrade.IDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_VipGrade.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_VipGrade”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_VipGrade.MCColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double VIpAigo {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_VipGrade.VIpAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_VipGrade”中列“VIpAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_VipGrade.VIpAigoColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double MinPoint {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_VipGrade.MinPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_VipGrade”中列“MinPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_VipGrade.MinPointColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableT_JCZL_VipGrade.MCColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableT_JCZL_VipGrade.MCColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVIpAigoNull() {
                return this.IsNull(this.tableT_JCZL_VipGrade.VIpAigoColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVIpAigoNull() {
                this[this.tableT_JCZL_VipGrade.VIpAigoColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMinPointNull() {
                return this.IsNull(this.tableT_JCZL_VipGrade.MinPointColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMinPointNull() {
                this[this.tableT_JCZL_VipGrade.MinPointColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class VipCostViewRow : global::System.Data.DataRow {

            private VipCostViewDataTable tableVipCostView;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal VipCostViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableVipCostView = ((VipCostViewDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int id {
                get {
                    try {
                        return ((int)(this[this.tableVipCostView.idColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“id”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.idColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableVipCostView.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.M_IDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableVipCostView.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.CardNOColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TolPoint {
                get {
                    try {
                        return ((int)(this[this.tableVipCostView.TolPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“TolPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.TolPointColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TolCount {
                get {
                    try {
                        return ((int)(this[this.tableVipCostView.TolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“TolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.TolCountColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TolMoney {
                get {
                    try {
                        return ((int)(this[this.tableVipCostView.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.TolMoneyColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableVipCostView.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.OpDateColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string OpWorker {
                get {
                    try {
                        return ((string)(this[this.tableVipCostView.OpWorkerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“OpWorker”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.OpWorkerColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableVipCostView.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.MyRemarkColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipName {
                get {
                    try {
                        return ((string)(this[this.tableVipCostView.VipNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“VipName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.VipNameColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerName {
                get {
                    try {
                        return ((string)(this[this.tableVipCostView.WorkerNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipCostView”中列“WorkerName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipCostView.WorkerNameColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsidNull() {
                return this.IsNull(this.tableVipCostView.idColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetidNull() {
                this[this.tableVipCostView.idColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableVipCostView.M_IDColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableVipCostView.M_IDColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableVipCostView.CardNOColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableVipCostView.CardNOColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolPointNull() {
                return this.IsNull(this.tableVipCostView.TolPointColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolPointNull() {
                this[this.tableVipCostView.TolPointColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolCountNull() {
                return this.IsNull(this.tableVipCostView.TolCountColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolCountNull() {
                this[this.tableVipCostView.TolCountColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableVipCostView.TolMoneyColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableVipCostView.TolMoneyColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableVipCostView.OpDateColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableVipCostView.OpDateColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpWorkerNull() {
                return this.IsNull(this.tableVipCostView.OpWorkerColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpWorkerNull() {
                this[this.tableVipCostView.OpWorkerColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableVipCostView.MyRemarkColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableVipCostView.MyRemarkColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipNameNull() {
                return this.IsNull(this.tableVipCostView.VipNameColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipNameNull() {
                this[this.tableVipCostView.VipNameColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerNameNull() {
                return this.IsNull(this.tableVipCostView.WorkerNameColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerNameNull() {
                this[this.tableVipCostView.WorkerNameColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class VipAllCorsdViewRow : global::System.Data.DataRow {

            private VipAllCorsdViewDataTable tableVipAllCorsdView;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal VipAllCorsdViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableVipAllCorsdView = ((VipAllCorsdViewDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableVipAllCorsdView.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.IDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableVipAllCorsdView.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.M_IDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableVipAllCorsdView.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.GoodIDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableVipAllCorsdView.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.CostPriceColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableVipAllCorsdView.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.OutPriceColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableVipAllCorsdView.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.SLColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double tolMoney {
                get {
                    try {
                        return ((double)(this[this.tableVipAllCorsdView.tolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“tolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.tolMoneyColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableVipAllCorsdView.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.GoodNameColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableVipAllCorsdView.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.KCSLColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableVipAllCorsdView.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipAllCorsdView”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipAllCorsdView.MCColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableVipAllCorsdView.IDColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableVipAllCorsdView.IDColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableVipAllCorsdView.M_IDColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableVipAllCorsdView.M_IDColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableVipAllCorsdView.GoodIDColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableVipAllCorsdView.GoodIDColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableVipAllCorsdView.CostPriceColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableVipAllCorsdView.CostPriceColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableVipAllCorsdView.OutPriceColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableVipAllCorsdView.OutPriceColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableVipAllCorsdView.SLColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableVipAllCorsdView.SLColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IstolMoneyNull() {
                return this.IsNull(this.tableVipAllCorsdView.tolMoneyColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SettolMoneyNull() {
                this[this.tableVipAllCorsdView.tolMoneyColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableVipAllCorsdView.GoodNameColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableVipAllCorsdView.GoodNameColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableVipAllCorsdView.KCSLColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableVipAllCorsdView.KCSLColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableVipAllCorsdView.MCColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableVipAllCorsdView.MCColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class XiaoFeiViewRow : global::System.Data.DataRow {

            private XiaoFeiViewDataTable tableXiaoFeiView;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal XiaoFeiViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableXiaoFeiView = ((XiaoFeiViewDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableXiaoFeiView.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.parentIDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiView.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.GoodNameColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiView.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.KCSLColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiView.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.GoodIDColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiView.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.OutPriceColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiView.SlColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.SlColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiView.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.InPriceColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double ChengBenSum {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiView.ChengBenSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“ChengBenSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.ChengBenSumColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XiaoShouSum {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiView.XiaoShouSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“XiaoShouSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.XiaoShouSumColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableXiaoFeiView.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiView”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiView.OpDateColumn] = value;
                }
            }
        }
    }
}
