namespace shopmanager {
    
    
    /// <summary>
    ///表示强类型的 DataSet。
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {

        public partial class GoodJinHuoViewRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XSSL {
                get {
                    try {
                        return ((double)(this[this.tableGoodJinHuoView.XSSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“XSSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.XSSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PCBH {
                get {
                    try {
                        return ((string)(this[this.tableGoodJinHuoView.PCBHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“PCBH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.PCBHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GHSID {
                get {
                    try {
                        return ((short)(this[this.tableGoodJinHuoView.GHSIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“GHSID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.GHSIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime rq {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableGoodJinHuoView.rqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“rq”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.rqColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int JinHuoID {
                get {
                    try {
                        return ((int)(this[this.tableGoodJinHuoView.JinHuoIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GoodJinHuoView”中列“JinHuoID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGoodJinHuoView.JinHuoIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodsIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.GoodsIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodsIDNull() {
                this[this.tableGoodJinHuoView.GoodsIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableGoodJinHuoView.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableGoodJinHuoView.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableGoodJinHuoView.MCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableGoodJinHuoView.MCColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSPLBIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.SPLBIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSPLBIDNull() {
                this[this.tableGoodJinHuoView.SPLBIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableGoodJinHuoView.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsChengBenSumNull() {
                return this.IsNull(this.tableGoodJinHuoView.ChengBenSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetChengBenSumNull() {
                this[this.tableGoodJinHuoView.ChengBenSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXlaoShouSumNull() {
                return this.IsNull(this.tableGoodJinHuoView.XlaoShouSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXlaoShouSumNull() {
                this[this.tableGoodJinHuoView.XlaoShouSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsExpr1006Null() {
                return this.IsNull(this.tableGoodJinHuoView.Expr1006Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetExpr1006Null() {
                this[this.tableGoodJinHuoView.Expr1006Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableGoodJinHuoView.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableGoodJinHuoView.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableGoodJinHuoView.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableGoodJinHuoView.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableGoodJinHuoView.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableGoodJinHuoView.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableGoodJinHuoView.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableGoodJinHuoView.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXSSLNull() {
                return this.IsNull(this.tableGoodJinHuoView.XSSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXSSLNull() {
                this[this.tableGoodJinHuoView.XSSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableGoodJinHuoView.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableGoodJinHuoView.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableGoodJinHuoView.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableGoodJinHuoView.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableGoodJinHuoView.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableGoodJinHuoView.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPCBHNull() {
                return this.IsNull(this.tableGoodJinHuoView.PCBHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPCBHNull() {
                this[this.tableGoodJinHuoView.PCBHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGHSIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.GHSIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGHSIDNull() {
                this[this.tableGoodJinHuoView.GHSIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsrqNull() {
                return this.IsNull(this.tableGoodJinHuoView.rqColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetrqNull() {
                this[this.tableGoodJinHuoView.rqColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJinHuoIDNull() {
                return this.IsNull(this.tableGoodJinHuoView.JinHuoIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJinHuoIDNull() {
                this[this.tableGoodJinHuoView.JinHuoIDColumn] = global::System.Convert.DBNull;
            }
        }

        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class JinHuoGoodViewRow : global::System.Data.DataRow {
            
            private JinHuoGoodViewDataTable tableJinHuoGoodView;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal JinHuoGoodViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableJinHuoGoodView = ((JinHuoGoodViewDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int GoodsID {
                get {
                    try {
                        return ((int)(this[this.tableJinHuoGoodView.GoodsIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“GoodsID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.GoodsIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableJinHuoGoodView.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableJinHuoGoodView.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int SPLBID {
                get {
                    try {
                        return ((int)(this[this.tableJinHuoGoodView.SPLBIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“SPLBID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.SPLBIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double ChengBenSum {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.ChengBenSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“ChengBenSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.ChengBenSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XlaoShouSum {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.XlaoShouSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“XlaoShouSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.XlaoShouSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Expr1006 {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.Expr1006Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“Expr1006”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.Expr1006Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XSSL {
                get {
                    try {
                        return ((double)(this[this.tableJinHuoGoodView.XSSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“XSSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.XSSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PCBH {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.PCBHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“PCBH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.PCBHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GHSID {
                get {
                    try {
                        return ((short)(this[this.tableJinHuoGoodView.GHSIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“GHSID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.GHSIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime rq {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableJinHuoGoodView.rqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“rq”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.rqColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int JinHuoID {
                get {
                    try {
                        return ((int)(this[this.tableJinHuoGoodView.JinHuoIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“JinHuoID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.JinHuoIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string JHS {
                get {
                    try {
                        return ((string)(this[this.tableJinHuoGoodView.JHSColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“JinHuoGoodView”中列“JHS”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableJinHuoGoodView.JHSColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodsIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.GoodsIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodsIDNull() {
                this[this.tableJinHuoGoodView.GoodsIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableJinHuoGoodView.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableJinHuoGoodView.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableJinHuoGoodView.MCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableJinHuoGoodView.MCColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSPLBIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.SPLBIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSPLBIDNull() {
                this[this.tableJinHuoGoodView.SPLBIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableJinHuoGoodView.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsChengBenSumNull() {
                return this.IsNull(this.tableJinHuoGoodView.ChengBenSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetChengBenSumNull() {
                this[this.tableJinHuoGoodView.ChengBenSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXlaoShouSumNull() {
                return this.IsNull(this.tableJinHuoGoodView.XlaoShouSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXlaoShouSumNull() {
                this[this.tableJinHuoGoodView.XlaoShouSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsExpr1006Null() {
                return this.IsNull(this.tableJinHuoGoodView.Expr1006Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetExpr1006Null() {
                this[this.tableJinHuoGoodView.Expr1006Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableJinHuoGoodView.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableJinHuoGoodView.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableJinHuoGoodView.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableJinHuoGoodView.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableJinHuoGoodView.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableJinHuoGoodView.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableJinHuoGoodView.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableJinHuoGoodView.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXSSLNull() {
                return this.IsNull(this.tableJinHuoGoodView.XSSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXSSLNull() {
                this[this.tableJinHuoGoodView.XSSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableJinHuoGoodView.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableJinHuoGoodView.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableJinHuoGoodView.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableJinHuoGoodView.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableJinHuoGoodView.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableJinHuoGoodView.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPCBHNull() {
                return this.IsNull(this.tableJinHuoGoodView.PCBHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPCBHNull() {
                this[this.tableJinHuoGoodView.PCBHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGHSIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.GHSIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGHSIDNull() {
                this[this.tableJinHuoGoodView.GHSIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsrqNull() {
                return this.IsNull(this.tableJinHuoGoodView.rqColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetrqNull() {
                this[this.tableJinHuoGoodView.rqColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJinHuoIDNull() {
                return this.IsNull(this.tableJinHuoGoodView.JinHuoIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJinHuoIDNull() {
                this[this.tableJinHuoGoodView.JinHuoIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJHSNull() {
                return this.IsNull(this.tableJinHuoGoodView.JHSColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJHSNull() {
                this[this.tableJinHuoGoodView.JHSColumn] = global::System.Convert.DBNull;
            }
        }

        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class MyXiaoShouViewRow : global::System.Data.DataRow {
            
            private MyXiaoShouViewDataTable tableMyXiaoShouView;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal MyXiaoShouViewRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableMyXiaoShouView = ((MyXiaoShouViewDataTable)(this.Table));
            }
        }
    }
}
