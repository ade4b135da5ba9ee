/*
 * Defines a typed DataTable and its matching DataRow class for one table inside the local_ds
 * DataSet, giving each stored column a property of its own .NET type. The table builds its columns
 * and a primary key on the Guid UID column in InitClass. It creates rows of the typed class
 * through NewRowFromBuilder and raises typed row events after the base handlers have run. Each row
 * caches its owning table once, when it is built, and uses it to reach the column objects that its
 * properties read and write through the DataRow indexer. Getters turn the InvalidCastException
 * caused by a DBNull value into a StrongTypingException, so callers must test for null before
 * reading an empty column.
 */
namespace ABI {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class local_ds : global::System.Data.DataSet {

        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class Comm_By_StateDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {

            /// <summary>
            /// Builds the schema in one pass. Each column gets a null expression, so it holds
            /// stored data rather than a computed value, and is added to the base Columns
            /// collection in the order listed, which fixes its ordinal position. The column fields
            /// assigned here are what the row properties use, so this must run before any row is
            /// read or written. MappingType.Hidden changes only how a column maps to XML; the
            /// column still holds values and stays reachable through the indexer and the typed
            /// properties.
            /// </summary>
            private void InitClass() {
                // The name passed as the first argument is the key for name-based lookups such as
                // Columns["ADDRESS_1"], and it is independent of the field name. A lookup by a
                // name that no column carries returns null rather than throwing.
                this.columnADDRESS_1 = new global::System.Data.DataColumn("ADDRESS_1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnADDRESS_1);
                this.columnADDRESS_2 = new global::System.Data.DataColumn("ADDRESS_2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnADDRESS_2);
                this.columnAREA1 = new global::System.Data.DataColumn("AREA1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnAREA1);
                this.columnAREA2 = new global::System.Data.DataColumn("AREA2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnAREA2);
                this.columnAREA3 = new global::System.Data.DataColumn("AREA3", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnAREA3);
                this.columnAREA4 = new global::System.Data.DataColumn("AREA4", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnAREA4);
                this.columnBARST1 = new global::System.Data.DataColumn("BARST1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARST1);
                this.columnBARST2 = new global::System.Data.DataColumn("BARST2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARST2);
                this.columnBARST3 = new global::System.Data.DataColumn("BARST3", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARST3);
                this.columnBARST4 = new global::System.Data.DataColumn("BARST4", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARST4);
                this.columnBARYR1 = new global::System.Data.DataColumn("BARYR1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARYR1);
                this.columnBARYR2 = new global::System.Data.DataColumn("BARYR2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARYR2);
                this.columnBARYR3 = new global::System.Data.DataColumn("BARYR3", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARYR3);
                this.columnBARYR4 = new global::System.Data.DataColumn("BARYR4", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBARYR4);
                // BUSINESS, CONSUMER, CREDITOR and DEBTOR are typed Int16. A value assigned
                // through the untyped indexer is converted to that type, so an int such as 70000,
                // outside -32768..32767, fails at run time, while the typed property rejects it at
                // compile time.
                this.columnBUSINESS = new global::System.Data.DataColumn("BUSINESS", typeof(short), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnBUSINESS);
                this.columnCITY = new global::System.Data.DataColumn("CITY", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnCITY);
                this.columnCITY_ST = new global::System.Data.DataColumn("CITY_ST", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnCITY_ST);
                this.columnCOMPANY = new global::System.Data.DataColumn("COMPANY", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnCOMPANY);
                this.columnCONSUMER = new global::System.Data.DataColumn("CONSUMER", typeof(short), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnCONSUMER);
                this.columnCOUNTRY = new global::System.Data.DataColumn("COUNTRY", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnCOUNTRY);
                this.columnCREDITOR = new global::System.Data.DataColumn("CREDITOR", typeof(short), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnCREDITOR);
                this.columnDEBTOR = new global::System.Data.DataColumn("DEBTOR", typeof(short), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnDEBTOR);
                this.columnDEGREE_1 = new global::System.Data.DataColumn("DEGREE_1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnDEGREE_1);
                this.columnDEGREE_2 = new global::System.Data.DataColumn("DEGREE_2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnDEGREE_2);
                this.columnDESCRIPTION = new global::System.Data.DataColumn("DESCRIPTION", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnDESCRIPTION);
                this.columnEMAIL = new global::System.Data.DataColumn("EMAIL", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnEMAIL);
                this.columnFAX = new global::System.Data.DataColumn("FAX", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnFAX);
                this.columnFIRST_NAME = new global::System.Data.DataColumn("FIRST_NAME", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnFIRST_NAME);
                // FULL_ADDRESS, FULL_NAME and LAST_FIRST have a null expression like every other
                // column, so they are not derived from the address or name parts and hold only
                // what was last written to them.
                this.columnFULL_ADDRESS = new global::System.Data.DataColumn("FULL_ADDRESS", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnFULL_ADDRESS);
                this.columnFULL_NAME = new global::System.Data.DataColumn("FULL_NAME", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnFULL_NAME);
                this.columnGRADYEAR_1 = new global::System.Data.DataColumn("GRADYEAR_1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnGRADYEAR_1);
                this.columnGRADYEAR_2 = new global::System.Data.DataColumn("GRADYEAR_2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnGRADYEAR_2);
                // This column's name contains a space while its field and row property use an
                // underscore, so a lookup by name must use "GROUP PROFESSION";
                // Columns["GROUP_PROFESSION"] returns null, and a filter expression must bracket
                // the name, as in "[GROUP PROFESSION] = 'x'".
                this.columnGROUP_PROFESSION = new global::System.Data.DataColumn("GROUP PROFESSION", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnGROUP_PROFESSION);
                // ID is a plain string column with no constraint, so two rows may hold the same
                // ID; only UID, set up at the end of this method, is the key.
                this.columnID = new global::System.Data.DataColumn("ID", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnID);
                // JOIN_DATE is typed as string while LAST_UPDATED and PAID_THRU are DateTime, so
                // sorting or filtering on it compares text: "10/01" orders before "9/01" because
                // '1' precedes '9'.
                this.columnJOIN_DATE = new global::System.Data.DataColumn("JOIN_DATE", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnJOIN_DATE);
                this.columnLAST_FIRST = new global::System.Data.DataColumn("LAST_FIRST", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnLAST_FIRST);
                this.columnLAST_NAME = new global::System.Data.DataColumn("LAST_NAME", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnLAST_NAME);
                // Assignments to this column are converted to DateTime, so a value that can't be
                // converted is rejected when it is set rather than when it is read.
                this.columnLAST_UPDATED = new global::System.Data.DataColumn("LAST_UPDATED", typeof(global::System.DateTime), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnLAST_UPDATED);
                this.columnLOCAL_OFF = new global::System.Data.DataColumn("LOCAL_OFF", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnLOCAL_OFF);
                this.columnMain_City = new global::System.Data.DataColumn("Main_City", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnMain_City);
                // Main_Rec is Int32, so numeric comparisons in Select or sort expressions on it
                // work as numbers, unlike the string year columns.
                this.columnMain_Rec = new global::System.Data.DataColumn("Main_Rec", typeof(int), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnMain_Rec);
                this.columnMain_State = new global::System.Data.DataColumn("Main_State", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnMain_State);
                this.columnMEMBER_TYPE = new global::System.Data.DataColumn("MEMBER_TYPE", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnMEMBER_TYPE);
                this.columnMIDDLE_NAME = new global::System.Data.DataColumn("MIDDLE_NAME", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnMIDDLE_NAME);
                this.columnPAID_THRU = new global::System.Data.DataColumn("PAID_THRU", typeof(global::System.DateTime), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnPAID_THRU);
                this.columnPREFIX = new global::System.Data.DataColumn("PREFIX", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnPREFIX);
                this.columnPROFESSION = new global::System.Data.DataColumn("PROFESSION", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnPROFESSION);
                this.columnSCHOOL_1 = new global::System.Data.DataColumn("SCHOOL_1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSCHOOL_1);
                this.columnSCHOOL_2 = new global::System.Data.DataColumn("SCHOOL_2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSCHOOL_2);
                this.columnSPECIALTY = new global::System.Data.DataColumn("SPECIALTY", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSPECIALTY);
                this.columnSPON1 = new global::System.Data.DataColumn("SPON1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSPON1);
                this.columnSPON2 = new global::System.Data.DataColumn("SPON2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSPON2);
                this.columnSPON3 = new global::System.Data.DataColumn("SPON3", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSPON3);
                this.columnSPON4 = new global::System.Data.DataColumn("SPON4", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSPON4);
                // STATE_PROVINCE and Main_State are separate columns, so a filter must name the
                // one it means, for example "STATE_PROVINCE = 'TX'" matches nothing on Main_State.
                this.columnSTATE_PROVINCE = new global::System.Data.DataColumn("STATE_PROVINCE", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSTATE_PROVINCE);
                this.columnSTATUS = new global::System.Data.DataColumn("STATUS", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSTATUS);
                this.columnSUFFIX = new global::System.Data.DataColumn("SUFFIX", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnSUFFIX);
                this.columnTITLE = new global::System.Data.DataColumn("TITLE", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnTITLE);
                // TOTAL_FIRM is stored as string, so a numeric sort over it needs parsing first;
                // as text, "9" sorts after "12".
                this.columnTOTAL_FIRM = new global::System.Data.DataColumn("TOTAL_FIRM", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnTOTAL_FIRM);
                // UID is the only Guid column and becomes the key below. It is given no default
                // here, so its DefaultValue stays DBNull and a new row's UID is empty until code
                // sets it.
                this.columnUID = new global::System.Data.DataColumn("UID", typeof(global::System.Guid), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnUID);
                this.columnWEB_SITE = new global::System.Data.DataColumn("WEB_SITE", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnWEB_SITE);
                this.columnWORK_PHONE = new global::System.Data.DataColumn("WORK_PHONE", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnWORK_PHONE);
                this.columnYEAR1 = new global::System.Data.DataColumn("YEAR1", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnYEAR1);
                this.columnYEAR2 = new global::System.Data.DataColumn("YEAR2", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnYEAR2);
                this.columnYEAR3 = new global::System.Data.DataColumn("YEAR3", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnYEAR3);
                this.columnYEAR4 = new global::System.Data.DataColumn("YEAR4", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnYEAR4);
                this.columnYRCPA = new global::System.Data.DataColumn("YRCPA", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnYRCPA);
                // YRS_PRACT is Int32 while YRCPA and YEAR1 to YEAR4 are strings, so arithmetic on
                // the latter needs parsing and a null check first.
                this.columnYRS_PRACT = new global::System.Data.DataColumn("YRS_PRACT", typeof(int), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnYRS_PRACT);
                this.columnZIP = new global::System.Data.DataColumn("ZIP", typeof(string), null,  global::System.Data.MappingType.Hidden);
                base.Columns.Add(this.columnZIP);
                // The constraint is added only after the columns exist because it refers to a
                // column that must already belong to this table. The true argument makes it the
                // primary key, so Rows.Add of a row whose UID equals an existing row's throws
                // ConstraintException, and Rows.Find with a Guid looks rows up by UID.
                this.Constraints.Add(new global::System.Data.UniqueConstraint("Constraint1", new global::System.Data.DataColumn[] {
                                this.columnUID}, true));
                // With nulls disallowed, a row whose UID is still DBNull can't join the table:
                // Rows.Add of a fresh row from NewComm_By_StateRow, with no UID assigned, throws
                // NoNullAllowedException.
                this.columnUID.AllowDBNull = false;
                // Restates the uniqueness the primary-key constraint above already enforces for
                // this column.
                this.columnUID.Unique = true;
            }
            /// <summary>
            /// NewRow routes through NewRowFromBuilder below, so the cast succeeds. The row
            /// returned is detached: it has this table's schema but is not in Rows until it is
            /// added, and adding it needs a non-null UID that no other row uses.
            /// </summary>
            public Comm_By_StateRow NewComm_By_StateRow() {
                return ((Comm_By_StateRow)(this.NewRow()));
            }

            /// <summary>
            /// The base table calls this for each row it creates, which is why the casts to
            /// Comm_By_StateRow in NewComm_By_StateRow, the row-event overrides and the row
            /// constructor hold.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new Comm_By_StateRow(builder);
            }

            /// <summary>
            /// Tells the base table which row class it holds, so that row arrays it builds can be
            /// of the typed class rather than plain DataRow.
            /// </summary>
            protected override global::System.Type GetRowType() {
                return typeof(Comm_By_StateRow);
            }

            /// <summary>
            /// The base call runs first, so handlers of the untyped RowChanged event see the change
            /// before handlers of the typed event. e.Action passes on what happened, such as Add,
            /// Change or Delete.
            /// </summary>
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                // The null test skips building the event object when no handler is attached.
                if ((this.Comm_By_StateRowChanged != null)) {
                    // The cast of e.Row can't fail because each row of this table is created as a
                    // Comm_By_StateRow.
                    this.Comm_By_StateRowChanged(this, new Comm_By_StateRowChangeEvent(((Comm_By_StateRow)(e.Row)), e.Action));
                }
            }

            /// <summary>
            /// Runs before the change is committed; an exception thrown by a handler propagates out
            /// of the assignment or Rows.Add that caused it.
            /// </summary>
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.Comm_By_StateRowChanging != null)) {
                    this.Comm_By_StateRowChanging(this, new Comm_By_StateRowChangeEvent(((Comm_By_StateRow)(e.Row)), e.Action));
                }
            }

            /// <summary>
            /// Runs after the row has been marked deleted. Its current values can no longer be
            /// read, so a handler reading a typed property of the row gets
            /// DeletedRowInaccessibleException, which the getters' catch does not handle; original
            /// values are still readable with DataRowVersion.Original.
            /// </summary>
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.Comm_By_StateRowDeleted != null)) {
                    this.Comm_By_StateRowDeleted(this, new Comm_By_StateRowChangeEvent(((Comm_By_StateRow)(e.Row)), e.Action));
                }
            }

            /// <summary>
            /// Runs before the row is marked deleted, while its current values can still be read
            /// through the typed properties.
            /// </summary>
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.Comm_By_StateRowDeleting != null)) {
                    this.Comm_By_StateRowDeleting(this, new Comm_By_StateRowChangeEvent(((Comm_By_StateRow)(e.Row)), e.Action));
                }
            }

            /// <summary>
            /// Rows.Remove takes the row out of the collection at once rather than leaving it
            /// marked Deleted, so no deletion stays pending for a later data-adapter update;
            /// calling Delete on the row is what records one.
            /// </summary>
            public void RemoveComm_By_StateRow(Comm_By_StateRow row) {
                this.Rows.Remove(row);
            }
        }

        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public partial class Comm_By_StateRow : global::System.Data.DataRow {

            /// <summary>
            /// The owning table, cast once in the constructor so that each property accessor can
            /// reach its column object without casting Table on every call.
            /// </summary>
            private Comm_By_StateDataTable tableComm_By_State;

            /// <summary>
            /// Internal, so code outside this assembly can't construct rows directly; rows come
            /// from the table's NewRowFromBuilder. The builder ties each row to the table creating
            /// it, here a Comm_By_StateDataTable, which is what lets the cast of Table succeed.
            /// </summary>
            internal Comm_By_StateRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableComm_By_State = ((Comm_By_StateDataTable)(this.Table));
            }

            /// <summary>
            /// The indexer returns the row's default version: the proposed value while an edit
            /// begun with BeginEdit is open, otherwise the current value. An empty column yields
            /// DBNull.Value, and casting that to string throws InvalidCastException, so test IsNull
            /// with the same column before reading.
            /// </summary>
            public string ADDRESS_1 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.ADDRESS_1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        // The fixed message does not name the column; the original cast failure is
                        // kept as the inner exception, so that is where to look for which value
                        // failed.
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                // Writing through the indexer on a row already in the table, outside BeginEdit,
                // raises RowChanging and then RowChanged, which reach the overrides above.
                set {
                    this[this.tableComm_By_State.ADDRESS_1Column] = value;
                }
            }
            
            /// <summary>
            /// ADDRESS_2 is stored apart from ADDRESS_1 and FULL_ADDRESS; writing it changes
            /// neither of them.
            /// </summary>
            public string ADDRESS_2 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.ADDRESS_2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.ADDRESS_2Column] = value;
                }
            }
            
            /// <summary>
            /// AREA1 to AREA4 follow the same getter and setter pattern; nothing in the row links
            /// one numbered value to another, so each must be read and null-checked on its own.
            /// </summary>
            public string AREA1 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.AREA1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.AREA1Column] = value;
                }
            }
            
            public string AREA2 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.AREA2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.AREA2Column] = value;
                }
            }
            
            public string AREA3 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.AREA3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.AREA3Column] = value;
                }
            }
            
            public string AREA4 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.AREA4Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.AREA4Column] = value;
                }
            }
            
            /// <summary>
            /// BARST1 and BARYR1 share a digit only in their names; the row keeps no link between
            /// them, so setting one leaves the other as it was.
            /// </summary>
            public string BARST1 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARST1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARST1Column] = value;
                }
            }
            
            public string BARST2 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARST2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARST2Column] = value;
                }
            }
            
            public string BARST3 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARST3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARST3Column] = value;
                }
            }
            
            public string BARST4 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARST4Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARST4Column] = value;
                }
            }
            
            /// <summary>
            /// Stored as string, so a value such as "1999" compares as text in sorts and filters,
            /// not as a number.
            /// </summary>
            public string BARYR1 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARYR1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARYR1Column] = value;
                }
            }
            
            public string BARYR2 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARYR2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARYR2Column] = value;
                }
            }
            
            public string BARYR3 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARYR3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARYR3Column] = value;
                }
            }
            
            public string BARYR4 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.BARYR4Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BARYR4Column] = value;
                }
            }
            
            /// <summary>
            /// The cast unboxes the stored value and succeeds because the column's type is Int16
            /// and values are converted to it on assignment. An empty BUSINESS gives
            /// StrongTypingException, never 0, so a returned 0 always means a stored 0.
            /// </summary>
            public short BUSINESS {
                get {
                    try {
                        return ((short)(this[this.tableComm_By_State.BUSINESSColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.BUSINESSColumn] = value;
                }
            }
            
            /// <summary>
            /// CITY and CITY_ST are stored separately; writing CITY leaves CITY_ST as it was.
            /// </summary>
            public string CITY {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.CITYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.CITYColumn] = value;
                }
            }
            
            public string CITY_ST {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.CITY_STColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.CITY_STColumn] = value;
                }
            }
            
            public string COMPANY {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.COMPANYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.COMPANYColumn] = value;
                }
            }
            
            /// <summary>
            /// Assigning through this property stores a boxed Int16, matching the column's type
            /// exactly, so no conversion step runs.
            /// </summary>
            public short CONSUMER {
                get {
                    try {
                        return ((short)(this[this.tableComm_By_State.CONSUMERColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.CONSUMERColumn] = value;
                }
            }
            
            public string COUNTRY {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.COUNTRYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.COUNTRYColumn] = value;
                }
            }
            
            public short CREDITOR {
                get {
                    try {
                        return ((short)(this[this.tableComm_By_State.CREDITORColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.CREDITORColumn] = value;
                }
            }
            
            public short DEBTOR {
                get {
                    try {
                        return ((short)(this[this.tableComm_By_State.DEBTORColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.DEBTORColumn] = value;
                }
            }
            
            public string DEGREE_1 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.DEGREE_1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.DEGREE_1Column] = value;
                }
            }
            
            public string DEGREE_2 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.DEGREE_2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.DEGREE_2Column] = value;
                }
            }
            
            public string DESCRIPTION {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.DESCRIPTIONColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.DESCRIPTIONColumn] = value;
                }
            }
            
            public string EMAIL {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.EMAILColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.EMAILColumn] = value;
                }
            }
            
            public string FAX {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.FAXColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.FAXColumn] = value;
                }
            }
            
            /// <summary>
            /// Changing FIRST_NAME does not update FULL_NAME or LAST_FIRST, which keep whatever was
            /// last stored in them.
            /// </summary>
            public string FIRST_NAME {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.FIRST_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.FIRST_NAMEColumn] = value;
                }
            }
            
            public string FULL_ADDRESS {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.FULL_ADDRESSColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.FULL_ADDRESSColumn] = value;
                }
            }
            
            public string FULL_NAME {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.FULL_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.FULL_NAMEColumn] = value;
                }
            }
            
            public string GRADYEAR_1 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.GRADYEAR_1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.GRADYEAR_1Column] = value;
                }
            }
            
            public string GRADYEAR_2 {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.GRADYEAR_2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.GRADYEAR_2Column] = value;
                }
            }
            
            /// <summary>
            /// The property name uses an underscore but reads through the column object, so the
            /// space in the column's name "GROUP PROFESSION" never affects it.
            /// </summary>
            public string GROUP_PROFESSION {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.GROUP_PROFESSIONColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.GROUP_PROFESSIONColumn] = value;
                }
            }
            
            /// <summary>
            /// Returns the string ID column, which is distinct from the Guid key UID; two rows may
            /// return the same ID.
            /// </summary>
            public string ID {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.IDColumn] = value;
                }
            }
            
            /// <summary>
            /// Returns the stored text unchanged; the getter does not parse it, so callers that
            /// need a date must convert it and handle text that isn't one.
            /// </summary>
            public string JOIN_DATE {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.JOIN_DATEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.JOIN_DATEColumn] = value;
                }
            }
            
            public string LAST_FIRST {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.LAST_FIRSTColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.LAST_FIRSTColumn] = value;
                }
            }
            
            public string LAST_NAME {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.LAST_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.LAST_NAMEColumn] = value;
                }
            }
            
            /// <summary>
            /// Unboxes to DateTime; an empty value throws StrongTypingException rather than
            /// returning DateTime.MinValue.
            /// </summary>
            public System.DateTime LAST_UPDATED {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableComm_By_State.LAST_UPDATEDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.LAST_UPDATEDColumn] = value;
                }
            }
            
            public string LOCAL_OFF {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.LOCAL_OFFColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.LOCAL_OFFColumn] = value;
                }
            }
            
            /// <summary>
            /// Main_City and Main_State are separate from CITY and STATE_PROVINCE; setting one pair
            /// leaves the other untouched.
            /// </summary>
            public string Main_City {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.Main_CityColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.Main_CityColumn] = value;
                }
            }
            
            /// <summary>
            /// Returns Int32 by unboxing; the cast needs the stored object to be exactly an Int32,
            /// which the column's conversion on assignment guarantees.
            /// </summary>
            public int Main_Rec {
                get {
                    try {
                        return ((int)(this[this.tableComm_By_State.Main_RecColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.Main_RecColumn] = value;
                }
            }
            
            public string Main_State {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.Main_StateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.Main_StateColumn] = value;
                }
            }
            
            public string MEMBER_TYPE {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.MEMBER_TYPEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.MEMBER_TYPEColumn] = value;
                }
            }
            
            public string MIDDLE_NAME {
                get {
                    try {
                        return ((string)(this[this.tableComm_By_State.MIDDLE_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.MIDDLE_NAMEColumn] = value;
                }
            }
            
            /// <summary>
            /// DateTime like LAST_UPDATED, so a check such as PAID_THRU &lt; DateTime.Today
            /// compares dates directly, but only after confirming the column isn't null, since the
            /// getter throws on DBNull.
            /// </summary>
            public System.DateTime PAID_THRU {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableComm_By_State.PAID_THRUColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableComm_By_State.PAID_THRUColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
