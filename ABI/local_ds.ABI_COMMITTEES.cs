/*
 * Holds the ABI_COMMITTEES part of the typed local_ds data set: a table of 41 columns and a row
 * class with typed accessors. The columns are one string ID key, one byte[] TIME_STAMP and 39 bool
 * flags. InitClass fixes the column order, which SetCommands in MainForm reads to build the INSERT
 * and UPDATE parameter lists, and makes ID the non-null primary key. Each row the table creates is
 * an ABI_COMMITTEESRow, because NewRowFromBuilder builds that type, and this lets the event
 * overrides cast e.Row and raise the typed events. The bool getters turn a failed cast of DBNull
 * into StrongTypingException, so callers test the matching IsXNull method first.
 */
namespace ABI {
    using System;
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class local_ds : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class ABI_COMMITTEESDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Adds the columns in a fixed order, and that order sets their ordinals: Agr_Sub_Comm
            /// is 0, ID is 25 and YOUNG_MEMBERS is 40. SetCommands walks Columns in this order,
            /// building the column list and the ? list in the same loop, so the Nth column here
            /// binds the Nth ? of the INSERT and the UPDATE.
            /// </summary>
            private void InitClass() {
                // Each column is created with MappingType.Element. The MainForm constructor then
                // switches every local_ds column to Attribute, so XML written from this table
                // holds its values as attributes.
                this.columnAgr_Sub_Comm = new global::System.Data.DataColumn("Agr_Sub_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnAgr_Sub_Comm);
                this.columnAlt_Dispute_Sub_Comm = new global::System.Data.DataColumn("Alt_Dispute_Sub_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnAlt_Dispute_Sub_Comm);
                this.columnASSET_SALES = new global::System.Data.DataColumn("ASSET_SALES", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnASSET_SALES);
                this.columnBANKRUPTCY_LIT = new global::System.Data.DataColumn("BANKRUPTCY_LIT", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnBANKRUPTCY_LIT);
                this.columnBANKRUPTCY_TAX = new global::System.Data.DataColumn("BANKRUPTCY_TAX", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnBANKRUPTCY_TAX);
                this.columnBusiness_Reorg = new global::System.Data.DataColumn("Business_Reorg", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnBusiness_Reorg);
                // The Circuit columns run 1, 10, 11, 2 and so on up to 9, in text order, so
                // Circuit10_List has ordinal 7 and Circuit2_List has ordinal 9.
                this.columnCircuit1_List = new global::System.Data.DataColumn("Circuit1_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit1_List);
                this.columnCircuit10_List = new global::System.Data.DataColumn("Circuit10_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit10_List);
                this.columnCircuit11_List = new global::System.Data.DataColumn("Circuit11_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit11_List);
                this.columnCircuit2_List = new global::System.Data.DataColumn("Circuit2_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit2_List);
                this.columnCircuit3_List = new global::System.Data.DataColumn("Circuit3_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit3_List);
                this.columnCircuit4_List = new global::System.Data.DataColumn("Circuit4_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit4_List);
                this.columnCircuit5_List = new global::System.Data.DataColumn("Circuit5_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit5_List);
                this.columnCircuit6_List = new global::System.Data.DataColumn("Circuit6_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit6_List);
                this.columnCircuit7_List = new global::System.Data.DataColumn("Circuit7_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit7_List);
                this.columnCircuit8_List = new global::System.Data.DataColumn("Circuit8_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit8_List);
                this.columnCircuit9_List = new global::System.Data.DataColumn("Circuit9_List", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCircuit9_List);
                this.columnCOMMERCIAL_FRAUD = new global::System.Data.DataColumn("COMMERCIAL_FRAUD", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCOMMERCIAL_FRAUD);
                this.columnCONSUMER_BANKRUPTCY = new global::System.Data.DataColumn("CONSUMER_BANKRUPTCY", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCONSUMER_BANKRUPTCY);
                this.columnCourt_Admin = new global::System.Data.DataColumn("Court_Admin", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnCourt_Admin);
                this.columnEthics_Comm = new global::System.Data.DataColumn("Ethics_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnEthics_Comm);
                this.columnFinan_Adv_Sub_Comm = new global::System.Data.DataColumn("Finan_Adv_Sub_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnFinan_Adv_Sub_Comm);
                this.columnFINANCE_BANKING = new global::System.Data.DataColumn("FINANCE_BANKING", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnFINANCE_BANKING);
                this.columnGaming_Sub_Comm = new global::System.Data.DataColumn("Gaming_Sub_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnGaming_Sub_Comm);
                this.columnHEALTH_CARE = new global::System.Data.DataColumn("HEALTH_CARE", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnHEALTH_CARE);
                // ID is the only string column, at ordinal 25. It is the key that SetCommands gets
                // for this table, so the UPDATE and the DELETE end with WHERE [ID] = ?, bound to
                // the original version of ID.
                this.columnID = new global::System.Data.DataColumn("ID", typeof(string), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnID);
                this.columnIns_Sub_Comm = new global::System.Data.DataColumn("Ins_Sub_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnIns_Sub_Comm);
                this.columnINTERNATIONAL = new global::System.Data.DataColumn("INTERNATIONAL", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnINTERNATIONAL);
                this.columnINVESTMENT_BANKING = new global::System.Data.DataColumn("INVESTMENT_BANKING", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnINVESTMENT_BANKING);
                this.columnLAW_SCHOOL = new global::System.Data.DataColumn("LAW_SCHOOL", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnLAW_SCHOOL);
                this.columnLEGISLATION = new global::System.Data.DataColumn("LEGISLATION", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnLEGISLATION);
                this.columnMTC_TORTS = new global::System.Data.DataColumn("MTC_TORTS", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnMTC_TORTS);
                this.columnPROF_COMPENSATION = new global::System.Data.DataColumn("PROF_COMPENSATION", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROF_COMPENSATION);
                this.columnPUBLIC_COMPANIES = new global::System.Data.DataColumn("PUBLIC_COMPANIES", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnPUBLIC_COMPANIES);
                this.columnREAL_ESTATE = new global::System.Data.DataColumn("REAL_ESTATE", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnREAL_ESTATE);
                this.columnSm_Bus_Sub_Comm = new global::System.Data.DataColumn("Sm_Bus_Sub_Comm", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnSm_Bus_Sub_Comm);
                this.columnTECHNOLOGY_CASES = new global::System.Data.DataColumn("TECHNOLOGY_CASES", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnTECHNOLOGY_CASES);
                // TIME_STAMP holds a byte[] and is an ordinary column here; SetCommands binds it
                // like any other, as the 38th ? of the INSERT and the UPDATE.
                this.columnTIME_STAMP = new global::System.Data.DataColumn("TIME_STAMP", typeof(byte[]), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnTIME_STAMP);
                this.columnUCC = new global::System.Data.DataColumn("UCC", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnUCC);
                this.columnUTC = new global::System.Data.DataColumn("UTC", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnUTC);
                this.columnYOUNG_MEMBERS = new global::System.Data.DataColumn("YOUNG_MEMBERS", typeof(bool), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnYOUNG_MEMBERS);
                // The last argument, true, makes Constraint1 the table's primary key on ID.
                // Rows.Find then looks rows up by ID, and adding a second row with an ID already
                // present throws ConstraintException.
                this.Constraints.Add(new global::System.Data.UniqueConstraint("Constraint1", new global::System.Data.DataColumn[] {
                                this.columnID}, true));
                // With AllowDBNull false, a row whose ID is still DBNull is refused when it is
                // added to the table. Unique states the same rule as the constraint above.
                this.columnID.AllowDBNull = false;
                this.columnID.Unique = true;
            }
            
            /// <summary>
            /// The cast holds because NewRowFromBuilder builds an ABI_COMMITTEESRow for this table.
            /// The row stays detached until Rows.Add, and every column, ID included, holds DBNull
            /// until it is set.
            /// </summary>
            public ABI_COMMITTEESRow NewABI_COMMITTEESRow() {
                return ((ABI_COMMITTEESRow)(this.NewRow()));
            }
            
            /// <summary>
            /// DataTable calls this for every row it creates, whether from NewRow, Fill or Merge,
            /// so every row in this table is an ABI_COMMITTEESRow.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ABI_COMMITTEESRow(builder);
            }
            
            /// <summary>
            /// Gives DataTable the row type, so arrays the table builds, such as the results of
            /// Select, are ABI_COMMITTEESRow arrays.
            /// </summary>
            protected override global::System.Type GetRowType() {
                return typeof(ABI_COMMITTEESRow);
            }
            
            /// <summary>
            /// base.OnRowChanged runs first and raises the untyped RowChanged event. The typed
            /// event follows with the same row and action and is skipped when it has no
            /// subscribers.
            /// </summary>
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.ABI_COMMITTEESRowChanged != null)) {
                    this.ABI_COMMITTEESRowChanged(this, new ABI_COMMITTEESRowChangeEvent(((ABI_COMMITTEESRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Raised before a change is kept, so a handler of either event can throw to stop the
            /// change.
            /// </summary>
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.ABI_COMMITTEESRowChanging != null)) {
                    this.ABI_COMMITTEESRowChanging(this, new ABI_COMMITTEESRowChangeEvent(((ABI_COMMITTEESRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// At this point e.Row is already marked Deleted, so reading it through the typed
            /// getters throws DeletedRowInaccessibleException; only its Original version can be
            /// read.
            /// </summary>
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.ABI_COMMITTEESRowDeleted != null)) {
                    this.ABI_COMMITTEESRowDeleted(this, new ABI_COMMITTEESRowChangeEvent(((ABI_COMMITTEESRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Raised before the row is marked Deleted, so handlers can still read its current
            /// values.
            /// </summary>
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.ABI_COMMITTEESRowDeleting != null)) {
                    this.ABI_COMMITTEESRowDeleting(this, new ABI_COMMITTEESRowChangeEvent(((ABI_COMMITTEESRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Rows.Remove deletes the row and accepts the change at once, so the row leaves the
            /// table and ABI_COMMITTEES_da.Update sends no DELETE for it. By contrast, row.Delete
            /// leaves a Deleted row, which Update turns into the DELETE built by SetCommands.
            /// </summary>
            public void RemoveABI_COMMITTEESRow(ABI_COMMITTEESRow row) {
                this.Rows.Remove(row);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class ABI_COMMITTEESRow : global::System.Data.DataRow {
            
            /// <summary>
            /// Cached by the constructor so that each accessor reaches its DataColumn without
            /// casting Table again.
            /// </summary>
            private ABI_COMMITTEESDataTable tableABI_COMMITTEES;
            
            /// <summary>
            /// The constructor is internal, so rows come only from the table's NewRowFromBuilder.
            /// base(rb) attaches the row to its table before Table is read on the next line.
            /// </summary>
            internal ABI_COMMITTEESRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableABI_COMMITTEES = ((ABI_COMMITTEESDataTable)(this.Table));
            }
            
            /// <summary>
            /// A DBNull cell makes the bool cast throw InvalidCastException, which is rethrown as
            /// StrongTypingException with the cast error inside; test IsAgr_Sub_CommNull first. The
            /// indexer reads the Proposed value during an edit and the Current value otherwise.
            /// Ordinal 0: the first ? of the INSERT and the UPDATE.
            /// </summary>
            public bool Agr_Sub_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Agr_Sub_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    // Writing through the indexer outside BeginEdit raises RowChanging and
                    // RowChanged at once, and these reach the typed events above. Inside BeginEdit
                    // the events wait for EndEdit.
                    this[this.tableABI_COMMITTEES.Agr_Sub_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Throws StrongTypingException when the cell is DBNull, like every bool getter here.
            /// Ordinal 1: the second ? of the INSERT and the UPDATE.
            /// </summary>
            public bool Alt_Dispute_Sub_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Alt_Dispute_Sub_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    // The value is stored boxed as a bool. DBNull can't pass through this
                    // bool-typed setter, which is why the SetXNull methods below exist.
                    this[this.tableABI_COMMITTEES.Alt_Dispute_Sub_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 2: the third ? of the INSERT and the UPDATE. Check IsASSET_SALESNull before
            /// reading.
            /// </summary>
            public bool ASSET_SALES {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.ASSET_SALESColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.ASSET_SALESColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 3, the fourth ?. A DBNull cell throws StrongTypingException, so check
            /// IsBANKRUPTCY_LITNull before reading.
            /// </summary>
            public bool BANKRUPTCY_LIT {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.BANKRUPTCY_LITColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.BANKRUPTCY_LITColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 4, the fifth ?. Throws StrongTypingException on DBNull; IsBANKRUPTCY_TAXNull
            /// tells in advance.
            /// </summary>
            public bool BANKRUPTCY_TAX {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.BANKRUPTCY_TAXColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.BANKRUPTCY_TAXColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 5, the sixth ? of the INSERT and the UPDATE. IsBusiness_ReorgNull guards
            /// this read.
            /// </summary>
            public bool Business_Reorg {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Business_ReorgColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Business_ReorgColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 6. Circuit1_List is the first of eleven Circuit columns, which sit at
            /// ordinals 6 to 16 in text order.
            /// </summary>
            public bool Circuit1_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit1_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit1_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 7: Circuit10_List sorts directly after Circuit1_List, ahead of
            /// Circuit2_List, so it is the eighth ? and not the seventeenth.
            /// </summary>
            public bool Circuit10_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit10_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit10_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 8, the ninth ?, again placed by text order ahead of Circuit2_List.
            /// </summary>
            public bool Circuit11_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit11_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit11_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 9: Circuit2_List is the tenth ?, after the two-digit circuits.
            /// </summary>
            public bool Circuit2_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit2_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit2_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 10, the eleventh ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool Circuit3_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit3_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit3_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 11, the twelfth ?. Check IsCircuit4_ListNull first.
            /// </summary>
            public bool Circuit4_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit4_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit4_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 12, the thirteenth ?. Check IsCircuit5_ListNull first.
            /// </summary>
            public bool Circuit5_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit5_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit5_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 13, the fourteenth ?. Check IsCircuit6_ListNull first.
            /// </summary>
            public bool Circuit6_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit6_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit6_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 14, the fifteenth ?. A DBNull cell throws StrongTypingException with the
            /// InvalidCastException inside.
            /// </summary>
            public bool Circuit7_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit7_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit7_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 15, the sixteenth ?. A DBNull cell throws StrongTypingException; test with
            /// IsNull on Circuit8_ListColumn.
            /// </summary>
            public bool Circuit8_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit8_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit8_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 16: Circuit9_List is the last of the Circuit columns, the seventeenth ?.
            /// </summary>
            public bool Circuit9_List {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Circuit9_ListColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Circuit9_ListColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 17, the eighteenth ? of the INSERT and the UPDATE. Throws
            /// StrongTypingException on DBNull.
            /// </summary>
            public bool COMMERCIAL_FRAUD {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.COMMERCIAL_FRAUDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.COMMERCIAL_FRAUDColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 18, the nineteenth ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool CONSUMER_BANKRUPTCY {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.CONSUMER_BANKRUPTCYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.CONSUMER_BANKRUPTCYColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 19, the twentieth ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool Court_Admin {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Court_AdminColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Court_AdminColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 20, the 21st ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool Ethics_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Ethics_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Ethics_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 21, the 22nd ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool Finan_Adv_Sub_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Finan_Adv_Sub_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Finan_Adv_Sub_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 22, the 23rd ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool FINANCE_BANKING {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.FINANCE_BANKINGColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.FINANCE_BANKINGColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 23, the 24th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool Gaming_Sub_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Gaming_Sub_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Gaming_Sub_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 24, the 25th ?, directly before ID in the column list.
            /// </summary>
            public bool HEALTH_CARE {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.HEALTH_CAREColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.HEALTH_CAREColumn] = value;
                }
            }
            
            /// <summary>
            /// There is no try here. On a detached new row whose ID is still DBNull, the cast
            /// throws InvalidCastException itself, not StrongTypingException. Ordinal 25, the 26th
            /// ? of the INSERT and the UPDATE.
            /// </summary>
            public string ID {
                get {
                    return ((string)(this[this.tableABI_COMMITTEES.IDColumn]));
                }
                set {
                    // After a change, ID keeps its Original value until AcceptChanges. The
                    // UPDATE's WHERE [ID] = ? binds that Original value, so the update finds the
                    // database row under its old key. Setting an ID that another row already holds
                    // throws ConstraintException once the row is in the table.
                    this[this.tableABI_COMMITTEES.IDColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 26, the 27th ?, the first column after ID.
            /// </summary>
            public bool Ins_Sub_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Ins_Sub_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Ins_Sub_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 27, the 28th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool INTERNATIONAL {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.INTERNATIONALColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.INTERNATIONALColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 28, the 29th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool INVESTMENT_BANKING {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.INVESTMENT_BANKINGColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.INVESTMENT_BANKINGColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 29, the 30th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool LAW_SCHOOL {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.LAW_SCHOOLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.LAW_SCHOOLColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 30, the 31st ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool LEGISLATION {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.LEGISLATIONColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.LEGISLATIONColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 31, the 32nd ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool MTC_TORTS {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.MTC_TORTSColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.MTC_TORTSColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 32, the 33rd ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool PROF_COMPENSATION {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.PROF_COMPENSATIONColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.PROF_COMPENSATIONColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 33, the 34th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool PUBLIC_COMPANIES {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.PUBLIC_COMPANIESColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.PUBLIC_COMPANIESColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 34, the 35th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool REAL_ESTATE {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.REAL_ESTATEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.REAL_ESTATEColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 35, the 36th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool Sm_Bus_Sub_Comm {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.Sm_Bus_Sub_CommColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.Sm_Bus_Sub_CommColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 36, the 37th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool TECHNOLOGY_CASES {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.TECHNOLOGY_CASESColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.TECHNOLOGY_CASESColumn] = value;
                }
            }
            
            /// <summary>
            /// The byte[] cast fails on DBNull in the same way and is rethrown as
            /// StrongTypingException. Ordinal 37, the 38th ? of the INSERT and the UPDATE.
            /// </summary>
            public byte[] TIME_STAMP {
                get {
                    try {
                        return ((byte[])(this[this.tableABI_COMMITTEES.TIME_STAMPColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.TIME_STAMPColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 38, the 39th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool UCC {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.UCCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.UCCColumn] = value;
                }
            }
            
            /// <summary>
            /// Ordinal 39, the 40th ?. Throws StrongTypingException on DBNull.
            /// </summary>
            public bool UTC {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.UTCColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.UTCColumn] = value;
                }
            }
            
            /// <summary>
            /// The last column, ordinal 40. Its ? is the 41st in the INSERT and the UPDATE, and the
            /// UPDATE's 42nd and final ? is Original_ID.
            /// </summary>
            public bool YOUNG_MEMBERS {
                get {
                    try {
                        return ((bool)(this[this.tableABI_COMMITTEES.YOUNG_MEMBERSColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableABI_COMMITTEES.YOUNG_MEMBERSColumn] = value;
                }
            }
            
            /// <summary>
            /// True when the cell holds DBNull, which is exactly when the getter throws. A new row
            /// starts as DBNull in every column, since InitClass gives none a default value.
            /// </summary>
            public bool IsAgr_Sub_CommNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Agr_Sub_CommColumn);
            }
            
            /// <summary>
            /// Writes DBNull through the indexer, so the change events fire and an attached
            /// Unchanged row turns Modified like any other edit. Afterwards IsAgr_Sub_CommNull is
            /// true and the getter throws.
            /// </summary>
            public void SetAgr_Sub_CommNull() {
                this[this.tableABI_COMMITTEES.Agr_Sub_CommColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// Guards the Alt_Dispute_Sub_Comm getter: true exactly when that getter would throw
            /// StrongTypingException.
            /// </summary>
            public bool IsAlt_Dispute_Sub_CommNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Alt_Dispute_Sub_CommColumn);
            }
            
            /// <summary>
            /// Puts DBNull into ordinal 1, which the bool setter can't do. The next UPDATE then
            /// sends DBNull for the second ?.
            /// </summary>
            public void SetAlt_Dispute_Sub_CommNull() {
                this[this.tableABI_COMMITTEES.Alt_Dispute_Sub_CommColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// Guards the ASSET_SALES getter; it reads the Proposed value during an edit, as the
            /// getter does.
            /// </summary>
            public bool IsASSET_SALESNull() {
                return this.IsNull(this.tableABI_COMMITTEES.ASSET_SALESColumn);
            }
            
            /// <summary>
            /// Puts DBNull into ordinal 2 through the indexer, raising the change events like any
            /// other write.
            /// </summary>
            public void SetASSET_SALESNull() {
                this[this.tableABI_COMMITTEES.ASSET_SALESColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when BANKRUPTCY_LIT holds DBNull, in which case its getter throws.
            /// </summary>
            public bool IsBANKRUPTCY_LITNull() {
                return this.IsNull(this.tableABI_COMMITTEES.BANKRUPTCY_LITColumn);
            }
            
            /// <summary>
            /// Clears BANKRUPTCY_LIT to DBNull; until AcceptChanges, the Original version still
            /// holds the earlier value.
            /// </summary>
            public void SetBANKRUPTCY_LITNull() {
                this[this.tableABI_COMMITTEES.BANKRUPTCY_LITColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when BANKRUPTCY_TAX holds DBNull, in which case its getter throws.
            /// </summary>
            public bool IsBANKRUPTCY_TAXNull() {
                return this.IsNull(this.tableABI_COMMITTEES.BANKRUPTCY_TAXColumn);
            }
            
            /// <summary>
            /// Puts DBNull into ordinal 4, the fifth ? of the next UPDATE.
            /// </summary>
            public void SetBANKRUPTCY_TAXNull() {
                this[this.tableABI_COMMITTEES.BANKRUPTCY_TAXColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Business_Reorg holds DBNull, in which case its getter throws.
            /// </summary>
            public bool IsBusiness_ReorgNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Business_ReorgColumn);
            }
            
            /// <summary>
            /// Puts DBNull into ordinal 5, the sixth ? of the next UPDATE.
            /// </summary>
            public void SetBusiness_ReorgNull() {
                this[this.tableABI_COMMITTEES.Business_ReorgColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit1_List holds DBNull, in which case its getter throws.
            /// </summary>
            public bool IsCircuit1_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit1_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into ordinal 6, the first of the Circuit columns.
            /// </summary>
            public void SetCircuit1_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit1_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit10_List, ordinal 7, holds DBNull.
            /// </summary>
            public bool IsCircuit10_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit10_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit10_List, at ordinal 7, not 16.
            /// </summary>
            public void SetCircuit10_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit10_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit11_List, ordinal 8, holds DBNull.
            /// </summary>
            public bool IsCircuit11_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit11_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit11_List at ordinal 8, the ninth ? of the next UPDATE.
            /// </summary>
            public void SetCircuit11_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit11_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit2_List, ordinal 9, holds DBNull.
            /// </summary>
            public bool IsCircuit2_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit2_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit2_List at ordinal 9, raising RowChanging and RowChanged
            /// outside an edit.
            /// </summary>
            public void SetCircuit2_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit2_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit3_List, ordinal 10, holds DBNull.
            /// </summary>
            public bool IsCircuit3_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit3_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit3_List at ordinal 10.
            /// </summary>
            public void SetCircuit3_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit3_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit4_List, ordinal 11, holds DBNull.
            /// </summary>
            public bool IsCircuit4_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit4_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit4_List at ordinal 11.
            /// </summary>
            public void SetCircuit4_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit4_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit5_List, ordinal 12, holds DBNull.
            /// </summary>
            public bool IsCircuit5_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit5_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit5_List at ordinal 12.
            /// </summary>
            public void SetCircuit5_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit5_ListColumn] = global::System.Convert.DBNull;
            }
            
            /// <summary>
            /// True when Circuit6_List, ordinal 13, holds DBNull, in which case its getter throws.
            /// </summary>
            public bool IsCircuit6_ListNull() {
                return this.IsNull(this.tableABI_COMMITTEES.Circuit6_ListColumn);
            }
            
            /// <summary>
            /// Puts DBNull into Circuit6_List at ordinal 13, the fourteenth ? of the next UPDATE.
            /// </summary>
            public void SetCircuit6_ListNull() {
                this[this.tableABI_COMMITTEES.Circuit6_ListColumn] = global::System.Convert.DBNull;
            }
        }
    }
}
#pragma warning restore 1591
