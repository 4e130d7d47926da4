namespace shopmanager {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class XiaoFeiSelectDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public XiaoFeiSelectRow this[int index] {
                get {
                    return ((XiaoFeiSelectRow)(this.Rows[index]));
                }
            }
            
            public event XiaoFeiSelectRowChangeEventHandler XiaoFeiSelectRowChanging {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fh = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Combine(this.fh, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fh = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Remove(this.fh, value)));
                }
            }
            
            public event XiaoFeiSelectRowChangeEventHandler XiaoFeiSelectRowChanged {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fi = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Combine(this.fi, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fi = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Remove(this.fi, value)));
                }
            }
            
            public event XiaoFeiSelectRowChangeEventHandler XiaoFeiSelectRowDeleting {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fj = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Combine(this.fj, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fj = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Remove(this.fj, value)));
                }
            }
            
            public event XiaoFeiSelectRowChangeEventHandler XiaoFeiSelectRowDeleted {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fk = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Combine(this.fk, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fk = ((XiaoFeiSelectRowChangeEventHandler)(global::System.Delegate.Remove(this.fk, value)));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddXiaoFeiSelectRow(XiaoFeiSelectRow row) {
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public XiaoFeiSelectRow AddXiaoFeiSelectRow(short parentID, string GoodName, double Expr1002, string GoodID, double OutPrice, double Sl, double InPrice, double ChengBenSum, double XiaoShouSum, System.DateTime OpDate, string YWY, double CostPrice, double TolMoney, string CardNO, double KCSL, string M_ID, double myPrice, double GoodAigo, string WorkerName, double MaoLiRun, double MaoLiLu, string WorkerID, string GoodBarCode) {
                XiaoFeiSelectRow rowXiaoFeiSelectRow = ((XiaoFeiSelectRow)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        parentID,
                        GoodName,
                        Expr1002,
                        GoodID,
                        OutPrice,
                        Sl,
                        InPrice,
                        ChengBenSum,
                        XiaoShouSum,
                        OpDate,
                        YWY,
                        CostPrice,
                        TolMoney,
                        CardNO,
                        KCSL,
                        M_ID,
                        myPrice,
                        GoodAigo,
                        WorkerName,
                        null,
                        MaoLiRun,
                        MaoLiLu,
                        WorkerID,
                        GoodBarCode};
                rowXiaoFeiSelectRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowXiaoFeiSelectRow);
                return rowXiaoFeiSelectRow;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                XiaoFeiSelectDataTable cln = ((XiaoFeiSelectDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new XiaoFeiSelectDataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnparentID = base.Columns["parentID"];
                this.columnGoodName = base.Columns["GoodName"];
                this.columnExpr1002 = base.Columns["Expr1002"];
                this.columnGoodID = base.Columns["GoodID"];
                this.columnOutPrice = base.Columns["OutPrice"];
                this.columnSl = base.Columns["Sl"];
                this.columnInPrice = base.Columns["InPrice"];
                this.columnChengBenSum = base.Columns["ChengBenSum"];
                this.columnXiaoShouSum = base.Columns["XiaoShouSum"];
                this.columnOpDate = base.Columns["OpDate"];
                this.columnYWY = base.Columns["YWY"];
                this.columnCostPrice = base.Columns["CostPrice"];
                this.columnTolMoney = base.Columns["TolMoney"];
                this.columnCardNO = base.Columns["CardNO"];
                this.columnKCSL = base.Columns["KCSL"];
                this.columnM_ID = base.Columns["M_ID"];
                this.columnmyPrice = base.Columns["myPrice"];
                this.columnGoodAigo = base.Columns["GoodAigo"];
                this.columnWorkerName = base.Columns["WorkerName"];
                this.columnID = base.Columns["ID"];
                this.columnMaoLiRun = base.Columns["MaoLiRun"];
                this.columnMaoLiLu = base.Columns["MaoLiLu"];
                this.columnWorkerID = base.Columns["WorkerID"];
                this.columnGoodBarCode = base.Columns["GoodBarCode"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnparentID = new global::System.Data.DataColumn("parentID", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnparentID);
                this.columnGoodName = new global::System.Data.DataColumn("GoodName", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodName);
                this.columnExpr1002 = new global::System.Data.DataColumn("Expr1002", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnExpr1002);
                this.columnGoodID = new global::System.Data.DataColumn("GoodID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodID);
                this.columnOutPrice = new global::System.Data.DataColumn("OutPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOutPrice);
                this.columnSl = new global::System.Data.DataColumn("Sl", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSl);
                this.columnInPrice = new global::System.Data.DataColumn("InPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnInPrice);
                this.columnChengBenSum = new global::System.Data.DataColumn("ChengBenSum", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChengBenSum);
                this.columnXiaoShouSum = new global::System.Data.DataColumn("XiaoShouSum", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnXiaoShouSum);
                this.columnOpDate = new global::System.Data.DataColumn("OpDate", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOpDate);
                this.columnYWY = new global::System.Data.DataColumn("YWY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnYWY);
                this.columnCostPrice = new global::System.Data.DataColumn("CostPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCostPrice);
                this.columnTolMoney = new global::System.Data.DataColumn("TolMoney", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTolMoney);
                this.columnCardNO = new global::System.Data.DataColumn("CardNO", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCardNO);
                this.columnKCSL = new global::System.Data.DataColumn("KCSL", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnKCSL);
                this.columnM_ID = new global::System.Data.DataColumn("M_ID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnM_ID);
                this.columnmyPrice = new global::System.Data.DataColumn("myPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnmyPrice);
                this.columnGoodAigo = new global::System.Data.DataColumn("GoodAigo", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodAigo);
                this.columnWorkerName = new global::System.Data.DataColumn("WorkerName", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnWorkerName);
                this.columnID = new global::System.Data.DataColumn("ID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnID);
                this.columnMaoLiRun = new global::System.Data.DataColumn("MaoLiRun", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMaoLiRun);
                this.columnMaoLiLu = new global::System.Data.DataColumn("MaoLiLu", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMaoLiLu);
                this.columnWorkerID = new global::System.Data.DataColumn("WorkerID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnWorkerID);
                this.columnGoodBarCode = new global::System.Data.DataColumn("GoodBarCode", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodBarCode);
                this.columnGoodName.MaxLength = 255;
                this.columnGoodID.MaxLength = 50;
                this.columnChengBenSum.ReadOnly = true;
                this.columnXiaoShouSum.ReadOnly = true;
                this.columnYWY.MaxLength = 30;
                this.columnCardNO.MaxLength = 50;
                this.columnM_ID.MaxLength = 30;
                this.columnWorkerName.MaxLength = 30;
                this.columnID.AutoIncrement = true;
                this.columnID.AutoIncrementSeed = -1;
                this.columnID.AutoIncrementStep = -1;
                this.columnMaoLiRun.ReadOnly = true;
                this.columnMaoLiLu.ReadOnly = true;
                this.columnWorkerID.MaxLength = 50;
                this.columnGoodBarCode.MaxLength = 255;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public XiaoFeiSelectRow NewXiaoFeiSelectRow() {
                return ((XiaoFeiSelectRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new XiaoFeiSelectRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(XiaoFeiSelectRow);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.fi != null)) {
                    this.fi(this, new XiaoFeiSelectRowChangeEvent(((XiaoFeiSelectRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.fh != null)) {
                    this.fh(this, new XiaoFeiSelectRowChangeEvent(((XiaoFeiSelectRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.fk != null)) {
                    this.fk(this, new XiaoFeiSelectRowChangeEvent(((XiaoFeiSelectRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.fj != null)) {
                    this.fj(this, new XiaoFeiSelectRowChangeEvent(((XiaoFeiSelectRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveXiaoFeiSelectRow(XiaoFeiSelectRow row) {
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
                attribute2.FixedValue = "XiaoFeiSelectDataTable";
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
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Serializable()]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public partial class GoodJinHuoViewDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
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

            private GoodJinHuoViewRowChangeEventHandler fl;
            
            private GoodJinHuoViewRowChangeEventHandler fm;
            
            private GoodJinHuoViewRowChangeEventHandler fn;
            
            private GoodJinHuoViewRowChangeEventHandler fo;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public GoodJinHuoViewDataTable() {
                this.TableName = "GoodJinHuoView";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal GoodJinHuoViewDataTable(global::System.Data.DataTable table) {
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
            protected GoodJinHuoViewDataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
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
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public GoodJinHuoViewRow this[int index] {
                get {
                    return ((GoodJinHuoViewRow)(this.Rows[index]));
                }
            }
            
            public event GoodJinHuoViewRowChangeEventHandler GoodJinHuoViewRowChanging {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fl = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Combine(this.fl, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fl = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Remove(this.fl, value)));
                }
            }
            
            public event GoodJinHuoViewRowChangeEventHandler GoodJinHuoViewRowChanged {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fm = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Combine(this.fm, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fm = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Remove(this.fm, value)));
                }
            }
            
            public event GoodJinHuoViewRowChangeEventHandler GoodJinHuoViewRowDeleting {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fn = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Combine(this.fn, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fn = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Remove(this.fn, value)));
                }
            }
            
            public event GoodJinHuoViewRowChangeEventHandler GoodJinHuoViewRowDeleted {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.fo = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Combine(this.fo, value)));
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.fo = ((GoodJinHuoViewRowChangeEventHandler)(global::System.Delegate.Remove(this.fo, value)));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddGoodJinHuoViewRow(GoodJinHuoViewRow row) {
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public GoodJinHuoViewRow AddGoodJinHuoViewRow(short parentID, string MC, string GoodID, double ChengBenSum, double XlaoShouSum, string Expr1006, double InPrice, double OutPrice, double CostPrice, double KCSL, double XSSL, string MyRemark, string GoodName, string GoodBarCode, string PCBH, short GHSID, System.DateTime rq) {
                GoodJinHuoViewRow rowGoodJinHuoViewRow = ((GoodJinHuoViewRow)(this.NewRow()));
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
                        null};
                rowGoodJinHuoViewRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowGoodJinHuoViewRow);
                return rowGoodJinHuoViewRow;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                GoodJinHuoViewDataTable cln = ((GoodJinHuoViewDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new GoodJinHuoViewDataTable();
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
            }
        }
    }
}
