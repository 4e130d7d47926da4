#pragma warning disable 1591

namespace shopmanager {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema")]
    [global::System.Xml.Serialization.XmlRootAttribute("MyDBDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
    public partial class MyDBDataSet : global::System.Data.DataSet {
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_JCZL_SPLBRow : global::System.Data.DataRow {
            
            private T_JCZL_SPLBDataTable tableT_JCZL_SPLB;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_JCZL_SPLBRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_JCZL_SPLB = ((T_JCZL_SPLBDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short ID {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_SPLB.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_SPLB”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_SPLB.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_SPLB.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_SPLB”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_SPLB.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_SPLB.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_SPLB”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_SPLB.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableT_JCZL_SPLB.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableT_JCZL_SPLB.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableT_JCZL_SPLB.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableT_JCZL_SPLB.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableT_JCZL_SPLB.MCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableT_JCZL_SPLB.MCColumn] = global::System.Convert.DBNull;
            }
        }
        
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_JCZL_GOODPPRow : global::System.Data.DataRow {
            
            private T_JCZL_GOODPPDataTable tableT_JCZL_GOODPP;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_JCZL_GOODPPRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_JCZL_GOODPP = ((T_JCZL_GOODPPDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableT_JCZL_GOODPP.IDColumn]));
                }
                set {
                    this[this.tableT_JCZL_GOODPP.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int SPLB_ID {
                get {
                    try {
                        return ((int)(this[this.tableT_JCZL_GOODPP.SPLB_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_GOODPP”中列“SPLB_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_GOODPP.SPLB_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int parentID {
                get {
                    try {
                        return ((int)(this[this.tableT_JCZL_GOODPP.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_GOODPP”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_GOODPP.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Title {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_GOODPP.TitleColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_GOODPP”中列“Title”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_GOODPP.TitleColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MC {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_GOODPP.MCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_GOODPP”中列“MC”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_GOODPP.MCColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSPLB_IDNull() {
                return this.IsNull(this.tableT_JCZL_GOODPP.SPLB_IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSPLB_IDNull() {
                this[this.tableT_JCZL_GOODPP.SPLB_IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableT_JCZL_GOODPP.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableT_JCZL_GOODPP.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTitleNull() {
                return this.IsNull(this.tableT_JCZL_GOODPP.TitleColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTitleNull() {
                this[this.tableT_JCZL_GOODPP.TitleColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCNull() {
                return this.IsNull(this.tableT_JCZL_GOODPP.MCColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCNull() {
                this[this.tableT_JCZL_GOODPP.MCColumn] = global::System.Convert.DBNull;
            }
        }
        
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_JCZL_GoodsRow : global::System.Data.DataRow {
            
            private T_JCZL_GoodsDataTable tableT_JCZL_Goods;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_JCZL_GoodsRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_JCZL_Goods = ((T_JCZL_GoodsDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int id {
                get {
                    try {
                        return ((int)(this[this.tableT_JCZL_Goods.idColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“id”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.idColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    return ((string)(this[this.tableT_JCZL_Goods.GoodIDColumn]));
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Goods.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Goods.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodLB {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Goods.GoodLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodLBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodGG {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Goods.GoodGGColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodGG”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodGGColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodUnit {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Goods.GoodUnitColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodUnit”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodUnitColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodColor {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Goods.GoodColorColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodColor”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodColorColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Goods.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Goods.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Goods.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodPP {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Goods.GoodPPColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“GoodPP”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.GoodPPColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Goods.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XSSL {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Goods.XSSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“XSSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.XSSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Goods.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Goods”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Goods.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsidNull() {
                return this.IsNull(this.tableT_JCZL_Goods.idColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetidNull() {
                this[this.tableT_JCZL_Goods.idColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableT_JCZL_Goods.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableT_JCZL_Goods.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodLBNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodLBNull() {
                this[this.tableT_JCZL_Goods.GoodLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodGGNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodGGColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodGGNull() {
                this[this.tableT_JCZL_Goods.GoodGGColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodUnitNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodUnitColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodUnitNull() {
                this[this.tableT_JCZL_Goods.GoodUnitColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodColorNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodColorColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodColorNull() {
                this[this.tableT_JCZL_Goods.GoodColorColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableT_JCZL_Goods.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableT_JCZL_Goods.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableT_JCZL_Goods.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableT_JCZL_Goods.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableT_JCZL_Goods.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableT_JCZL_Goods.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodPPNull() {
                return this.IsNull(this.tableT_JCZL_Goods.GoodPPColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodPPNull() {
                this[this.tableT_JCZL_Goods.GoodPPColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableT_JCZL_Goods.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableT_JCZL_Goods.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXSSLNull() {
                return this.IsNull(this.tableT_JCZL_Goods.XSSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXSSLNull() {
                this[this.tableT_JCZL_Goods.XSSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_JCZL_Goods.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_JCZL_Goods.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }
        
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_JCZL_VipRow : global::System.Data.DataRow {
            
            private T_JCZL_VipDataTable tableT_JCZL_Vip;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_JCZL_VipRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_JCZL_Vip = ((T_JCZL_VipDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int XH {
                get {
                    try {
                        return ((int)(this[this.tableT_JCZL_Vip.XHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“XH”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.XHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    return ((string)(this[this.tableT_JCZL_Vip.CardNOColumn]));
                }
                set {
                    this[this.tableT_JCZL_Vip.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipName {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Vip.VipNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“VipName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.VipNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int CardGrade {
                get {
                    try {
                        return ((int)(this[this.tableT_JCZL_Vip.CardGradeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“CardGrade”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.CardGradeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CardPoint {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Vip.CardPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“CardPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.CardPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime StartDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableT_JCZL_Vip.StartDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“StartDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.StartDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableT_JCZL_Vip.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short TolCount {
                get {
                    try {
                        return ((short)(this[this.tableT_JCZL_Vip.TolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“TolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.TolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipSex {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Vip.VipSexColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“VipSex”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.VipSexColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipTel {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Vip.VipTelColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“VipTel”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.VipTelColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string VipAddress {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Vip.VipAddressColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“VipAddress”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.VipAddressColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Vip.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string brithday {
                get {
                    try {
                        return ((string)(this[this.tableT_JCZL_Vip.brithdayColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_JCZL_Vip”中列“brithday”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_JCZL_Vip.brithdayColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXHNull() {
                return this.IsNull(this.tableT_JCZL_Vip.XHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXHNull() {
                this[this.tableT_JCZL_Vip.XHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipNameNull() {
                return this.IsNull(this.tableT_JCZL_Vip.VipNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipNameNull() {
                this[this.tableT_JCZL_Vip.VipNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardGradeNull() {
                return this.IsNull(this.tableT_JCZL_Vip.CardGradeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardGradeNull() {
                this[this.tableT_JCZL_Vip.CardGradeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardPointNull() {
                return this.IsNull(this.tableT_JCZL_Vip.CardPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardPointNull() {
                this[this.tableT_JCZL_Vip.CardPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsStartDateNull() {
                return this.IsNull(this.tableT_JCZL_Vip.StartDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetStartDateNull() {
                this[this.tableT_JCZL_Vip.StartDateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableT_JCZL_Vip.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableT_JCZL_Vip.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolCountNull() {
                return this.IsNull(this.tableT_JCZL_Vip.TolCountColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolCountNull() {
                this[this.tableT_JCZL_Vip.TolCountColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipSexNull() {
                return this.IsNull(this.tableT_JCZL_Vip.VipSexColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipSexNull() {
                this[this.tableT_JCZL_Vip.VipSexColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipTelNull() {
                return this.IsNull(this.tableT_JCZL_Vip.VipTelColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipTelNull() {
                this[this.tableT_JCZL_Vip.VipTelColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipAddressNull() {
                return this.IsNull(this.tableT_JCZL_Vip.VipAddressColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipAddressNull() {
                this[this.tableT_JCZL_Vip.VipAddressColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableT_JCZL_Vip.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableT_JCZL_Vip.MyRemarkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsbrithdayNull() {
                return this.IsNull(this.tableT_JCZL_Vip.brithdayColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetbrithdayNull() {
                this[this.tableT_JCZL_Vip.brithdayColumn] = global::System.Convert.DBNull;
            }
        }
    }
}

#pragma warning restore 1591
