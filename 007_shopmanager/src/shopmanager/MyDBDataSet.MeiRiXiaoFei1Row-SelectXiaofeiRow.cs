namespace shopmanager {
    using System;
    using System.Data;
    using System.ComponentModel;
    using System.Xml.Serialization;
    

    /// <summary>
    ///表示类型化的数据集。
    ///</summary>
    [Serializable()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.ComponentModel.ToolboxItem(true)]
    [XmlSchemaProviderAttribute("GetTypedDataSetSchema")]
    [XmlRootAttribute("MyDBDataSet")]
    [System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
    public partial class MyDBDataSet : DataSet {
        public partial class MeiRiXiaoFei1Row : DataRow {

            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableMeiRiXiaoFei1.SlColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.SlColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double GoodAigo {
                get {
                    try {
                        return ((double)(this[this.tableMeiRiXiaoFei1.GoodAigoColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“GoodAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.GoodAigoColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableMeiRiXiaoFei1.TolMoneyColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.TolMoneyColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool JFF {
                get {
                    try {
                        return ((bool)(this[this.tableMeiRiXiaoFei1.JFFColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“JFF”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.JFFColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string YWY {
                get {
                    try {
                        return ((string)(this[this.tableMeiRiXiaoFei1.YWYColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“YWY”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.YWYColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double YJHJ {
                get {
                    try {
                        return ((double)(this[this.tableMeiRiXiaoFei1.YJHJColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“YJHJ”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.YJHJColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short ParentID {
                get {
                    try {
                        return ((short)(this[this.tableMeiRiXiaoFei1.ParentIDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“ParentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.ParentIDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int SplbID {
                get {
                    try {
                        return ((int)(this[this.tableMeiRiXiaoFei1.SplbIDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“SplbID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.SplbIDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableMeiRiXiaoFei1.GoodNameColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.GoodNameColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int GoodsID {
                get {
                    try {
                        return ((int)(this[this.tableMeiRiXiaoFei1.GoodsIDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“GoodsID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.GoodsIDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double zhekou {
                get {
                    try {
                        return ((double)(this[this.tableMeiRiXiaoFei1.zhekouColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“MeiRiXiaoFei1”中列“zhekou”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableMeiRiXiaoFei1.zhekouColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.IDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableMeiRiXiaoFei1.IDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.M_IDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableMeiRiXiaoFei1.M_IDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.GoodIDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableMeiRiXiaoFei1.GoodIDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.OutPriceColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableMeiRiXiaoFei1.OutPriceColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.CostPriceColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableMeiRiXiaoFei1.CostPriceColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsmyPriceNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.myPriceColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetmyPriceNull() {
                this[this.tableMeiRiXiaoFei1.myPriceColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSlNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.SlColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSlNull() {
                this[this.tableMeiRiXiaoFei1.SlColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodAigoNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.GoodAigoColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodAigoNull() {
                this[this.tableMeiRiXiaoFei1.GoodAigoColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.TolMoneyColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableMeiRiXiaoFei1.TolMoneyColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJFFNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.JFFColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJFFNull() {
                this[this.tableMeiRiXiaoFei1.JFFColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYWYNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.YWYColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYWYNull() {
                this[this.tableMeiRiXiaoFei1.YWYColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYJHJNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.YJHJColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYJHJNull() {
                this[this.tableMeiRiXiaoFei1.YJHJColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsParentIDNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.ParentIDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetParentIDNull() {
                this[this.tableMeiRiXiaoFei1.ParentIDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSplbIDNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.SplbIDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSplbIDNull() {
                this[this.tableMeiRiXiaoFei1.SplbIDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.GoodNameColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableMeiRiXiaoFei1.GoodNameColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodsIDNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.GoodsIDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodsIDNull() {
                this[this.tableMeiRiXiaoFei1.GoodsIDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IszhekouNull() {
                return this.IsNull(this.tableMeiRiXiaoFei1.zhekouColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetzhekouNull() {
                this[this.tableMeiRiXiaoFei1.zhekouColumn] = System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///表示 Select_TemDan 表中的行。
        ///</summary>
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class Select_TemDanRow : DataRow {
            
            private Select_TemDanDataTable tableSelect_TemDan;
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Select_TemDanRow(DataRowBuilder rb) : 
                    base(rb) {
                this.tableSelect_TemDan = ((Select_TemDanDataTable)(this.Table));
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableSelect_TemDan.IDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.IDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableSelect_TemDan.M_IDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.M_IDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableSelect_TemDan.GoodIDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.GoodIDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.OutPriceColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.OutPriceColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.CostPriceColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.CostPriceColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double myPrice {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.myPriceColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“myPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.myPriceColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.SlColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.SlColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double GoodAigo {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.GoodAigoColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“GoodAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.GoodAigoColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.TolMoneyColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.TolMoneyColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool JFF {
                get {
                    try {
                        return ((bool)(this[this.tableSelect_TemDan.JFFColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“JFF”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.JFFColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string YWY {
                get {
                    try {
                        return ((string)(this[this.tableSelect_TemDan.YWYColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“YWY”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.YWYColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double YJHJ {
                get {
                    try {
                        return ((double)(this[this.tableSelect_TemDan.YJHJColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“YJHJ”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.YJHJColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableSelect_TemDan.GoodNameColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.GoodNameColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string WorkerName {
                get {
                    try {
                        return ((string)(this[this.tableSelect_TemDan.WorkerNameColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“Select_TemDan”中列“WorkerName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelect_TemDan.WorkerNameColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableSelect_TemDan.IDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableSelect_TemDan.IDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsM_IDNull() {
                return this.IsNull(this.tableSelect_TemDan.M_IDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetM_IDNull() {
                this[this.tableSelect_TemDan.M_IDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableSelect_TemDan.GoodIDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableSelect_TemDan.GoodIDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableSelect_TemDan.OutPriceColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableSelect_TemDan.OutPriceColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableSelect_TemDan.CostPriceColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableSelect_TemDan.CostPriceColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsmyPriceNull() {
                return this.IsNull(this.tableSelect_TemDan.myPriceColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetmyPriceNull() {
                this[this.tableSelect_TemDan.myPriceColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSlNull() {
                return this.IsNull(this.tableSelect_TemDan.SlColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSlNull() {
                this[this.tableSelect_TemDan.SlColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodAigoNull() {
                return this.IsNull(this.tableSelect_TemDan.GoodAigoColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodAigoNull() {
                this[this.tableSelect_TemDan.GoodAigoColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableSelect_TemDan.TolMoneyColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableSelect_TemDan.TolMoneyColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsJFFNull() {
                return this.IsNull(this.tableSelect_TemDan.JFFColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetJFFNull() {
                this[this.tableSelect_TemDan.JFFColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYWYNull() {
                return this.IsNull(this.tableSelect_TemDan.YWYColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYWYNull() {
                this[this.tableSelect_TemDan.YWYColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsYJHJNull() {
                return this.IsNull(this.tableSelect_TemDan.YJHJColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetYJHJNull() {
                this[this.tableSelect_TemDan.YJHJColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableSelect_TemDan.GoodNameColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableSelect_TemDan.GoodNameColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsWorkerNameNull() {
                return this.IsNull(this.tableSelect_TemDan.WorkerNameColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetWorkerNameNull() {
                this[this.tableSelect_TemDan.WorkerNameColumn] = System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///表示 SelectXiaofei 表中的行。
        ///</summary>
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class SelectXiaofeiRow : DataRow {
            
            private SelectXiaofeiDataTable tableSelectXiaofei;
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal SelectXiaofeiRow(DataRowBuilder rb) : 
                    base(rb) {
                this.tableSelectXiaofei = ((SelectXiaofeiDataTable)(this.Table));
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableSelectXiaofei.GoodIDColumn]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.GoodIDColumn] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.SL1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“SL1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.SL1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.KCSL1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“KCSL1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.KCSL1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.InPrice1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“InPrice1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.InPrice1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.CostPrice1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“CostPrice1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.CostPrice1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.TolMoney1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“TolMoney1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.TolMoney1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.OutPrice1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“OutPrice1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.OutPrice1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double ChengBenSum1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.ChengBenSum1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“ChengBenSum1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.ChengBenSum1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XiaoShouSum1 {
                get {
                    try {
                        return ((double)(this[this.tableSelectXiaofei.XiaoShouSum1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“XiaoShouSum1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.XiaoShouSum1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName1 {
                get {
                    try {
                        return ((string)(this[this.tableSelectXiaofei.GoodName1Column]));
                    }
                    catch (InvalidCastException e) {
                        throw new StrongTypingException("表“SelectXiaofei”中列“GoodName1”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableSelectXiaofei.GoodName1Column] = value;
                }
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableSelectXiaofei.GoodIDColumn);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableSelectXiaofei.GoodIDColumn] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSL1Null() {
                return this.IsNull(this.tableSelectXiaofei.SL1Column);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSL1Null() {
                this[this.tableSelectXiaofei.SL1Column] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSL1Null() {
                return this.IsNull(this.tableSelectXiaofei.KCSL1Column);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSL1Null() {
                this[this.tableSelectXiaofei.KCSL1Column] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPrice1Null() {
                return this.IsNull(this.tableSelectXiaofei.InPrice1Column);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPrice1Null() {
                this[this.tableSelectXiaofei.InPrice1Column] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPrice1Null() {
                return this.IsNull(this.tableSelectXiaofei.CostPrice1Column);
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPrice1Null() {
                this[this.tableSelectXiaofei.CostPrice1Column] = System.Convert.DBNull;
            }
            
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoney1Null() {
                return this.IsNull(this.tableSelectXiaofei.TolMoney1Column);
            }
        }
    }
}

#pragma warning restore 1591
