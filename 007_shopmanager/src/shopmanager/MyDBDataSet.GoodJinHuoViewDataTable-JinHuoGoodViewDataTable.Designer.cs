namespace shopmanager {
    /// <summary>
    ///表示类型化的数据集。
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        
        public partial class GoodJinHuoViewDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnGoodsID = new global::System.Data.DataColumn("GoodsID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodsID);
                this.columnID = new global::System.Data.DataColumn("ID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnID);
                this.columnparentID = new global::System.Data.DataColumn("parentID", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnparentID);
                this.columnMC = new global::System.Data.DataColumn("MC", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMC);
                this.columnSPLBID = new global::System.Data.DataColumn("SPLBID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSPLBID);
                this.columnGoodID = new global::System.Data.DataColumn("GoodID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodID);
                this.columnChengBenSum = new global::System.Data.DataColumn("ChengBenSum", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChengBenSum);
                this.columnXlaoShouSum = new global::System.Data.DataColumn("XlaoShouSum", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnXlaoShouSum);
                this.columnExpr1006 = new global::System.Data.DataColumn("Expr1006", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnExpr1006);
                this.columnInPrice = new global::System.Data.DataColumn("InPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnInPrice);
                this.columnOutPrice = new global::System.Data.DataColumn("OutPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOutPrice);
                this.columnCostPrice = new global::System.Data.DataColumn("CostPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCostPrice);
                this.columnKCSL = new global::System.Data.DataColumn("KCSL", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnKCSL);
                this.columnXSSL = new global::System.Data.DataColumn("XSSL", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnXSSL);
                this.columnMyRemark = new global::System.Data.DataColumn("MyRemark", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMyRemark);
                this.columnGoodName = new global::System.Data.DataColumn("GoodName", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodName);
                this.columnGoodBarCode = new global::System.Data.DataColumn("GoodBarCode", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodBarCode);
                this.columnPCBH = new global::System.Data.DataColumn("PCBH", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPCBH);
                this.columnGHSID = new global::System.Data.DataColumn("GHSID", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGHSID);
                this.columnrq = new global::System.Data.DataColumn("rq", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnrq);
                this.columnJinHuoID = new global::System.Data.DataColumn("JinHuoID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnJinHuoID);
                this.columnGoodsID.AutoIncrement = true;
                this.columnGoodsID.AutoIncrementSeed = -1;
                this.columnGoodsID.AutoIncrementStep = -1;
                this.columnID.AutoIncrement = true;
                this.columnID.AutoIncrementSeed = -1;
                this.columnID.AutoIncrementStep = -1;
                this.columnMC.MaxLength = 50;
                this.columnSPLBID.AutoIncrement = true;
                this.columnSPLBID.AutoIncrementSeed = -1;
                this.columnSPLBID.AutoIncrementStep = -1;
                this.columnGoodID.MaxLength = 50;
                this.columnChengBenSum.ReadOnly = true;
                this.columnXlaoShouSum.ReadOnly = true;
                this.columnExpr1006.MaxLength = 255;
                this.columnMyRemark.MaxLength = 255;
                this.columnGoodName.MaxLength = 255;
                this.columnGoodBarCode.MaxLength = 255;
                this.columnPCBH.MaxLength = 30;
                this.columnJinHuoID.AutoIncrement = true;
                this.columnJinHuoID.AutoIncrementSeed = -1;
                this.columnJinHuoID.AutoIncrementStep = -1;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public GoodJinHuoViewRow NewGoodJinHuoViewRow() {
                return ((GoodJinHuoViewRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new GoodJinHuoViewRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(GoodJinHuoViewRow);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.fm != null)) {
                    this.fm(this, new GoodJinHuoViewRowChangeEvent(((GoodJinHuoViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.fl != null)) {
                    this.fl(this, new GoodJinHuoViewRowChangeEvent(((GoodJinHuoViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.fo != null)) {
                    this.fo(this, new GoodJinHuoViewRowChangeEvent(((GoodJinHuoViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.fn != null)) {
                    this.fn(this, new GoodJinHuoViewRowChangeEvent(((GoodJinHuoViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveGoodJinHuoViewRow(GoodJinHuoViewRow row) {
                this.Rows.Remove(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public static global::System.Xml.Schema.XmlSchemaComplexType GetTypedTableSchema(global::System.Xml.Schema.XmlSchemaSet xs) {
                global::System.Xml.Schema.XmlSchemaComplexType type = new global::System.Xml.Schema.XmlSchemaComplexType();
                global::System.Xml.Schema.XmlSchemaSequence sequence = new global::System.Xml.Schema.XmlSchemaSequence();
                MyDBDataSet ds = new MyDBDataSet();
                global::System.Xml.Schema.XmlSchemaAny any1 = new global::System.Xml.Schema.XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = new decimal(0);
                any1.MaxOccurs = decimal.MaxValue;
                any1.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);
                global::System.Xml.Schema.XmlSchemaAny any2 = new global::System.Xml.Schema.XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                any2.MinOccurs = new decimal(1);
                any2.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);
                global::System.Xml.Schema.XmlSchemaAttribute attribute1 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute1.Name = "namespace";
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);
                global::System.Xml.Schema.XmlSchemaAttribute attribute2 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "GoodJinHuoViewDataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                global::System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                if (xs.Contains(dsSchema.TargetNamespace)) {
                    global::System.IO.MemoryStream s1 = new global::System.IO.MemoryStream();
                    global::System.IO.MemoryStream s2 = new global::System.IO.MemoryStream();
                    try {
                        global::System.Xml.Schema.XmlSchema schema = null;
                        dsSchema.Write(s1);
                        for (global::System.Collections.IEnumerator schemas = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator(); schemas.MoveNext(); ) {
                            schema = ((global::System.Xml.Schema.XmlSchema)(schemas.Current));
                            s2.SetLength(0);
                            schema.Write(s2);
                            if ((s1.Length == s2.Length)) {
                                s1.Position = 0;
                                s2.Position = 0;
                                for (; ((s1.Position != s1.Length) 
                                            && (s1.ReadByte() == s2.ReadByte())); ) {
                                    ;
                                }
                                if ((s1.Position == s1.Length)) {
                                    return type;
                                }
                            }
                        }
                    }
                    finally {
                        if ((s1 != null)) {
                            s1.Close();
                        }
                        if ((s2 != null)) {
                            s2.Close();
                        }
                    }
                }
                xs.Add(dsSchema);
                return type;
            }
        }
        
        /// <summary>
        ///表示强类型化的 DataTable。
        ///</summary>
        [global::System.Serializable()]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public partial class JinHuoGoodViewDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            private global::System.Data.DataColumn columnGoodsID;
            
            private global::System.Data.DataColumn columnID;
            
            private global::System.Data.DataColumn columnparentID;
            
            private global::System.Data.DataColumn columnMC;
            
            private global::System.Data.DataColumn columnSPLBID;
            
            private global::System.Data.DataColumn columnGoodID;
            
            private global::System.Data.DataColumn columnChengBenSum;
            
            private global::System.Data.DataColumn columnXlaoShouSum;
            
            private global::System.Data.DataColumn columnExpr1006;
            
            private global::System.Data.DataColumn columnInPrice;
            
            private global::System.Data.DataColumn columnOutPrice;
            
            private global::System.Data.DataColumn columnCostPrice;
            
            private global::System.Data.DataColumn columnKCSL;
            
            private global::System.Data.DataColumn columnXSSL;
            
            private global::System.Data.DataColumn columnMyRemark;
            
            private global::System.Data.DataColumn columnGoodName;
            
            private global::System.Data.DataColumn columnGoodBarCode;
            
            private global::System.Data.DataColumn columnPCBH;
            
            private global::System.Data.DataColumn columnGHSID;
            
            private global::System.Data.DataColumn columnrq;
            
            private global::System.Data.DataColumn columnJinHuoID;

            private global::System.Data.DataColumn columnJHS;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public JinHuoGoodViewDataTable() {
                this.TableName = "JinHuoGoodView";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal JinHuoGoodViewDataTable(global::System.Data.DataTable table) {
                this.TableName = table.TableName;
                if ((table.CaseSensitive != table.DataSet.CaseSensitive)) {
                    this.CaseSensitive = table.CaseSensitive;
                }
                if ((table.Locale.ToString() != table.DataSet.Locale.ToString())) {
                    this.Locale = table.Locale;
                }
                if ((table.Namespace != table.DataSet.Namespace)) {
                    this.Namespace = table.Namespace;
                }
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected JinHuoGoodViewDataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                    base(info, context) {
                this.InitVars();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn GoodsIDColumn {
                get {
                    return this.columnGoodsID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn IDColumn {
                get {
                    return this.columnID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn parentIDColumn {
                get {
                    return this.columnparentID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn MCColumn {
                get {
                    return this.columnMC;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn SPLBIDColumn {
                get {
                    return this.columnSPLBID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn GoodIDColumn {
                get {
                    return this.columnGoodID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChengBenSumColumn {
                get {
                    return this.columnChengBenSum;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn XlaoShouSumColumn {
                get {
                    return this.columnXlaoShouSum;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Expr1006Column {
                get {
                    return this.columnExpr1006;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn InPriceColumn {
                get {
                    return this.columnInPrice;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn OutPriceColumn {
                get {
                    return this.columnOutPrice;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn CostPriceColumn {
                get {
                    return this.columnCostPrice;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn KCSLColumn {
                get {
                    return this.columnKCSL;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn XSSLColumn {
                get {
                    return this.columnXSSL;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn MyRemarkColumn {
                get {
                    return this.columnMyRemark;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn GoodNameColumn {
                get {
                    return this.columnGoodName;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn GoodBarCodeColumn {
                get {
                    return this.columnGoodBarCode;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PCBHColumn {
                get {
                    return this.columnPCBH;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn GHSIDColumn {
                get {
                    return this.columnGHSID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn rqColumn {
                get {
                    return this.columnrq;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn JinHuoIDColumn {
                get {
                    return this.columnJinHuoID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn JHSColumn {
                get {
                    return this.columnJHS;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public JinHuoGoodViewRow this[int index] {
                get {
                    return ((JinHuoGoodViewRow)(this.Rows[index]));
                }
            }
            
            public event JinHuoGoodViewRowChangeEventHandler JinHuoGoodViewRowChanging;
            
            public event JinHuoGoodViewRowChangeEventHandler JinHuoGoodViewRowChanged;
            
            public event JinHuoGoodViewRowChangeEventHandler JinHuoGoodViewRowDeleting;
            
            public event JinHuoGoodViewRowChangeEventHandler JinHuoGoodViewRowDeleted;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddJinHuoGoodViewRow(JinHuoGoodViewRow row) {
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public JinHuoGoodViewRow AddJinHuoGoodViewRow(short parentID, string MC, string GoodID, double ChengBenSum, double XlaoShouSum, string Expr1006, double InPrice, double OutPrice, double CostPrice, double KCSL, double XSSL, string MyRemark, string GoodName, string GoodBarCode, string PCBH, short GHSID, System.DateTime rq, string JHS) {
                JinHuoGoodViewRow rowJinHuoGoodViewRow = ((JinHuoGoodViewRow)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        null,
                        null,
                        parentID,
                        MC,
                        null,
                        GoodID,
                        ChengBenSum,
                        XlaoShouSum,
                        Expr1006,
                        InPrice,
                        OutPrice,
                        CostPrice,
                        KCSL,
                        XSSL,
                        MyRemark,
                        GoodName,
                        GoodBarCode,
                        PCBH,
                        GHSID,
                        rq,
                        null,
                        JHS};
                rowJinHuoGoodViewRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowJinHuoGoodViewRow);
                return rowJinHuoGoodViewRow;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                JinHuoGoodViewDataTable cln = ((JinHuoGoodViewDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new JinHuoGoodViewDataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnGoodsID = base.Columns["GoodsID"];
                this.columnID = base.Columns["ID"];
                this.columnparentID = base.Columns["parentID"];
                this.columnMC = base.Columns["MC"];
                this.columnSPLBID = base.Columns["SPLBID"];
                this.columnGoodID = base.Columns["GoodID"];
                this.columnChengBenSum = base.Columns["ChengBenSum"];
                this.columnXlaoShouSum = base.Columns["XlaoShouSum"];
                this.columnExpr1006 = base.Columns["Expr1006"];
                this.columnInPrice = base.Columns["InPrice"];
                this.columnOutPrice = base.Columns["OutPrice"];
                this.columnCostPrice = base.Columns["CostPrice"];
                this.columnKCSL = base.Columns["KCSL"];
                this.columnXSSL = base.Columns["XSSL"];
                this.columnMyRemark = base.Columns["MyRemark"];
                this.columnGoodName = base.Columns["GoodName"];
                this.columnGoodBarCode = base.Columns["GoodBarCode"];
                this.columnPCBH = base.Columns["PCBH"];
                this.columnGHSID = base.Columns["GHSID"];
                this.columnrq = base.Columns["rq"];
                this.columnJinHuoID = base.Columns["JinHuoID"];
                this.columnJHS = base.Columns["JHS"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnGoodsID = new global::System.Data.DataColumn("GoodsID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodsID);
                this.columnID = new global::System.Data.DataColumn("ID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnID);
                this.columnparentID = new global::System.Data.DataColumn("parentID", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnparentID);
                this.columnMC = new global::System.Data.DataColumn("MC", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMC);
                this.columnSPLBID = new global::System.Data.DataColumn("SPLBID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSPLBID);
                this.columnGoodID = new global::System.Data.DataColumn("GoodID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodID);
                this.columnChengBenSum = new global::System.Data.DataColumn("ChengBenSum", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChengBenSum);
                this.columnXlaoShouSum = new global::System.Data.DataColumn("XlaoShouSum", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnXlaoShouSum);
                this.columnExpr1006 = new global::System.Data.DataColumn("Expr1006", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnExpr1006);
                this.columnInPrice = new global::System.Data.DataColumn("InPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnInPrice);
                this.columnOutPrice = new global::System.Data.DataColumn("OutPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOutPrice);
                this.columnCostPrice = new global::System.Data.DataColumn("CostPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCostPrice);
                this.columnKCSL = new global::System.Data.DataColumn("KCSL", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnKCSL);
                this.columnXSSL = new global::System.Data.DataColumn("XSSL", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnXSSL);
                this.columnMyRemark = new global::System.Data.DataColumn("MyRemark", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMyRemark);
                this.columnGoodName = new global::System.Data.DataColumn("GoodName", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodName);
                this.columnGoodBarCode = new global::System.Data.DataColumn("GoodBarCode", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodBarCode);
                this.columnPCBH = new global::System.Data.DataColumn("PCBH", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPCBH);
                this.columnGHSID = new global::System.Data.DataColumn("GHSID", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGHSID);
                this.columnrq = new global::System.Data.DataColumn("rq", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnrq);
                this.columnJinHuoID = new global::System.Data.DataColumn("JinHuoID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnJinHuoID);
                this.columnJHS = new global::System.Data.DataColumn("JHS", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnJHS);
                this.columnGoodsID.AutoIncrement = true;
                this.columnGoodsID.AutoIncrementSeed = -1;
                this.columnGoodsID.AutoIncrementStep = -1;
                this.columnID.AutoIncrement = true;
                this.columnID.AutoIncrementSeed = -1;
                this.columnID.AutoIncrementStep = -1;
                this.columnMC.MaxLength = 50;
                this.columnSPLBID.AutoIncrement = true;
                this.columnSPLBID.AutoIncrementSeed = -1;
                this.columnSPLBID.AutoIncrementStep = -1;
                this.columnGoodID.MaxLength = 50;
                this.columnChengBenSum.ReadOnly = true;
                this.columnXlaoShouSum.ReadOnly = true;
                this.columnExpr1006.MaxLength = 255;
                this.columnMyRemark.MaxLength = 255;
                this.columnGoodName.MaxLength = 255;
                this.columnGoodBarCode.MaxLength = 255;
                this.columnPCBH.MaxLength = 30;
                this.columnJinHuoID.AutoIncrement = true;
                this.columnJinHuoID.AutoIncrementSeed = -1;
                this.columnJinHuoID.AutoIncrementStep = -1;
                this.columnJHS.MaxLength = 100;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public JinHuoGoodViewRow NewJinHuoGoodViewRow() {
                return ((JinHuoGoodViewRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new JinHuoGoodViewRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(JinHuoGoodViewRow);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.JinHuoGoodViewRowChanged != null)) {
                    this.JinHuoGoodViewRowChanged(this, new JinHuoGoodViewRowChangeEvent(((JinHuoGoodViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.JinHuoGoodViewRowChanging != null)) {
                    this.JinHuoGoodViewRowChanging(this, new JinHuoGoodViewRowChangeEvent(((JinHuoGoodViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.JinHuoGoodViewRowDeleted != null)) {
                    this.JinHuoGoodViewRowDeleted(this, new JinHuoGoodViewRowChangeEvent(((JinHuoGoodViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.JinHuoGoodViewRowDeleting != null)) {
                    this.JinHuoGoodViewRowDeleting(this, new JinHuoGoodViewRowChangeEvent(((JinHuoGoodViewRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveJinHuoGoodViewRow(JinHuoGoodViewRow row) {
                this.Rows.Remove(row);
            }
        }
    }
}

#pragma warning restore 1591
