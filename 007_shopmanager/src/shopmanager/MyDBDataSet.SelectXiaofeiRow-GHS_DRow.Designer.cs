namespace shopmanager {
    using System;
    
    
    public partial class MyDBDataSet : global::System.Data.DataSet {
        public partial class SelectXiaofeiRow : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoney1Null() {
                this[this.tableSelectXiaofei.TolMoney1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPrice1Null() {
                return this.IsNull(this.tableSelectXiaofei.OutPrice1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPrice1Null() {
                this[this.tableSelectXiaofei.OutPrice1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsChengBenSum1Null() {
                return this.IsNull(this.tableSelectXiaofei.ChengBenSum1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetChengBenSum1Null() {
                this[this.tableSelectXiaofei.ChengBenSum1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXiaoShouSum1Null() {
                return this.IsNull(this.tableSelectXiaofei.XiaoShouSum1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXiaoShouSum1Null() {
                this[this.tableSelectXiaofei.XiaoShouSum1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodName1Null() {
                return this.IsNull(this.tableSelectXiaofei.GoodName1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodName1Null() {
                this[this.tableSelectXiaofei.GoodName1Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class Table1Row : global::System.Data.DataRow {
            
            private Table1DataTable tableTable1;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Table1Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTable1 = ((Table1DataTable)(this.Table));
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class TuiHuoView1Row : global::System.Data.DataRow {
            
            private TuiHuoView1DataTable tableTuiHuoView1;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal TuiHuoView1Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTuiHuoView1 = ((TuiHuoView1DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableTuiHuoView1.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableTuiHuoView1.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double Sl {
                get {
                    try {
                        return ((double)(this[this.tableTuiHuoView1.SlColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“Sl”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.SlColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableTuiHuoView1.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableTuiHuoView1.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double myPrice {
                get {
                    try {
                        return ((double)(this[this.tableTuiHuoView1.myPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“myPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.myPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableTuiHuoView1.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short parentID {
                get {
                    try {
                        return ((short)(this[this.tableTuiHuoView1.parentIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“parentID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.parentIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableTuiHuoView1.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.OpDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string OpWorker {
                get {
                    try {
                        return ((string)(this[this.tableTuiHuoView1.OpWorkerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“OpWorker”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.OpWorkerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableTuiHuoView1.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int OldKCSL {
                get {
                    try {
                        return ((int)(this[this.tableTuiHuoView1.OldKCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“OldKCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.OldKCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodBarCode {
                get {
                    try {
                        return ((string)(this[this.tableTuiHuoView1.GoodBarCodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“TuiHuoView1”中列“GoodBarCode”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableTuiHuoView1.GoodBarCodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableTuiHuoView1.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableTuiHuoView1.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableTuiHuoView1.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableTuiHuoView1.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSlNull() {
                return this.IsNull(this.tableTuiHuoView1.SlColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSlNull() {
                this[this.tableTuiHuoView1.SlColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableTuiHuoView1.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableTuiHuoView1.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableTuiHuoView1.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableTuiHuoView1.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsmyPriceNull() {
                return this.IsNull(this.tableTuiHuoView1.myPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetmyPriceNull() {
                this[this.tableTuiHuoView1.myPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableTuiHuoView1.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableTuiHuoView1.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsparentIDNull() {
                return this.IsNull(this.tableTuiHuoView1.parentIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetparentIDNull() {
                this[this.tableTuiHuoView1.parentIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableTuiHuoView1.OpDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableTuiHuoView1.OpDateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpWorkerNull() {
                return this.IsNull(this.tableTuiHuoView1.OpWorkerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpWorkerNull() {
                this[this.tableTuiHuoView1.OpWorkerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableTuiHuoView1.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableTuiHuoView1.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOldKCSLNull() {
                return this.IsNull(this.tableTuiHuoView1.OldKCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOldKCSLNull() {
                this[this.tableTuiHuoView1.OldKCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodBarCodeNull() {
                return this.IsNull(this.tableTuiHuoView1.GoodBarCodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodBarCodeNull() {
                this[this.tableTuiHuoView1.GoodBarCodeColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class XiaoFei_MRow : global::System.Data.DataRow {
            
            private XiaoFei_MDataTable tableXiaoFei_M;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal XiaoFei_MRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableXiaoFei_M = ((XiaoFei_MDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    try {
                        return ((int)(this[this.tableXiaoFei_M.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    return ((string)(this[this.tableXiaoFei_M.M_IDColumn]));
                }
                set {
                    this[this.tableXiaoFei_M.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CardNO {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFei_M.CardNOColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“CardNO”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.CardNOColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFei_M.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double tolCount {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFei_M.tolCountColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“tolCount”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.tolCountColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolPoint {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFei_M.TolPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“TolPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.TolPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string OpWorker {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFei_M.OpWorkerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“OpWorker”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.OpWorkerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime OpDate {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableXiaoFei_M.OpDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFei_M”中列“OpDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFei_M.OpDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIDNull() {
                return this.IsNull(this.tableXiaoFei_M.IDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIDNull() {
                this[this.tableXiaoFei_M.IDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCardNONull() {
                return this.IsNull(this.tableXiaoFei_M.CardNOColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCardNONull() {
                this[this.tableXiaoFei_M.CardNOColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableXiaoFei_M.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableXiaoFei_M.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IstolCountNull() {
                return this.IsNull(this.tableXiaoFei_M.tolCountColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SettolCountNull() {
                this[this.tableXiaoFei_M.tolCountColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolPointNull() {
                return this.IsNull(this.tableXiaoFei_M.TolPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolPointNull() {
                this[this.tableXiaoFei_M.TolPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpWorkerNull() {
                return this.IsNull(this.tableXiaoFei_M.OpWorkerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpWorkerNull() {
                this[this.tableXiaoFei_M.OpWorkerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOpDateNull() {
                return this.IsNull(this.tableXiaoFei_M.OpDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOpDateNull() {
                this[this.tableXiaoFei_M.OpDateColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class XiaoFeiTongJiRow : global::System.Data.DataRow {
            
            private XiaoFeiTongJiDataTable tableXiaoFeiTongJi;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal XiaoFeiTongJiRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableXiaoFeiTongJi = ((XiaoFeiTongJiDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiTongJi.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodName {
                get {
                    try {
                        return ((string)(this[this.tableXiaoFeiTongJi.GoodNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“GoodName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.GoodNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.SLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double KCSL {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.KCSLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“KCSL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.KCSLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double InPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.InPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“InPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.InPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TolMoney {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.TolMoneyColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“TolMoney”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.TolMoneyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double ChengBenSum {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.ChengBenSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“ChengBenSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.ChengBenSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double XiaoShouSum {
                get {
                    try {
                        return ((double)(this[this.tableXiaoFeiTongJi.XiaoShouSumColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“XiaoFeiTongJi”中列“XiaoShouSum”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableXiaoFeiTongJi.XiaoShouSumColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodIDNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.GoodIDColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodIDNull() {
                this[this.tableXiaoFeiTongJi.GoodIDColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGoodNameNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.GoodNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGoodNameNull() {
                this[this.tableXiaoFeiTongJi.GoodNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.SLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLNull() {
                this[this.tableXiaoFeiTongJi.SLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKCSLNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.KCSLColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKCSLNull() {
                this[this.tableXiaoFeiTongJi.KCSLColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsInPriceNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.InPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetInPriceNull() {
                this[this.tableXiaoFeiTongJi.InPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCostPriceNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.CostPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCostPriceNull() {
                this[this.tableXiaoFeiTongJi.CostPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTolMoneyNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.TolMoneyColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTolMoneyNull() {
                this[this.tableXiaoFeiTongJi.TolMoneyColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutPriceNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.OutPriceColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutPriceNull() {
                this[this.tableXiaoFeiTongJi.OutPriceColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsChengBenSumNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.ChengBenSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetChengBenSumNull() {
                this[this.tableXiaoFeiTongJi.ChengBenSumColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsXiaoShouSumNull() {
                return this.IsNull(this.tableXiaoFeiTongJi.XiaoShouSumColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetXiaoShouSumNull() {
                this[this.tableXiaoFeiTongJi.XiaoShouSumColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class GHS_DRow : global::System.Data.DataRow {
            
            private GHS_DDataTable tableGHS_D;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal GHS_DRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableGHS_D = ((GHS_DDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableGHS_D.IDColumn]));
                }
                set {
                    this[this.tableGHS_D.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableGHS_D.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GHS_D”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGHS_D.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableGHS_D.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“GHS_D”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableGHS_D.GoodIDColumn] = value;
                }
            }
        }
    }
}
