namespace shopmanager {
    
    
    public partial class MyDBDataSet : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class T_JCZL_WorkerRow : global::System.Data.DataRow {
            
            private T_JCZL_WorkerDataTable tableT_JCZL_Worker;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_JCZL_WorkerRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_JCZL_Worker = ((T_JCZL_WorkerDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerID {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.WorkerIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerName {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.WorkerNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerSex {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.WorkerSexColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerSex”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerSexColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short WorkerAge {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Worker.WorkerAgeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerAge”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerAgeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerTel {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.WorkerTelColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerTel”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerTelColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerAddress {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.WorkerAddressColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerAddress”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerAddressColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerPsd {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Worker.WorkerPsdColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Worker”中列“WorkerPsd”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Worker.WorkerPsdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerIDNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerIDNull() {
                this[this.tableT_JCZL_Worker.WorkerIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerNameNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerNameNull() {
                this[this.tableT_JCZL_Worker.WorkerNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerSexNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerSexColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerSexNull() {
                this[this.tableT_JCZL_Worker.WorkerSexColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerAgeNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerAgeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerAgeNull() {
                this[this.tableT_JCZL_Worker.WorkerAgeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerTelNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerTelColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerTelNull() {
                this[this.tableT_JCZL_Worker.WorkerTelColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerAddressNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerAddressColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerAddressNull() {
                this[this.tableT_JCZL_Worker.WorkerAddressColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_JCZL_Worker.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_JCZL_Worker.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerPsdNull() {
                return this.IsNull(this.tableT_JCZL_Worker.WorkerPsdColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerPsdNull() {
                this[this.tableT_JCZL_Worker.WorkerPsdColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class T_KC_jinHuoRow : global::System.Data.DataRow {
            
            private T_KC_jinHuoDataTable tableT_KC_jinHuo;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_KC_jinHuoRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_KC_jinHuo = ((T_KC_jinHuoDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableT_KC_jinHuo.IDColumn]));
                }
                set {
                    this[this.tableT_KC_jinHuo.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PCBH {
                get {
                    try {
                        return ((string)(this[this.tableT_KC_jinHuo.PCBHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“PCBH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.PCBHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GHSID {
                get {
                    try {
                        return ((short)(this[this.tableT_KC_jinHuo.GHSIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“GHSID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.GHSIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableT_KC_jinHuo.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableT_KC_jinHuo.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.SLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double DJ {
                get {
                    try {
                        return ((double)(this[this.tableT_KC_jinHuo.DJColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“DJ”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.DJColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime rq {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableT_KC_jinHuo.rqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“rq”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.rqColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_KC_jinHuo.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_jinHuo”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_jinHuo.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPCBHNull() {
                return this.IsNull(this.tableT_KC_jinHuo.PCBHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPCBHNull() {
                this[this.tableT_KC_jinHuo.PCBHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGHSIDNull() {
                return this.IsNull(this.tableT_KC_jinHuo.GHSIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGHSIDNull() {
                this[this.tableT_KC_jinHuo.GHSIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableT_KC_jinHuo.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableT_KC_jinHuo.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableT_KC_jinHuo.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableT_KC_jinHuo.SLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDJNull() {
                return this.IsNull(this.tableT_KC_jinHuo.DJColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDJNull() {
                this[this.tableT_KC_jinHuo.DJColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsrqNull() {
                return this.IsNull(this.tableT_KC_jinHuo.rqColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetrqNull() {
                this[this.tableT_KC_jinHuo.rqColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_KC_jinHuo.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_KC_jinHuo.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class T_kc_KCYDRow : global::System.Data.DataRow {
            
            private T_kc_KCYDDataTable tableT_kc_KCYD;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_kc_KCYDRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_kc_KCYD = ((T_kc_KCYDDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ID {
                get {
                    try {
                        return ((string)(this[this.tableT_kc_KCYD.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_kc_KCYD”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_kc_KCYD.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int YDLB {
                get {
                    try {
                        return ((int)(this[this.tableT_kc_KCYD.YDLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_kc_KCYD”中列“YDLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_kc_KCYD.YDLBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableT_kc_KCYD.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_kc_KCYD”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_kc_KCYD.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableT_kc_KCYD.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_kc_KCYD”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_kc_KCYD.SLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime rq {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableT_kc_KCYD.rqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_kc_KCYD”中列“rq”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_kc_KCYD.rqColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_kc_KCYD.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_kc_KCYD”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_kc_KCYD.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableT_kc_KCYD.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableT_kc_KCYD.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYDLBNull() {
                return this.IsNull(this.tableT_kc_KCYD.YDLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYDLBNull() {
                this[this.tableT_kc_KCYD.YDLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableT_kc_KCYD.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableT_kc_KCYD.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableT_kc_KCYD.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableT_kc_KCYD.SLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsrqNull() {
                return this.IsNull(this.tableT_kc_KCYD.rqColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetrqNull() {
                this[this.tableT_kc_KCYD.rqColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_kc_KCYD.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_kc_KCYD.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class T_KC_YDLBRow : global::System.Data.DataRow {
            
            private T_KC_YDLBDataTable tableT_KC_YDLB;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_KC_YDLBRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_KC_YDLB = ((T_KC_YDLBDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableT_KC_YDLB.IDColumn]));
                }
                set {
                    this[this.tableT_KC_YDLB.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string BDLX {
                get {
                    try {
                        return ((string)(this[this.tableT_KC_YDLB.BDLXColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_YDLB”中列“BDLX”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_YDLB.BDLXColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short inout {
                get {
                    try {
                        return ((short)(this[this.tableT_KC_YDLB.inoutColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_KC_YDLB”中列“inout”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_KC_YDLB.inoutColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsBDLXNull() {
                return this.IsNull(this.tableT_KC_YDLB.BDLXColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetBDLXNull() {
                this[this.tableT_KC_YDLB.BDLXColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsinoutNull() {
                return this.IsNull(this.tableT_KC_YDLB.inoutColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetinoutNull() {
                this[this.tableT_KC_YDLB.inoutColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class T_SYS_SZGLRow : global::System.Data.DataRow {
            
            private T_SYS_SZGLDataTable tableT_SYS_SZGL;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_SYS_SZGLRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_SYS_SZGL = ((T_SYS_SZGLDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableT_SYS_SZGL.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_SYS_SZGL”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_SYS_SZGL.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SZXM {
                get {
                    try {
                        return ((string)(this[this.tableT_SYS_SZGL.SZXMColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_SYS_SZGL”中列“SZXM”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_SYS_SZGL.SZXMColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SZLB {
                get {
                    try {
                        return ((string)(this[this.tableT_SYS_SZGL.SZLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_SYS_SZGL”中列“SZLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_SYS_SZGL.SZLBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SZJE {
                get {
                    try {
                        return ((double)(this[this.tableT_SYS_SZGL.SZJEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_SYS_SZGL”中列“SZJE”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_SYS_SZGL.SZJEColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime RQ {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableT_SYS_SZGL.RQColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_SYS_SZGL”中列“RQ”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_SYS_SZGL.RQColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_SYS_SZGL.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_SYS_SZGL”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_SYS_SZGL.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableT_SYS_SZGL.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableT_SYS_SZGL.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSZXMNull() {
                return this.IsNull(this.tableT_SYS_SZGL.SZXMColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSZXMNull() {
                this[this.tableT_SYS_SZGL.SZXMColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSZLBNull() {
                return this.IsNull(this.tableT_SYS_SZGL.SZLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSZLBNull() {
                this[this.tableT_SYS_SZGL.SZLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSZJENull() {
                return this.IsNull(this.tableT_SYS_SZGL.SZJEColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSZJENull() {
                this[this.tableT_SYS_SZGL.SZJEColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsRQNull() {
                return this.IsNull(this.tableT_SYS_SZGL.RQColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetRQNull() {
                this[this.tableT_SYS_SZGL.RQColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_SYS_SZGL.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_SYS_SZGL.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_systemRow : global::System.Data.DataRow {
            
            private T_systemDataTable tableT_system;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_systemRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_system = ((T_systemDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SoftTitle {
                get {
                    try {
                        return ((string)(this[this.tableT_system.SoftTitleColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“SoftTitle”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.SoftTitleColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool TrayIcon {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.TrayIconColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“TrayIcon”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.TrayIconColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool OutOfKc {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.OutOfKcColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“OutOfKc”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.OutOfKcColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string BakPath {
                get {
                    try {
                        return ((string)(this[this.tableT_system.BakPathColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“BakPath”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.BakPathColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double MoneyToPoint {
                get {
                    try {
                        return ((double)(this[this.tableT_system.MoneyToPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“MoneyToPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.MoneyToPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AfterXFPrint {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.AfterXFPrintColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“AfterXFPrint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.AfterXFPrintColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
