#pragma warning disable 1591

namespace shopmanager
{
    
    
    /// <summary>
    ///表示类型安全的数据集。
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        
        ///<summary>
        ///表示 JinHuoView 表中类型安全的行。
        ///</summary>
        public partial class JinHuoViewRow : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PCBH {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoView.PCBHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“PCBH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.PCBHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GHSID {
                get {
                    try {
                        return ((short)(this[this.tableJinHuoView.GHSIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“GHSID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.GHSIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime rq {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableJinHuoView.rqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“rq”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.rqColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoView.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableJinHuoView.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int SPLBID {
                get {
                    try {
                        return ((int)(this[this.tableJinHuoView.SPLBIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“SPLBID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.SPLBIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoView.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoView.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoView.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoView.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoView.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoView.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoView.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SPLBMC {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoView.SPLBMCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“SPLBMC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.SPLBMCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoView.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.SLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableJinHuoView.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoView”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoView.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodsIDNull() {
                return this.IsNull(this.tableJinHuoView.GoodsIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodsIDNull() {
                this[this.tableJinHuoView.GoodsIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsjinHuoIDNull() {
                return this.IsNull(this.tableJinHuoView.jinHuoIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetjinHuoIDNull() {
                this[this.tableJinHuoView.jinHuoIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPCBHNull() {
                return this.IsNull(this.tableJinHuoView.PCBHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPCBHNull() {
                this[this.tableJinHuoView.PCBHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGHSIDNull() {
                return this.IsNull(this.tableJinHuoView.GHSIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGHSIDNull() {
                this[this.tableJinHuoView.GHSIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsrqNull() {
                return this.IsNull(this.tableJinHuoView.rqColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetrqNull() {
                this[this.tableJinHuoView.rqColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableJinHuoView.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableJinHuoView.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableJinHuoView.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableJinHuoView.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSPLBIDNull() {
                return this.IsNull(this.tableJinHuoView.SPLBIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSPLBIDNull() {
                this[this.tableJinHuoView.SPLBIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableJinHuoView.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableJinHuoView.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableJinHuoView.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableJinHuoView.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableJinHuoView.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableJinHuoView.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableJinHuoView.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableJinHuoView.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableJinHuoView.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableJinHuoView.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableJinHuoView.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableJinHuoView.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableJinHuoView.MCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableJinHuoView.MCColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSPLBMCNull() {
                return this.IsNull(this.tableJinHuoView.SPLBMCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSPLBMCNull() {
                this[this.tableJinHuoView.SPLBMCColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableJinHuoView.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableJinHuoView.SLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableJinHuoView.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableJinHuoView.IDColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///表示 SelectKunYD 表中类型安全的行。
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class SelectKunYDRow : global::System.Data.DataRow {
            private SelectKunYDDataTable tableSelectKunYD;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal SelectKunYDRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableSelectKunYD = ((SelectKunYDDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableSelectKunYD.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableSelectKunYD.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableSelectKunYD.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableSelectKunYD.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.SLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime rq {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableSelectKunYD.rqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“rq”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.rqColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableSelectKunYD.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int YDLB {
                get {
                    try {
                        return ((int)(this[this.tableSelectKunYD.YDLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“YDLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.YDLBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ID {
                get {
                    try {
                        return ((string)(this[this.tableSelectKunYD.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string BDLX {
                get {
                    try {
                        return ((string)(this[this.tableSelectKunYD.BDLXColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“BDLX”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.BDLXColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short inout {
                get {
                    try {
                        return ((short)(this[this.tableSelectKunYD.inoutColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“inout”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.inoutColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableSelectKunYD.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“SelectKunYD”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectKunYD.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableSelectKunYD.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableSelectKunYD.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableSelectKunYD.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableSelectKunYD.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableSelectKunYD.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableSelectKunYD.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableSelectKunYD.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableSelectKunYD.SLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsrqNull() {
                return this.IsNull(this.tableSelectKunYD.rqColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetrqNull() {
                this[this.tableSelectKunYD.rqColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableSelectKunYD.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableSelectKunYD.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYDLBNull() {
                return this.IsNull(this.tableSelectKunYD.YDLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYDLBNull() {
                this[this.tableSelectKunYD.YDLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableSelectKunYD.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableSelectKunYD.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsBDLXNull() {
                return this.IsNull(this.tableSelectKunYD.BDLXColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetBDLXNull() {
                this[this.tableSelectKunYD.BDLXColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsinoutNull() {
                return this.IsNull(this.tableSelectKunYD.inoutColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetinoutNull() {
                this[this.tableSelectKunYD.inoutColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableSelectKunYD.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableSelectKunYD.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///表示 VipView 表中类型安全的行。
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class VipViewRow : global::System.Data.DataRow {
            private VipViewDataTable tableVipView;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal VipViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableVipView = ((VipViewDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int XH {
                get {
                    try {
                        return ((int)(this[this.tableVipView.XHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“XH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.XHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableVipView.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipName {
                get {
                    try {
                        return ((string)(this[this.tableVipView.VipNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“VipName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.VipNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int CardGrade {
                get {
                    try {
                        return ((int)(this[this.tableVipView.CardGradeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“CardGrade”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.CardGradeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CardPoint {
                get {
                    try {
                        return ((double)(this[this.tableVipView.CardPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“CardPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.CardPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime StartDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableVipView.StartDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“StartDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.StartDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableVipView.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short TolCount {
                get {
                    try {
                        return ((short)(this[this.tableVipView.TolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“TolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.TolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipSex {
                get {
                    try {
                        return ((string)(this[this.tableVipView.VipSexColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“VipSex”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.VipSexColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipTel {
                get {
                    try {
                        return ((string)(this[this.tableVipView.VipTelColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“VipTel”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.VipTelColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipAddress {
                get {
                    try {
                        return ((string)(this[this.tableVipView.VipAddressColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“VipAddress”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.VipAddressColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableVipView.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string brithday {
                get {
                    try {
                        return ((string)(this[this.tableVipView.brithdayColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“brithday”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.brithdayColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableVipView.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double VIpAigo {
                get {
                    try {
                        return ((double)(this[this.tableVipView.VIpAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“VIpAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.VIpAigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double MinPoint {
                get {
                    try {
                        return ((double)(this[this.tableVipView.MinPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“VipView”中列“MinPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableVipView.MinPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXHNull() {
                return this.IsNull(this.tableVipView.XHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXHNull() {
                this[this.tableVipView.XHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableVipView.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableVipView.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipNameNull() {
                return this.IsNull(this.tableVipView.VipNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipNameNull() {
                this[this.tableVipView.VipNameColumn] = global::System.Convert.DBNull;
            }
        }
    }
}

#pragma warning restore 1591
