namespace shopmanager {
    public partial class MyDBDataSet : System.Data.DataSet {
        public partial class Tmp_MDataTable : System.Data.DataTable, System.Collections.IEnumerable {

            [System.Diagnostics.DebuggerNonUserCode]
            protected Tmp_MDataTable(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context) {
                InitVars();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn IDColumn {
                get { return columnID; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn M_IDColumn {
                get { return columnM_ID; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn CardNOColumn {
                get { return columnCardNO; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn TolMoneyColumn {
                get { return columnTolMoney; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn tolCountColumn {
                get { return columntolCount; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn TolPointColumn {
                get { return columnTolPoint; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn OpWorkerColumn {
                get { return columnOpWorker; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn OpDateColumn {
                get { return columnOpDate; }
            }

            [System.ComponentModel.Browsable(false)]
            [System.Diagnostics.DebuggerNonUserCode]
            public int Count {
                get { return Rows.Count; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.Tmp_MRow this[int index] {
                get { return (MyDBDataSet.Tmp_MRow)(object)Rows[index]; }
            }

            public event MyDBDataSet.Tmp_MRowChangeEventHandler Tmp_MRowChanging {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { cz += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { cz -= value; }
            }

            public event MyDBDataSet.Tmp_MRowChangeEventHandler Tmp_MRowChanged {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { da += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { da -= value; }
            }

            public event MyDBDataSet.Tmp_MRowChangeEventHandler Tmp_MRowDeleting {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { db += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { db -= value; }
            }

            public event MyDBDataSet.Tmp_MRowChangeEventHandler Tmp_MRowDeleted {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { dc += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { dc -= value; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void AddTmp_MRow(MyDBDataSet.Tmp_MRow row) {
                Rows.Add((System.Data.DataRow)row);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.Tmp_MRow AddTmp_MRow(string M_ID, string CardNO, double TolMoney, double tolCount, double TolPoint, string OpWorker, System.DateTime OpDate) {
                MyDBDataSet.Tmp_MRow rowTmp_MRow = (MyDBDataSet.Tmp_MRow)(object)NewRow();
                object[] columnValuesArray;
                object[] values = new object[8];
                values[1] = M_ID;
                values[2] = CardNO;
                values[3] = TolMoney;
                values[4] = tolCount;
                values[5] = TolPoint;
                values[6] = OpWorker;
                values[7] = OpDate;
                columnValuesArray = values;
                rowTmp_MRow.ItemArray = columnValuesArray;
                Rows.Add(rowTmp_MRow);
                return rowTmp_MRow;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.Tmp_MRow FindByM_ID(string M_ID) {
                System.Data.DataRowCollection rows = Rows;
                object[] keys = new object[1];
                keys[0] = M_ID;
                return (MyDBDataSet.Tmp_MRow)(object)rows.Find(keys);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public virtual System.Collections.IEnumerator GetEnumerator() {
                return Rows.GetEnumerator();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public override System.Data.DataTable Clone() {
                MyDBDataSet.Tmp_MDataTable cln = (MyDBDataSet.Tmp_MDataTable)(object)base.Clone();
                cln.InitVars();
                return cln;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override System.Data.DataTable CreateInstance() {
                return new MyDBDataSet.Tmp_MDataTable();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            internal void InitVars() {
                columnID = Columns["ID"];
                columnM_ID = Columns["M_ID"];
                columnCardNO = Columns["CardNO"];
                columnTolMoney = Columns["TolMoney"];
                columntolCount = Columns["tolCount"];
                columnTolPoint = Columns["TolPoint"];
                columnOpWorker = Columns["OpWorker"];
                columnOpDate = Columns["OpDate"];
            }

            [System.Diagnostics.DebuggerNonUserCode]
            private void InitClass() {
                columnID = new System.Data.DataColumn("ID", typeof(int), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnID);
                columnM_ID = new System.Data.DataColumn("M_ID", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnM_ID);
                columnCardNO = new System.Data.DataColumn("CardNO", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnCardNO);
                columnTolMoney = new System.Data.DataColumn("TolMoney", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnTolMoney);
                columntolCount = new System.Data.DataColumn("tolCount", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columntolCount);
                columnTolPoint = new System.Data.DataColumn("TolPoint", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnTolPoint);
                columnOpWorker = new System.Data.DataColumn("OpWorker", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnOpWorker);
                columnOpDate = new System.Data.DataColumn("OpDate", typeof(System.DateTime), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnOpDate);
                System.Data.ConstraintCollection constraints;
                System.Data.UniqueConstraint constraint;
                System.Data.DataColumn[] list = new System.Data.DataColumn[1];
                list[0] = columnM_ID;
                constraints = Constraints;
                constraint = new System.Data.UniqueConstraint("Constraint1", list, true);
                constraints.Add(constraint);
                columnID.AutoIncrement = true;
                columnID.AutoIncrementSeed = -1;
                columnID.AutoIncrementStep = -1;
                columnM_ID.AllowDBNull = false;
                columnM_ID.Unique = true;
                columnM_ID.MaxLength = 30;
                columnCardNO.MaxLength = 50;
                columnOpWorker.MaxLength = 50;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.Tmp_MRow NewTmp_MRow() {
                return (MyDBDataSet.Tmp_MRow)(object)NewRow();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override System.Data.DataRow NewRowFromBuilder(System.Data.DataRowBuilder builder) {
                return new MyDBDataSet.Tmp_MRow(builder);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override System.Type GetRowType() {
                return typeof(MyDBDataSet.Tmp_MRow);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowChanged(System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if (da != null) {
                    da(this, new MyDBDataSet.Tmp_MRowChangeEvent((MyDBDataSet.Tmp_MRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowChanging(System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if (cz != null) {
                    cz(this, new MyDBDataSet.Tmp_MRowChangeEvent((MyDBDataSet.Tmp_MRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowDeleted(System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if (dc != null) {
                    dc(this, new MyDBDataSet.Tmp_MRowChangeEvent((MyDBDataSet.Tmp_MRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowDeleting(System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if (db != null) {
                    db(this, new MyDBDataSet.Tmp_MRowChangeEvent((MyDBDataSet.Tmp_MRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void RemoveTmp_MRow(MyDBDataSet.Tmp_MRow row) {
                Rows.Remove((System.Data.DataRow)row);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public static System.Xml.Schema.XmlSchemaComplexType GetTypedTableSchema(System.Xml.Schema.XmlSchemaSet xs) {
                System.Xml.Schema.XmlSchemaComplexType type = new System.Xml.Schema.XmlSchemaComplexType();
                System.Xml.Schema.XmlSchemaSequence sequence = new System.Xml.Schema.XmlSchemaSequence();
                MyDBDataSet ds = new MyDBDataSet();
                System.Xml.Schema.XmlSchemaAny any1 = new System.Xml.Schema.XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = new decimal(0);
                any1.MaxOccurs = new decimal(-1, -1, -1, false, (byte)0);
                any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);
                System.Xml.Schema.XmlSchemaAny any2 = new System.Xml.Schema.XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                any2.MinOccurs = new decimal(1);
                any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);
                System.Xml.Schema.XmlSchemaAttribute attribute1 = new System.Xml.Schema.XmlSchemaAttribute();
                attribute1.Name = "namespace";
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);
                System.Xml.Schema.XmlSchemaAttribute attribute2 = new System.Xml.Schema.XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "Tmp_MDataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                if (xs.Contains(dsSchema.TargetNamespace)) {
                    System.IO.MemoryStream s1 = new System.IO.MemoryStream();
                    System.IO.MemoryStream s2 = new System.IO.MemoryStream();
                    try {
                        System.Xml.Schema.XmlSchema schema = null;
                        dsSchema.Write(s1);
                        System.Collections.IEnumerator schemas = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator();
                        while (schemas.MoveNext()) {
                            schema = (System.Xml.Schema.XmlSchema)schemas.Current;
                            s2.SetLength(0);
                            schema.Write(s2);
                            if (s1.Length == s2.Length) {
                                s1.Position = 0;
                                s2.Position = 0;
                                do {
                                } while (s1.Position != s1.Length && s1.ReadByte() == s2.ReadByte());
                                if (s1.Position == s1.Length) {
                                    return type;
                                }
                            }
                        }
                    }
                    finally {
                        if (s1 != null) {
                            s1.Close();
                        }
                        if (s2 != null) {
                            s2.Close();
                        }
                    }
                }
                xs.Add(dsSchema);
                return type;
            }
        }

        [System.Serializable]
        [System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [System.Xml.Serialization.XmlSchemaProvider("GetTypedTableSchema")]
        public partial class SelectHuiYuanDataTable : System.Data.DataTable, System.Collections.IEnumerable {
            private System.Data.DataColumn columnXH;
            private System.Data.DataColumn columnCardNO;
            private System.Data.DataColumn columnVipName;
            private System.Data.DataColumn columnCardGrade;
            private System.Data.DataColumn columnCardPoint;
            private System.Data.DataColumn columnStartDate;
            private System.Data.DataColumn columnTolMoney;
            private System.Data.DataColumn columnTolCount;
            private System.Data.DataColumn columnVipSex;
            private System.Data.DataColumn columnVipTel;
            private System.Data.DataColumn columnVipAddress;
            private System.Data.DataColumn columnMyRemark;
            private System.Data.DataColumn columnbrithday;
            private System.Data.DataColumn columnMC;
            private System.Data.DataColumn columnVIpAigo;
            private System.Data.DataColumn columnMinPoint;
            private MyDBDataSet.SelectHuiYuanRowChangeEventHandler selectHuiYuanRowChanging;
            private MyDBDataSet.SelectHuiYuanRowChangeEventHandler selectHuiYuanRowChanged;
            private MyDBDataSet.SelectHuiYuanRowChangeEventHandler selectHuiYuanRowDeleting;
            private MyDBDataSet.SelectHuiYuanRowChangeEventHandler selectHuiYuanRowDeleted;

            [System.Diagnostics.DebuggerNonUserCode]
            public SelectHuiYuanDataTable() {
                TableName = "SelectHuiYuan";
                BeginInit();
                InitClass();
                EndInit();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            internal SelectHuiYuanDataTable(System.Data.DataTable table) {
                TableName = table.TableName;
                if (table.CaseSensitive != table.DataSet.CaseSensitive) {
                    CaseSensitive = table.CaseSensitive;
                }
                if (table.Locale.ToString() != table.DataSet.Locale.ToString()) {
                    Locale = table.Locale;
                }
                if (table.Namespace != table.DataSet.Namespace) {
                    Namespace = table.Namespace;
                }
                Prefix = table.Prefix;
                MinimumCapacity = table.MinimumCapacity;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected SelectHuiYuanDataTable(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context) {
                InitVars();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn XHColumn {
                get { return columnXH; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn CardNOColumn {
                get { return columnCardNO; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn VipNameColumn {
                get { return columnVipName; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn CardGradeColumn {
                get { return columnCardGrade; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn CardPointColumn {
                get { return columnCardPoint; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn StartDateColumn {
                get { return columnStartDate; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn TolMoneyColumn {
                get { return columnTolMoney; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn TolCountColumn {
                get { return columnTolCount; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn VipSexColumn {
                get { return columnVipSex; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn VipTelColumn {
                get { return columnVipTel; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn VipAddressColumn {
                get { return columnVipAddress; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn MyRemarkColumn {
                get { return columnMyRemark; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn brithdayColumn {
                get { return columnbrithday; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn MCColumn {
                get { return columnMC; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn VIpAigoColumn {
                get { return columnVIpAigo; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public System.Data.DataColumn MinPointColumn {
                get { return columnMinPoint; }
            }

            [System.ComponentModel.Browsable(false)]
            [System.Diagnostics.DebuggerNonUserCode]
            public int Count {
                get { return Rows.Count; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.SelectHuiYuanRow this[int index] {
                get { return (MyDBDataSet.SelectHuiYuanRow)(object)Rows[index]; }
            }

            public event MyDBDataSet.SelectHuiYuanRowChangeEventHandler SelectHuiYuanRowChanging {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { selectHuiYuanRowChanging += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { selectHuiYuanRowChanging -= value; }
            }

            public event MyDBDataSet.SelectHuiYuanRowChangeEventHandler SelectHuiYuanRowChanged {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { selectHuiYuanRowChanged += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { selectHuiYuanRowChanged -= value; }
            }

            public event MyDBDataSet.SelectHuiYuanRowChangeEventHandler SelectHuiYuanRowDeleting {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { selectHuiYuanRowDeleting += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { selectHuiYuanRowDeleting -= value; }
            }

            public event MyDBDataSet.SelectHuiYuanRowChangeEventHandler SelectHuiYuanRowDeleted {
                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add { selectHuiYuanRowDeleted += value; }

                [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove { selectHuiYuanRowDeleted -= value; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void AddSelectHuiYuanRow(MyDBDataSet.SelectHuiYuanRow row) {
                Rows.Add((System.Data.DataRow)row);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.SelectHuiYuanRow AddSelectHuiYuanRow(string CardNO, string VipName, int CardGrade, double CardPoint, System.DateTime StartDate, double TolMoney, short TolCount, string VipSex, string VipTel, string VipAddress, string MyRemark, string brithday, string MC, double VIpAigo, double MinPoint) {
                MyDBDataSet.SelectHuiYuanRow rowSelectHuiYuanRow = (MyDBDataSet.SelectHuiYuanRow)(object)NewRow();
                object[] columnValuesArray;
                object[] values = new object[16];
                values[1] = CardNO;
                values[2] = VipName;
                values[3] = CardGrade;
                values[4] = CardPoint;
                values[5] = StartDate;
                values[6] = TolMoney;
                values[7] = TolCount;
                values[8] = VipSex;
                values[9] = VipTel;
                values[10] = VipAddress;
                values[11] = MyRemark;
                values[12] = brithday;
                values[13] = MC;
                values[14] = VIpAigo;
                values[15] = MinPoint;
                columnValuesArray = values;
                rowSelectHuiYuanRow.ItemArray = columnValuesArray;
                Rows.Add(rowSelectHuiYuanRow);
                return rowSelectHuiYuanRow;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public virtual System.Collections.IEnumerator GetEnumerator() {
                return Rows.GetEnumerator();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public override System.Data.DataTable Clone() {
                MyDBDataSet.SelectHuiYuanDataTable cln = (MyDBDataSet.SelectHuiYuanDataTable)(object)base.Clone();
                cln.InitVars();
                return cln;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override System.Data.DataTable CreateInstance() {
                return new MyDBDataSet.SelectHuiYuanDataTable();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            internal void InitVars() {
                columnXH = Columns["XH"];
                columnCardNO = Columns["CardNO"];
                columnVipName = Columns["VipName"];
                columnCardGrade = Columns["CardGrade"];
                columnCardPoint = Columns["CardPoint"];
                columnStartDate = Columns["StartDate"];
                columnTolMoney = Columns["TolMoney"];
                columnTolCount = Columns["TolCount"];
                columnVipSex = Columns["VipSex"];
                columnVipTel = Columns["VipTel"];
                columnVipAddress = Columns["VipAddress"];
                columnMyRemark = Columns["MyRemark"];
                columnbrithday = Columns["brithday"];
                columnMC = Columns["MC"];
                columnVIpAigo = Columns["VIpAigo"];
                columnMinPoint = Columns["MinPoint"];
            }

            [System.Diagnostics.DebuggerNonUserCode]
            private void InitClass() {
                columnXH = new System.Data.DataColumn("XH", typeof(int), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnXH);
                columnCardNO = new System.Data.DataColumn("CardNO", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnCardNO);
                columnVipName = new System.Data.DataColumn("VipName", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnVipName);
                columnCardGrade = new System.Data.DataColumn("CardGrade", typeof(int), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnCardGrade);
                columnCardPoint = new System.Data.DataColumn("CardPoint", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnCardPoint);
                columnStartDate = new System.Data.DataColumn("StartDate", typeof(System.DateTime), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnStartDate);
                columnTolMoney = new System.Data.DataColumn("TolMoney", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnTolMoney);
                columnTolCount = new System.Data.DataColumn("TolCount", typeof(short), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnTolCount);
                columnVipSex = new System.Data.DataColumn("VipSex", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnVipSex);
                columnVipTel = new System.Data.DataColumn("VipTel", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnVipTel);
                columnVipAddress = new System.Data.DataColumn("VipAddress", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnVipAddress);
                columnMyRemark = new System.Data.DataColumn("MyRemark", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnMyRemark);
                columnbrithday = new System.Data.DataColumn("brithday", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnbrithday);
                columnMC = new System.Data.DataColumn("MC", typeof(string), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnMC);
                columnVIpAigo = new System.Data.DataColumn("VIpAigo", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnVIpAigo);
                columnMinPoint = new System.Data.DataColumn("MinPoint", typeof(double), (string)null, System.Data.MappingType.Element);
                Columns.Add(columnMinPoint);
                columnXH.AutoIncrement = true;
                columnXH.AutoIncrementSeed = -1;
                columnXH.AutoIncrementStep = -1;
                columnCardNO.MaxLength = 50;
                columnVipName.MaxLength = 50;
                columnVipSex.MaxLength = 2;
                columnVipTel.MaxLength = 50;
                columnVipAddress.MaxLength = 255;
                columnMyRemark.MaxLength = 255;
                columnbrithday.MaxLength = 8;
                columnMC.MaxLength = 50;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public MyDBDataSet.SelectHuiYuanRow NewSelectHuiYuanRow() {
                return (MyDBDataSet.SelectHuiYuanRow)(object)NewRow();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override System.Data.DataRow NewRowFromBuilder(System.Data.DataRowBuilder builder) {
                return new MyDBDataSet.SelectHuiYuanRow(builder);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override System.Type GetRowType() {
                return typeof(MyDBDataSet.SelectHuiYuanRow);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowChanged(System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if (selectHuiYuanRowChanged != null) {
                    selectHuiYuanRowChanged(this, new MyDBDataSet.SelectHuiYuanRowChangeEvent((MyDBDataSet.SelectHuiYuanRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowChanging(System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if (selectHuiYuanRowChanging != null) {
                    selectHuiYuanRowChanging(this, new MyDBDataSet.SelectHuiYuanRowChangeEvent((MyDBDataSet.SelectHuiYuanRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowDeleted(System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if (selectHuiYuanRowDeleted != null) {
                    selectHuiYuanRowDeleted(this, new MyDBDataSet.SelectHuiYuanRowChangeEvent((MyDBDataSet.SelectHuiYuanRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowDeleting(System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if (selectHuiYuanRowDeleting != null) {
                    selectHuiYuanRowDeleting(this, new MyDBDataSet.SelectHuiYuanRowChangeEvent((MyDBDataSet.SelectHuiYuanRow)(object)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void RemoveSelectHuiYuanRow(MyDBDataSet.SelectHuiYuanRow row) {
                Rows.Remove((System.Data.DataRow)row);
            }
        }
    }
}
