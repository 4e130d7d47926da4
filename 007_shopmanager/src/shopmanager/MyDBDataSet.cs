/*
 * Defines part of a typed in-memory data set with three tables whose columns are fixed in code: a
 * goods table (Tmp_CFZH), a detail table keyed by an auto-numbered ID (Tmp_D), and a table (Tmp_M)
 * that declares its columns and constructors here. Each table class builds its columns once in
 * InitClass inside a BeginInit/EndInit block, keeps a field per column, and rebinds those fields
 * by column name in InitVars whenever columns come from somewhere other than InitClass, such as a
 * clone or deserialization. Rows are created through NewRowFromBuilder, so every row in a table is
 * its typed row class, and the typed row events rely on that when they cast e.Row.
 * GetTypedTableSchema describes each table for XML serialization and adds the data set's schema to
 * the caller's schema set only when no schema with matching bytes is already there.
 */
namespace shopmanager {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet
    {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class Tmp_CFZHDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable
        {

            /// <summary>
            /// Subscriptions are combined into and removed from the cr delegate under a lock on
            /// this table instance, because the accessors are marked Synchronized; OnRowChanging
            /// invokes cr with a typed event argument.
            /// </summary>
            public event Tmp_CFZHRowChangeEventHandler Tmp_CFZHRowChanging {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    cr = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Combine(cr, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    cr = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Remove(cr, value)));
                }
            }

