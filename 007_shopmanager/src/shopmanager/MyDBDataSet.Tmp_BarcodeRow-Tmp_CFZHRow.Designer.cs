namespace shopmanager {
    
    
    /// <summary>
    ///代表强类型数据集。
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        /// <summary>
        ///代表 Tmp_Barcode DataRow。
        ///</summary>
        public partial class Tmp_BarcodeRow : global::System.Data.DataRow {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodGG {
                get {
                    try {
                        return ((short)(this[this.tableTmp_Barcode.GoodGGColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodGG”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodGGColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodUnit {
                get {
                    try {
                        return ((short)(this[this.tableTmp_Barcode.GoodUnitColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodUnit”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodUnitColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodColor {
                get {
                    try {
                        return ((short)(this[this.tableTmp_Barcode.GoodColorColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodColor”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodColorColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_Barcode.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_Barcode.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_Barcode.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodPP {
                get {
                    try {
                        return ((short)(this[this.tableTmp_Barcode.GoodPPColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“GoodPP”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.GoodPPColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableTmp_Barcode.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int DYSL {
                get {
                    try {
                        return ((int)(this[this.tableTmp_Barcode.DYSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“DYSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.DYSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tableTmp_Barcode.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_Barcode”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_Barcode.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableTmp_Barcode.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableTmp_Barcode.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableTmp_Barcode.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodLBNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodLBNull() {
                this[this.tableTmp_Barcode.GoodLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodGGNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodGGColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodGGNull() {
                this[this.tableTmp_Barcode.GoodGGColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodUnitNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodUnitColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodUnitNull() {
                this[this.tableTmp_Barcode.GoodUnitColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodColorNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodColorColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodColorNull() {
                this[this.tableTmp_Barcode.GoodColorColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableTmp_Barcode.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableTmp_Barcode.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableTmp_Barcode.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableTmp_Barcode.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableTmp_Barcode.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableTmp_Barcode.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodPPNull() {
                return this.IsNull(this.tableTmp_Barcode.GoodPPColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodPPNull() {
                this[this.tableTmp_Barcode.GoodPPColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableTmp_Barcode.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableTmp_Barcode.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDYSLNull() {
                return this.IsNull(this.tableTmp_Barcode.DYSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDYSLNull() {
                this[this.tableTmp_Barcode.DYSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tableTmp_Barcode.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tableTmp_Barcode.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }

        /// <summary>
        ///代表 tmp_barcode_to 的强类型 DataRow。
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class tmp_barcode_toRow : global::System.Data.DataRow {
            
            private tmp_barcode_toDataTable tabletmp_barcode_to;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal tmp_barcode_toRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tabletmp_barcode_to = ((tmp_barcode_toDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tabletmp_barcode_to.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tabletmp_barcode_to.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tabletmp_barcode_to.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodLB {
                get {
                    try {
                        return ((short)(this[this.tabletmp_barcode_to.GoodLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodLBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodGG {
                get {
                    try {
                        return ((short)(this[this.tabletmp_barcode_to.GoodGGColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodGG”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodGGColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodUnit {
                get {
                    try {
                        return ((short)(this[this.tabletmp_barcode_to.GoodUnitColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodUnit”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodUnitColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodColor {
                get {
                    try {
                        return ((short)(this[this.tabletmp_barcode_to.GoodColorColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodColor”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodColorColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tabletmp_barcode_to.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tabletmp_barcode_to.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tabletmp_barcode_to.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodPP {
                get {
                    try {
                        return ((short)(this[this.tabletmp_barcode_to.GoodPPColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“GoodPP”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.GoodPPColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tabletmp_barcode_to.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int DYSL {
                get {
                    try {
                        return ((int)(this[this.tabletmp_barcode_to.DYSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“DYSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.DYSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MyRemark {
                get {
                    try {
                        return ((string)(this[this.tabletmp_barcode_to.MyRemarkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“tmp_barcode_to”中列“MyRemark”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tabletmp_barcode_to.MyRemarkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tabletmp_barcode_to.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tabletmp_barcode_to.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tabletmp_barcode_to.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodLBNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodLBNull() {
                this[this.tabletmp_barcode_to.GoodLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodGGNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodGGColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodGGNull() {
                this[this.tabletmp_barcode_to.GoodGGColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodUnitNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodUnitColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodUnitNull() {
                this[this.tabletmp_barcode_to.GoodUnitColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodColorNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodColorColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodColorNull() {
                this[this.tabletmp_barcode_to.GoodColorColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tabletmp_barcode_to.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tabletmp_barcode_to.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tabletmp_barcode_to.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tabletmp_barcode_to.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tabletmp_barcode_to.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tabletmp_barcode_to.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodPPNull() {
                return this.IsNull(this.tabletmp_barcode_to.GoodPPColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodPPNull() {
                this[this.tabletmp_barcode_to.GoodPPColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tabletmp_barcode_to.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tabletmp_barcode_to.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDYSLNull() {
                return this.IsNull(this.tabletmp_barcode_to.DYSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDYSLNull() {
                this[this.tabletmp_barcode_to.DYSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMyRemarkNull() {
                return this.IsNull(this.tabletmp_barcode_to.MyRemarkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMyRemarkNull() {
                this[this.tabletmp_barcode_to.MyRemarkColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///代表 Tmp_CFZH DataRow。
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class Tmp_CFZHRow : global::System.Data.DataRow {
            
            private Tmp_CFZHDataTable tableTmp_CFZH;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Tmp_CFZHRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTmp_CFZH = ((Tmp_CFZHDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableTmp_CFZH.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableTmp_CFZH.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableTmp_CFZH.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodLB {
                get {
                    try {
                        return ((short)(this[this.tableTmp_CFZH.GoodLBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodLB”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodLBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodGG {
                get {
                    try {
                        return ((short)(this[this.tableTmp_CFZH.GoodGGColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodGG”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodGGColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodUnit {
                get {
                    try {
                        return ((short)(this[this.tableTmp_CFZH.GoodUnitColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodUnit”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodUnitColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodColor {
                get {
                    try {
                        return ((short)(this[this.tableTmp_CFZH.GoodColorColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodColor”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodColorColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_CFZH.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_CFZH.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableTmp_CFZH.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short GoodPP {
                get {
                    try {
                        return ((short)(this[this.tableTmp_CFZH.GoodPPColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“GoodPP”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.GoodPPColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableTmp_CFZH.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“Tmp_CFZH”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTmp_CFZH.SLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableTmp_CFZH.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableTmp_CFZH.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableTmp_CFZH.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodLBNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodLBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodLBNull() {
                this[this.tableTmp_CFZH.GoodLBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodGGNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodGGColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodGGNull() {
                this[this.tableTmp_CFZH.GoodGGColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodUnitNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodUnitColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodUnitNull() {
                this[this.tableTmp_CFZH.GoodUnitColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodColorNull() {
                return this.IsNull(this.tableTmp_CFZH.GoodColorColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodColorNull() {
                this[this.tableTmp_CFZH.GoodColorColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableTmp_CFZH.InPriceColumn);
            }
        }
    }
}