            /// <summary>
            /// Handlers are kept in the cs delegate under the same instance lock, and OnRowChanged
            /// invokes them after a row change has been applied.
            /// </summary>
            public event Tmp_CFZHRowChangeEventHandler Tmp_CFZHRowChanged {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    cs = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Combine(cs, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    cs = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Remove(cs, value)));
                }
            }

            /// <summary>
            /// Handlers are kept in the ct delegate, and OnRowDeleting invokes them before a row is
            /// deleted.
            /// </summary>
            public event Tmp_CFZHRowChangeEventHandler Tmp_CFZHRowDeleting {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    ct = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Combine(ct, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    ct = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Remove(ct, value)));
                }
            }

            /// <summary>
            /// Handlers are kept in the cu delegate, and OnRowDeleted invokes them after a row has
            /// been deleted.
            /// </summary>
            public event Tmp_CFZHRowChangeEventHandler Tmp_CFZHRowDeleted {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    cu = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Combine(cu, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    cu = ((Tmp_CFZHRowChangeEventHandler)(global::System.Delegate.Remove(cu, value)));
                }
            }
            
            /// <summary>
            /// The row should come from NewTmp_CFZHRow on this same table; adding a row that
            /// belongs to another table, or one already in this table, makes Rows.Add throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public void AddTmp_CFZHRow(Tmp_CFZHRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Creates a row, fills all twelve columns in one step, adds it to the table and
            /// returns it, so the caller never holds a detached row.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_CFZHRow AddTmp_CFZHRow(string GoodID, string GoodName, string GoodBarCode, short GoodLB, short GoodGG, short GoodUnit, short GoodColor, double InPrice, double OutPrice, double CostPrice, short GoodPP, double SL) {
                Tmp_CFZHRow rowTmp_CFZHRow = ((Tmp_CFZHRow)(this.NewRow()));
                // The array order must match the column order set up in InitClass: index 0 goes to
                // GoodID and index 11 to SL. Swapping two arguments of the same type, such as
                // InPrice and OutPrice, would store the values silently in the wrong columns.
                object[] columnValuesArray = new object[] {
                        GoodID,
                        GoodName,
                        GoodBarCode,
                        GoodLB,
                        GoodGG,
                        GoodUnit,
                        GoodColor,
                        InPrice,
                        OutPrice,
                        CostPrice,
                        GoodPP,
                        SL};
                // Assigning ItemArray converts and checks each value against its column, so a
                // string longer than the column's MaxLength, for example a 51-character GoodID,
                // throws here, before the row is added.
                rowTmp_CFZHRow.ItemArray = columnValuesArray;
                // The row is added only after it is filled, so the RowChanging and RowChanged
                // handlers for the add already see the complete values.
                this.Rows.Add(rowTmp_CFZHRow);
                return rowTmp_CFZHRow;
            }
            
            /// <summary>
            /// Enumerates the underlying DataRowCollection, so foreach over the table yields the
            /// rows as object; each item has to be cast to Tmp_CFZHRow to use its typed members.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// base.Clone copies the structure without data. InitVars then points the column fields
            /// at the clone's own columns, so the clone's typed accessors do not refer to columns
            /// of this table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public override global::System.Data.DataTable Clone() {
                Tmp_CFZHDataTable cln = ((Tmp_CFZHDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// DataTable calls this when it needs a new instance, for example in Clone, so the copy
            /// is a Tmp_CFZHDataTable and the cast in Clone succeeds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new Tmp_CFZHDataTable();
            }
            
            /// <summary>
            /// Looks up each column by name and stores it in its field. A name that is not present
            /// leaves that field null, so the names here must match the names used in InitClass
            /// exactly.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            internal void InitVars() {
                this.columnGoodID = base.Columns["GoodID"];
                this.columnGoodName = base.Columns["GoodName"];
                this.columnGoodBarCode = base.Columns["GoodBarCode"];
                this.columnGoodLB = base.Columns["GoodLB"];
                this.columnGoodGG = base.Columns["GoodGG"];
                this.columnGoodUnit = base.Columns["GoodUnit"];
                this.columnGoodColor = base.Columns["GoodColor"];
                this.columnInPrice = base.Columns["InPrice"];
                this.columnOutPrice = base.Columns["OutPrice"];
                this.columnCostPrice = base.Columns["CostPrice"];
                this.columnGoodPP = base.Columns["GoodPP"];
                this.columnSL = base.Columns["SL"];
            }
            
            /// <summary>
            /// Creates the twelve columns in their fixed order. This order defines the positions
            /// that AddTmp_CFZHRow relies on when it assigns ItemArray.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            private void InitClass() {
                this.columnGoodID = new global::System.Data.DataColumn("GoodID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodID);
                this.columnGoodName = new global::System.Data.DataColumn("GoodName", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodName);
                this.columnGoodBarCode = new global::System.Data.DataColumn("GoodBarCode", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodBarCode);
                this.columnGoodLB = new global::System.Data.DataColumn("GoodLB", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodLB);
                this.columnGoodGG = new global::System.Data.DataColumn("GoodGG", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodGG);
                this.columnGoodUnit = new global::System.Data.DataColumn("GoodUnit", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodUnit);
                this.columnGoodColor = new global::System.Data.DataColumn("GoodColor", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodColor);
                this.columnInPrice = new global::System.Data.DataColumn("InPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnInPrice);
                this.columnOutPrice = new global::System.Data.DataColumn("OutPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOutPrice);
                this.columnCostPrice = new global::System.Data.DataColumn("CostPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCostPrice);
                this.columnGoodPP = new global::System.Data.DataColumn("GoodPP", typeof(short), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodPP);
                this.columnSL = new global::System.Data.DataColumn("SL", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSL);
                // Only the three string columns get length limits: 50 characters for GoodID and
                // 255 for GoodName and GoodBarCode. Longer values are rejected when they are
                // assigned.
                this.columnGoodID.MaxLength = 50;
                this.columnGoodName.MaxLength = 255;
                this.columnGoodBarCode.MaxLength = 255;
            }
            
            /// <summary>
            /// Returns a detached typed row that has the table's schema but is not yet in Rows; it
            /// has to be passed to AddTmp_CFZHRow before it takes part in the table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_CFZHRow NewTmp_CFZHRow() {
                return ((Tmp_CFZHRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Every row the table creates goes through here, which is why the casts to Tmp_CFZHRow
            /// in NewTmp_CFZHRow and in the event overrides hold.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new Tmp_CFZHRow(builder);
            }
            
            /// <summary>
            /// Gives DataTable the row type so that it can create and check typed rows, for example
            /// when it builds row arrays.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override global::System.Type GetRowType() {
                return typeof(Tmp_CFZHRow);
            }
            
            /// <summary>
            /// The base call runs first, so ordinary RowChanged listeners are notified before the
            /// typed handlers stored in cs.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.cs != null)) {
                    this.cs(this, new Tmp_CFZHRowChangeEvent(((Tmp_CFZHRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// The base call runs before the typed handlers in cr; an exception thrown by any
            /// handler at this stage stops the change from being applied.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.cr != null)) {
                    this.cr(this, new Tmp_CFZHRowChangeEvent(((Tmp_CFZHRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Raises the typed deleted event from cu after the base notification; the row passed
            /// on is already in the Deleted state at this point.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.cu != null)) {
                    this.cu(this, new Tmp_CFZHRowChangeEvent(((Tmp_CFZHRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Raises the typed deleting event from ct while the row can still be read normally.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.ct != null)) {
                    this.ct(this, new Tmp_CFZHRowChangeEvent(((Tmp_CFZHRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Rows.Remove takes the row out of the collection completely instead of marking it
            /// Deleted, so a later adapter update does not see a deletion for it.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public void RemoveTmp_CFZHRow(Tmp_CFZHRow row) {
                this.Rows.Remove(row);
            }
            
            /// <summary>
            /// Gives XML serialization a complex type that describes this table and makes sure the
            /// data set's schema is present in the schema set xs. The type itself is the same every
            /// time; only whether xs is changed depends on what xs already holds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public static global::System.Xml.Schema.XmlSchemaComplexType GetTypedTableSchema(global::System.Xml.Schema.XmlSchemaSet xs) {
                global::System.Xml.Schema.XmlSchemaComplexType type = new global::System.Xml.Schema.XmlSchemaComplexType();
                global::System.Xml.Schema.XmlSchemaSequence sequence = new global::System.Xml.Schema.XmlSchemaSequence();
                // A new, empty data set is created only to read its Namespace and its serializable
                // schema; none of its data is used.
                MyDBDataSet ds = new MyDBDataSet();
                // The first wildcard accepts any number of elements from the XML Schema namespace,
                // from zero up to decimal.MaxValue, which stands for unbounded. These are where
                // the inline schema goes.
                global::System.Xml.Schema.XmlSchemaAny any1 = new global::System.Xml.Schema.XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = new decimal(0);
                any1.MaxOccurs = decimal.MaxValue;
                any1.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);
                // The second wildcard requires at least one element in the diffgram namespace,
                // which carries the table's row data and row states.
                global::System.Xml.Schema.XmlSchemaAny any2 = new global::System.Xml.Schema.XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                any2.MinOccurs = new decimal(1);
                any2.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);
                // The fixed namespace and tableTypeName attributes tie the serialized form to this
                // data set's namespace and to this table type.
                global::System.Xml.Schema.XmlSchemaAttribute attribute1 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute1.Name = "namespace";
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);
                global::System.Xml.Schema.XmlSchemaAttribute attribute2 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "Tmp_CFZHDataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                // The data set schema is written out and compared byte by byte instead of as
                // objects, because two separately built XmlSchema objects are never the same
                // reference.
                global::System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                // If xs has nothing under the target namespace, nothing needs comparing and the
                // schema is added at the end.
                if (xs.Contains(dsSchema.TargetNamespace)) {
                    global::System.IO.MemoryStream s1 = new global::System.IO.MemoryStream();
                    global::System.IO.MemoryStream s2 = new global::System.IO.MemoryStream();
                    try {
                        global::System.Xml.Schema.XmlSchema schema = null;
                        // s1 holds the bytes of the data set schema once, and s2 is emptied and
                        // reused for each candidate schema in xs.
                        dsSchema.Write(s1);
                        for (global::System.Collections.IEnumerator schemas = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator(); schemas.MoveNext(); ) {
                            schema = ((global::System.Xml.Schema.XmlSchema)(schemas.Current));
                            s2.SetLength(0);
                            schema.Write(s2);
                            // Only candidates whose serialized length matches are scanned; any
                            // other candidate is skipped straight away.
                            if ((s1.Length == s2.Length)) {
                                s1.Position = 0;
                                s2.Position = 0;
                                // The loop body is empty on purpose: each test reads one byte from
                                // each stream and moves both positions forward until the bytes
                                // differ or s1 reaches its end.
                                for (; ((s1.Position != s1.Length) 
                                            && (s1.ReadByte() == s2.ReadByte())); ) {
                                    ;
                                }
                                // Reaching the end of s1 is taken as a match, and the method
                                // returns without adding a second copy of the schema to xs.
                                if ((s1.Position == s1.Length)) {
                                    return type;
                                }
                            }
                        }
                    }
                    finally {
                        // The streams are closed in finally, so they are released on the early
                        // return inside the loop as well as after the loop has finished.
                        if ((s1 != null)) {
                            s1.Close();
                        }
                        if ((s2 != null)) {
                            s2.Close();
                        }
                    }
                }
                // Reached when no candidate matched, including when xs has schemas under the
                // namespace but all of them differ in length.
                xs.Add(dsSchema);
                return type;
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public class Tmp_DDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// One field per column. InitClass fills them on construction, and InitVars fills them
            /// after cloning or deserialization; the ...Column properties return them.
            /// </summary>
            private global::System.Data.DataColumn columnID;
            
            private global::System.Data.DataColumn columnM_ID;
            
            private global::System.Data.DataColumn columnGoodID;
            
            private global::System.Data.DataColumn columnOutPrice;
            
            private global::System.Data.DataColumn columnCostPrice;
            
            private global::System.Data.DataColumn columnmyPrice;
            
            private global::System.Data.DataColumn columnSl;
            
            private global::System.Data.DataColumn columnGoodAigo;
            
            private global::System.Data.DataColumn columnTolMoney;
            
            private global::System.Data.DataColumn columnJFF;
            
            private global::System.Data.DataColumn columnYWY;
            
            private global::System.Data.DataColumn columnYJHJ;

            /// <summary>
            /// Invocation lists for the four typed row events. Each is null until something
            /// subscribes, and the On... overrides check for null before invoking.
            /// </summary>
            private Tmp_DRowChangeEventHandler tmp_DRowChangingHandler;
            
            private Tmp_DRowChangeEventHandler tmp_DRowChangedHandler;
            
            private Tmp_DRowChangeEventHandler tmp_DRowDeletingHandler;
            
            private Tmp_DRowChangeEventHandler tmp_DRowDeletedHandler;
            
            /// <summary>
            /// The table name Tmp_D is what links this table to the Tmp_D element when XML or
            /// schema is read into the data set. Columns and the key constraint are built inside
            /// BeginInit/EndInit.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_DDataTable() {
                this.TableName = "Tmp_D";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Copies settings from an existing table; table.DataSet is dereferenced, so the source
            /// table has to belong to a data set. Columns are not copied here.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            internal Tmp_DDataTable(global::System.Data.DataTable table) {
                this.TableName = table.TableName;
                // Case sensitivity, locale and namespace are copied only when the source overrides
                // its data set's value, so a value that was only inherited stays inherited in the
                // new table.
                if ((table.CaseSensitive != table.DataSet.CaseSensitive)) {
                    this.CaseSensitive = table.CaseSensitive;
                }
                // Locales are compared by their string form, for example two cultures that both
                // print as en-US count as the same.
                if ((table.Locale.ToString() != table.DataSet.Locale.ToString())) {
                    this.Locale = table.Locale;
                }
                if ((table.Namespace != table.DataSet.Namespace)) {
                    this.Namespace = table.Namespace;
                }
                // Prefix and MinimumCapacity are copied whatever their values are.
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
            }
            
            /// <summary>
            /// Deserialization restores columns through the base constructor and does not run
            /// InitClass, so InitVars has to rebind the column fields or the typed accessors would
            /// return null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected Tmp_DDataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                    base(info, context) {
                this.InitVars();
            }
            
            /// <summary>
            /// Returns the column object, not a value; it is used with DataRow indexers, in
            /// expressions and for binding.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn IDColumn {
                get {
                    return this.columnID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn M_IDColumn {
                get {
                    return this.columnM_ID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn GoodIDColumn {
                get {
                    return this.columnGoodID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn OutPriceColumn {
                get {
                    return this.columnOutPrice;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn CostPriceColumn {
                get {
                    return this.columnCostPrice;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn myPriceColumn {
                get {
                    return this.columnmyPrice;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn SlColumn {
                get {
                    return this.columnSl;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn GoodAigoColumn {
                get {
                    return this.columnGoodAigo;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn TolMoneyColumn {
                get {
                    return this.columnTolMoney;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn JFFColumn {
                get {
                    return this.columnJFF;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn YWYColumn {
                get {
                    return this.columnYWY;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public global::System.Data.DataColumn YJHJColumn {
                get {
                    return this.columnYJHJ;
                }
            }
            
            /// <summary>
            /// The row count of Rows, including rows marked Deleted that have not been accepted
            /// yet; Browsable(false) keeps it out of designer property grids.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts the row at that position to Tmp_DRow; an index outside 0 to Count-1 makes the
            /// Rows indexer throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_DRow this[int index] {
                get {
                    return ((Tmp_DRow)(this.Rows[index]));
                }
            }

            /// <summary>
            /// Handlers are combined into tmp_DRowChangingHandler under a lock on the instance and
            /// invoked from OnRowChanging before a change is applied.
            /// </summary>
            public event Tmp_DRowChangeEventHandler Tmp_DRowChanging {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.tmp_DRowChangingHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Combine(this.tmp_DRowChangingHandler, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.tmp_DRowChangingHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Remove(this.tmp_DRowChangingHandler, value)));
                }
            }
            
            /// <summary>
            /// Stored in tmp_DRowChangedHandler and invoked from OnRowChanged after the change has
            /// been applied.
            /// </summary>
            public event Tmp_DRowChangeEventHandler Tmp_DRowChanged {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.tmp_DRowChangedHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Combine(this.tmp_DRowChangedHandler, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.tmp_DRowChangedHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Remove(this.tmp_DRowChangedHandler, value)));
                }
            }
            
            /// <summary>
            /// Stored in tmp_DRowDeletingHandler and invoked from OnRowDeleting before the row is
            /// deleted.
            /// </summary>
            public event Tmp_DRowChangeEventHandler Tmp_DRowDeleting {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.tmp_DRowDeletingHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Combine(this.tmp_DRowDeletingHandler, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.tmp_DRowDeletingHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Remove(this.tmp_DRowDeletingHandler, value)));
                }
            }
            
            /// <summary>
            /// Stored in tmp_DRowDeletedHandler and invoked from OnRowDeleted after the row has
            /// been deleted.
            /// </summary>
            public event Tmp_DRowChangeEventHandler Tmp_DRowDeleted {
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.tmp_DRowDeletedHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Combine(this.tmp_DRowDeletedHandler, value)));
                }
                [global::System.Diagnostics.DebuggerNonUserCode()]
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.tmp_DRowDeletedHandler = ((Tmp_DRowChangeEventHandler)(global::System.Delegate.Remove(this.tmp_DRowDeletedHandler, value)));
                }
            }
            
            /// <summary>
            /// Adds a row made by NewTmp_DRow on this table; the ID column is already filled by
            /// auto-increment when the row is created.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public void AddTmp_DRow(Tmp_DRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Takes every column except ID, which the table assigns itself, and returns the added
            /// row so the caller can read the ID it was given.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_DRow AddTmp_DRow(string M_ID, string GoodID, double OutPrice, double CostPrice, double myPrice, double Sl, double GoodAigo, double TolMoney, bool JFF, string YWY, double YJHJ) {
                Tmp_DRow rowTmp_DRow = ((Tmp_DRow)(this.NewRow()));
                // A null in the ID slot of ItemArray leaves that column at the value
                // auto-increment already gave it instead of overwriting it. The other eleven
                // entries follow the column order from InitClass.
                object[] columnValuesArray = new object[] {
                        null,
                        M_ID,
                        GoodID,
                        OutPrice,
                        CostPrice,
                        myPrice,
                        Sl,
                        GoodAigo,
                        TolMoney,
                        JFF,
                        YWY,
                        YJHJ};
                rowTmp_DRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowTmp_DRow);
                return rowTmp_DRow;
            }
            
            /// <summary>
            /// Looks the row up through the primary key on ID set in InitClass and returns null
            /// when no row has that ID. Example: the first row added in memory has ID -1, so
            /// FindByID(-1) returns it.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_DRow FindByID(int ID) {
                return ((Tmp_DRow)(this.Rows.Find(new object[] {
                            ID})));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// InitVars rebinds the column fields to the clone's own columns after base.Clone has
            /// built the copy.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public override global::System.Data.DataTable Clone() {
                Tmp_DDataTable cln = ((Tmp_DDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Lets DataTable build new instances of this typed class, for example during Clone.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new Tmp_DDataTable();
            }
            
            /// <summary>
            /// The lookup names must match those in InitClass exactly, including case differences
            /// such as Sl and myPrice; a mismatch leaves the field null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            internal void InitVars() {
                this.columnID = base.Columns["ID"];
                this.columnM_ID = base.Columns["M_ID"];
                this.columnGoodID = base.Columns["GoodID"];
                this.columnOutPrice = base.Columns["OutPrice"];
                this.columnCostPrice = base.Columns["CostPrice"];
                this.columnmyPrice = base.Columns["myPrice"];
                this.columnSl = base.Columns["Sl"];
                this.columnGoodAigo = base.Columns["GoodAigo"];
                this.columnTolMoney = base.Columns["TolMoney"];
                this.columnJFF = base.Columns["JFF"];
                this.columnYWY = base.Columns["YWY"];
                this.columnYJHJ = base.Columns["YJHJ"];
            }
            
            /// <summary>
            /// Builds the twelve columns and then the key. The column order is the ItemArray order
            /// that AddTmp_DRow relies on.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            private void InitClass() {
                this.columnID = new global::System.Data.DataColumn("ID", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnID);
                this.columnM_ID = new global::System.Data.DataColumn("M_ID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnM_ID);
                this.columnGoodID = new global::System.Data.DataColumn("GoodID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodID);
                this.columnOutPrice = new global::System.Data.DataColumn("OutPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOutPrice);
                this.columnCostPrice = new global::System.Data.DataColumn("CostPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCostPrice);
                this.columnmyPrice = new global::System.Data.DataColumn("myPrice", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnmyPrice);
                this.columnSl = new global::System.Data.DataColumn("Sl", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSl);
                this.columnGoodAigo = new global::System.Data.DataColumn("GoodAigo", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGoodAigo);
                this.columnTolMoney = new global::System.Data.DataColumn("TolMoney", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTolMoney);
                this.columnJFF = new global::System.Data.DataColumn("JFF", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnJFF);
                this.columnYWY = new global::System.Data.DataColumn("YWY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnYWY);
                this.columnYJHJ = new global::System.Data.DataColumn("YJHJ", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnYJHJ);
                // The true argument makes this unique constraint the table's primary key on ID,
                // which is what Rows.Find in FindByID needs.
                this.Constraints.Add(new global::System.Data.UniqueConstraint("Constraint1", new global::System.Data.DataColumn[] {
                                this.columnID}, true));
                // With seed -1 and step -1, rows created in memory get IDs -1, -2, -3 and so on,
                // which stay unique among themselves in this table.
                this.columnID.AutoIncrement = true;
                this.columnID.AutoIncrementSeed = -1;
                this.columnID.AutoIncrementStep = -1;
                // ID can never be null, and the Unique flag matches the constraint added above.
                this.columnID.AllowDBNull = false;
                this.columnID.Unique = true;
                // String length limits: M_ID and YWY allow 30 characters and GoodID allows 50.
                // Longer values are rejected when assigned.
                this.columnM_ID.MaxLength = 30;
                this.columnGoodID.MaxLength = 50;
                this.columnYWY.MaxLength = 30;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_DRow NewTmp_DRow() {
                return ((Tmp_DRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new Tmp_DRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override global::System.Type GetRowType() {
                return typeof(Tmp_DRow);
            }
            
            /// <summary>
            /// Base listeners run first, then the typed handler gets the row cast to Tmp_DRow; the
            /// cast holds because NewRowFromBuilder only creates Tmp_DRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.tmp_DRowChangedHandler != null)) {
                    this.tmp_DRowChangedHandler(this, new Tmp_DRowChangeEvent(((Tmp_DRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// A handler that throws here stops the pending change.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.tmp_DRowChangingHandler != null)) {
                    this.tmp_DRowChangingHandler(this, new Tmp_DRowChangeEvent(((Tmp_DRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Passes on a row that is already in the Deleted state, so its current values can no
            /// longer be read normally.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.tmp_DRowDeletedHandler != null)) {
                    this.tmp_DRowDeletedHandler(this, new Tmp_DRowChangeEvent(((Tmp_DRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Runs while the row's values can still be read.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.tmp_DRowDeletingHandler != null)) {
                    this.tmp_DRowDeletingHandler(this, new Tmp_DRowChangeEvent(((Tmp_DRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Removes the row outright instead of marking it Deleted, so a pending database delete
            /// for that row is not recorded.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public void RemoveTmp_DRow(Tmp_DRow row) {
                this.Rows.Remove(row);
            }
            
            /// <summary>
            /// Works the same way as the Tmp_CFZH version; only the tableTypeName value differs, so
            /// both tables point to the same data set schema in xs.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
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
                attribute2.FixedValue = "Tmp_DDataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                global::System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                // The schema is added only when no schema already in xs under this namespace
                // passes the length check and byte scan below.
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
                                // Advances both streams one byte at a time; the check after the
                                // loop decides whether this candidate counts as already present.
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
                // Adds the data set schema when no existing candidate matched.
                xs.Add(dsSchema);
                return type;
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public partial class Tmp_MDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Column fields for Tmp_M, one per column: ID, M_ID, CardNO, TolMoney, tolCount,
            /// TolPoint, OpWorker and OpDate.
            /// </summary>
            private global::System.Data.DataColumn columnID;
            
            private global::System.Data.DataColumn columnM_ID;
            
            private global::System.Data.DataColumn columnCardNO;
            
            private global::System.Data.DataColumn columnTolMoney;
            
            private global::System.Data.DataColumn columntolCount;
            
            private global::System.Data.DataColumn columnTolPoint;
            
            private global::System.Data.DataColumn columnOpWorker;
            
            private global::System.Data.DataColumn columnOpDate;

            private Tmp_MRowChangeEventHandler cz;
            
            private Tmp_MRowChangeEventHandler da;
            
            private Tmp_MRowChangeEventHandler db;
            
            private Tmp_MRowChangeEventHandler dc;
            
            /// <summary>
            /// Gives the table the name Tmp_M and builds its columns inside BeginInit/EndInit so
            /// that they are set up as one step.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            public Tmp_MDataTable() {
                this.TableName = "Tmp_M";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Like the Tmp_D copy constructor, it copies only settings that differ from the
            /// source's data set, together with Prefix and MinimumCapacity, and it needs
            /// table.DataSet to be non-null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCode()]
            internal Tmp_MDataTable(global::System.Data.DataTable table) {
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
        }

}
}
