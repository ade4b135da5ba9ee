/*
 * Holds an in-memory, strongly typed DataSet named local_ds with four tables: LocalUser_tbl holds
 * per-person records, MaxDate holds a single timestamp, Comm_By_State is a third table, and
 * ABI_COMMITTEES holds a wide row of per-committee and per-circuit columns. The constructor runs
 * InitClass, which builds each table object and registers it in the DataSet's Tables collection,
 * and read-only properties then hand out those instances. Each nested table class keeps its
 * DataColumn objects in private fields and exposes them internally. Typed row classes read and
 * write cells through those column objects and cast the stored value, so a DBNull cell surfaces as
 * an exception on read. The change-event classes pair a typed row with the DataRowAction that was
 * applied to it.
 */
namespace ABI {


    public partial class local_ds : global::System.Data.DataSet {

        /// <summary>
        /// The table fields are assigned in InitClass, which runs from the constructor, and the
        /// public properties below return these same instances for the life of the DataSet.
        /// </summary>
        private LocalUser_tblDataTable tableLocalUser_tbl;

        private MaxDateDataTable tableMaxDate;

        private Comm_By_StateDataTable tableComm_By_State;

        private ABI_COMMITTEESDataTable tableABI_COMMITTEES;

        /// <summary>
        /// Every table property depends on this call; if a constructor skipped InitClass, all four
        /// properties would return null.
        /// </summary>
        public local_ds() {
            this.InitClass();
        }

        /// <summary>
        /// Browsable(false) keeps the tables out of designer property grids. The properties have no
        /// setter, so callers can fill or clear a table but cannot replace it.
        /// </summary>
        [global::System.ComponentModel.Browsable(false)]
        public LocalUser_tblDataTable LocalUser_tbl => this.tableLocalUser_tbl;

        [global::System.ComponentModel.Browsable(false)]
        public MaxDateDataTable MaxDate => this.tableMaxDate;

        [global::System.ComponentModel.Browsable(false)]
        public Comm_By_StateDataTable Comm_By_State => this.tableComm_By_State;

        [global::System.ComponentModel.Browsable(false)]
        public ABI_COMMITTEESDataTable ABI_COMMITTEES => this.tableABI_COMMITTEES;

        private void InitClass() {
            // DataSetName becomes the root element name when the DataSet is written to or read
            // from XML.
            this.DataSetName = "local_ds";
            // Tables added to this DataSet afterwards inherit this Locale unless they set their
            // own. Their string comparisons, sorting and filtering therefore follow en-US rules
            // whatever the machine's culture is.
            this.Locale = new global::System.Globalization.CultureInfo("en-US");
            // The firm list fills Comm_By_State with rows that hold only a label, and no UID.
            this.EnforceConstraints = false;
            // The order of the Add calls fixes the table indexes: Tables[0] is LocalUser_tbl, [1]
            // is MaxDate, [2] is Comm_By_State and [3] is ABI_COMMITTEES. Adding a table also sets
            // its DataSet to this instance.
            this.tableLocalUser_tbl = new LocalUser_tblDataTable();
            base.Tables.Add(this.tableLocalUser_tbl);
            this.tableMaxDate = new MaxDateDataTable();
            base.Tables.Add(this.tableMaxDate);
            this.tableComm_By_State = new Comm_By_StateDataTable();
            base.Tables.Add(this.tableComm_By_State);
            this.tableABI_COMMITTEES = new ABI_COMMITTEESDataTable();
            base.Tables.Add(this.tableABI_COMMITTEES);
        }

        /// <summary>
        /// These typed handler signatures let subscribers receive the row already cast to its
        /// generated row class instead of a plain DataRow.
        /// </summary>
        public delegate void LocalUser_tblRowChangeEventHandler(object sender, LocalUser_tblRowChangeEvent e);

        public delegate void Comm_By_StateRowChangeEventHandler(object sender, Comm_By_StateRowChangeEvent e);

        public delegate void ABI_COMMITTEESRowChangeEventHandler(object sender, ABI_COMMITTEESRowChangeEvent e);

        public partial class LocalUser_tblDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {

            /// <summary>
            /// There is one private column field for each LocalUser_tbl column. The table's
            /// InitClass, called from its constructor, fills these fields, and the internal
            /// accessors below expose them to the row class.
            /// </summary>
            private global::System.Data.DataColumn columnADDRESS_NUM_1;
            private global::System.Data.DataColumn columnADDRESS_NUM_2;
            private global::System.Data.DataColumn columnADDRESS_NUM_3;
            private global::System.Data.DataColumn columnBAR_CODE;
            private global::System.Data.DataColumn columnBILL_ADDRESS_NUM;
            private global::System.Data.DataColumn columnBIRTH_DATE;
            private global::System.Data.DataColumn columnBT_ID;
            private global::System.Data.DataColumn columnCATEGORY;
            private global::System.Data.DataColumn columnCHAPTER;
            private global::System.Data.DataColumn columnCITY;
            private global::System.Data.DataColumn columnCO_ID;
            private global::System.Data.DataColumn columnCO_MEMBER_TYPE;
            private global::System.Data.DataColumn columnCOMPANY;
            private global::System.Data.DataColumn columnCOMPANY_RECORD;
            private global::System.Data.DataColumn columnCONTACT_RANK;
            private global::System.Data.DataColumn columnCOUNTRY;
            private global::System.Data.DataColumn columnCOUNTY;
            private global::System.Data.DataColumn columnCRRT;
            private global::System.Data.DataColumn columnDATE_ADDED;
            private global::System.Data.DataColumn columnDESIGNATION;
            private global::System.Data.DataColumn columnDUP_MATCH_KEY;
            private global::System.Data.DataColumn columnEMAIL;
            private global::System.Data.DataColumn columnEXCLUDE_DIRECTORY;
            private global::System.Data.DataColumn columnEXCLUDE_MAIL;
            private global::System.Data.DataColumn columnFAX;
            private global::System.Data.DataColumn columnFIRST_NAME;
            private global::System.Data.DataColumn columnFUNCTIONAL_TITLE;
            private global::System.Data.DataColumn columnGENDER;
            private global::System.Data.DataColumn columnHOME_PHONE;
            private global::System.Data.DataColumn columnID;
            private global::System.Data.DataColumn columnINFORMAL;
            private global::System.Data.DataColumn columnINTENT_TO_EDIT;
            private global::System.Data.DataColumn columnJOIN_DATE;
            private global::System.Data.DataColumn columnLAST_NAME;
            private global::System.Data.DataColumn columnLAST_UPDATED;
            private global::System.Data.DataColumn columnMAIL_ADDRESS_NUM;
            private global::System.Data.DataColumn columnMAIL_CODE;
            private global::System.Data.DataColumn columnMAJOR_KEY;
            private global::System.Data.DataColumn columnMEMBER_RECORD;
            private global::System.Data.DataColumn columnMEMBER_STATUS;
            private global::System.Data.DataColumn columnMEMBER_STATUS_DATE;
            private global::System.Data.DataColumn columnMEMBER_TYPE;
            private global::System.Data.DataColumn columnMIDDLE_NAME;
            private global::System.Data.DataColumn columnMT_CHANGE_DATE;
            private global::System.Data.DataColumn columnORG_CODE;
            private global::System.Data.DataColumn columnPAID_THRU;
            private global::System.Data.DataColumn columnPREFIX;
            private global::System.Data.DataColumn columnPREVIOUS_MT;
            private global::System.Data.DataColumn columnSIC_CODE;
            private global::System.Data.DataColumn columnSOURCE_CODE;
            private global::System.Data.DataColumn columnSTATE_HOUSE;
            private global::System.Data.DataColumn columnSTATE_PROVINCE;
            private global::System.Data.DataColumn columnSTATE_SENATE;
            private global::System.Data.DataColumn columnSTATUS;
            private global::System.Data.DataColumn columnSUFFIX;
            private global::System.Data.DataColumn columnTIME_STAMP;
            private global::System.Data.DataColumn columnTITLE;
            private global::System.Data.DataColumn columnTOLL_FREE;
            private global::System.Data.DataColumn columnUPDATED_BY;
            private global::System.Data.DataColumn columnUS_CONGRESS;
            private global::System.Data.DataColumn columnWEBSITE;
            private global::System.Data.DataColumn columnWORK_PHONE;
            private global::System.Data.DataColumn columnZIP;

            /// <summary>
            /// The base constructor sets TableName to "LocalUser_tbl" before InitClass builds the
            /// columns, so the table can also be found by that name in local_ds.Tables.
            /// </summary>
            internal LocalUser_tblDataTable() : base("LocalUser_tbl") => this.InitClass();

            /// <summary>
            /// Count is Rows.Count, so it is 0 for a freshly created or cleared table.
            /// </summary>
            [global::System.ComponentModel.Browsable(false)]
            public int Count => this.Rows.Count;

            /// <summary>
            /// These accessors let typed row code index cells by DataColumn object rather than by
            /// column name. That avoids a name lookup on each access and keeps row properties tied
            /// to this table's own columns.
            /// </summary>
            internal global::System.Data.DataColumn ADDRESS_NUM_1Column => columnADDRESS_NUM_1;

            internal global::System.Data.DataColumn ADDRESS_NUM_2Column => columnADDRESS_NUM_2;

            internal global::System.Data.DataColumn ADDRESS_NUM_3Column => columnADDRESS_NUM_3;

            internal global::System.Data.DataColumn BAR_CODEColumn => columnBAR_CODE;

            internal global::System.Data.DataColumn BILL_ADDRESS_NUMColumn => columnBILL_ADDRESS_NUM;

            internal global::System.Data.DataColumn BIRTH_DATEColumn => columnBIRTH_DATE;

            internal global::System.Data.DataColumn BT_IDColumn => columnBT_ID;

            internal global::System.Data.DataColumn CATEGORYColumn => columnCATEGORY;

            internal global::System.Data.DataColumn CHAPTERColumn => columnCHAPTER;

            internal global::System.Data.DataColumn CITYColumn => columnCITY;

            internal global::System.Data.DataColumn CO_IDColumn => columnCO_ID;

            internal global::System.Data.DataColumn CO_MEMBER_TYPEColumn => columnCO_MEMBER_TYPE;

            internal global::System.Data.DataColumn COMPANYColumn => columnCOMPANY;

            internal global::System.Data.DataColumn COMPANY_RECORDColumn => columnCOMPANY_RECORD;

            internal global::System.Data.DataColumn CONTACT_RANKColumn => columnCONTACT_RANK;

            internal global::System.Data.DataColumn COUNTRYColumn => columnCOUNTRY;

            internal global::System.Data.DataColumn COUNTYColumn => columnCOUNTY;

            internal global::System.Data.DataColumn CRRTColumn => columnCRRT;

            internal global::System.Data.DataColumn DATE_ADDEDColumn => columnDATE_ADDED;

            internal global::System.Data.DataColumn DESIGNATIONColumn => columnDESIGNATION;

            internal global::System.Data.DataColumn DUP_MATCH_KEYColumn => columnDUP_MATCH_KEY;

            internal global::System.Data.DataColumn EMAILColumn => columnEMAIL;

            internal global::System.Data.DataColumn EXCLUDE_DIRECTORYColumn => columnEXCLUDE_DIRECTORY;

            internal global::System.Data.DataColumn EXCLUDE_MAILColumn => columnEXCLUDE_MAIL;
        }

        public partial class LocalUser_tblRow : global::System.Data.DataRow {

            /// <summary>
            /// The getter unboxes the cell with a plain cast. If the cell holds DBNull, the
            /// InvalidCastException reaches the caller unwrapped, unlike PAID_THRU below, which
            /// converts it.
            /// </summary>
            public string ID {
                get => (string)this[this.tableLocalUser_tbl.IDColumn];
                set => this[this.tableLocalUser_tbl.IDColumn] = value;
            }

            /// <summary>
            /// If the PAID_THRU cell is DBNull, the DateTime cast fails. The catch rethrows that
            /// failure as StrongTypingException, keeping the cast error as the inner exception. The
            /// setter accepts only a DateTime, so it cannot store DBNull in the cell.
            /// </summary>
            public System.DateTime PAID_THRU {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableLocalUser_tbl.PAID_THRUColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set => this[this.tableLocalUser_tbl.PAID_THRUColumn] = value;
            }
        }

        public partial class ABI_COMMITTEESDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {

            /// <summary>
            /// There is one column field per committee, circuit list or flag of ABI_COMMITTEES,
            /// plus ID and TIME_STAMP. Fields are reached only through the internal accessors that
            /// follow.
            /// </summary>
            private global::System.Data.DataColumn columnAgr_Sub_Comm;
            private global::System.Data.DataColumn columnAlt_Dispute_Sub_Comm;
            private global::System.Data.DataColumn columnASSET_SALES;
            private global::System.Data.DataColumn columnBANKRUPTCY_LIT;
            private global::System.Data.DataColumn columnBANKRUPTCY_TAX;
            private global::System.Data.DataColumn columnBusiness_Reorg;
            private global::System.Data.DataColumn columnCircuit1_List;
            private global::System.Data.DataColumn columnCircuit10_List;
            private global::System.Data.DataColumn columnCircuit11_List;
            private global::System.Data.DataColumn columnCircuit2_List;
            private global::System.Data.DataColumn columnCircuit3_List;
            private global::System.Data.DataColumn columnCircuit4_List;
            private global::System.Data.DataColumn columnCircuit5_List;
            private global::System.Data.DataColumn columnCircuit6_List;
            private global::System.Data.DataColumn columnCircuit7_List;
            private global::System.Data.DataColumn columnCircuit8_List;
            private global::System.Data.DataColumn columnCircuit9_List;
            private global::System.Data.DataColumn columnCOMMERCIAL_FRAUD;
            private global::System.Data.DataColumn columnCONSUMER_BANKRUPTCY;
            private global::System.Data.DataColumn columnCourt_Admin;
            private global::System.Data.DataColumn columnEthics_Comm;
            private global::System.Data.DataColumn columnFinan_Adv_Sub_Comm;
            private global::System.Data.DataColumn columnFINANCE_BANKING;
            private global::System.Data.DataColumn columnGaming_Sub_Comm;
            private global::System.Data.DataColumn columnHEALTH_CARE;
            private global::System.Data.DataColumn columnID;
            private global::System.Data.DataColumn columnIns_Sub_Comm;
            private global::System.Data.DataColumn columnINTERNATIONAL;
            private global::System.Data.DataColumn columnINVESTMENT_BANKING;
            private global::System.Data.DataColumn columnLAW_SCHOOL;
            private global::System.Data.DataColumn columnLEGISLATION;
            private global::System.Data.DataColumn columnMTC_TORTS;
            private global::System.Data.DataColumn columnPROF_COMPENSATION;
            private global::System.Data.DataColumn columnPUBLIC_COMPANIES;
            private global::System.Data.DataColumn columnREAL_ESTATE;
            private global::System.Data.DataColumn columnSm_Bus_Sub_Comm;
            private global::System.Data.DataColumn columnTECHNOLOGY_CASES;
            private global::System.Data.DataColumn columnTIME_STAMP;
            private global::System.Data.DataColumn columnUCC;
            private global::System.Data.DataColumn columnUTC;
            private global::System.Data.DataColumn columnYOUNG_MEMBERS;

            /// <summary>
            /// The base constructor names the table "ABI_COMMITTEES", then InitClass builds the
            /// columns held in the fields above.
            /// </summary>
            internal ABI_COMMITTEESDataTable() : base("ABI_COMMITTEES") => this.InitClass();

            /// <summary>
            /// Count mirrors Rows.Count, so a loop such as for (i = 0; i &lt; Count; i++) with
            /// this[i] visits each row.
            /// </summary>
            [global::System.ComponentModel.Browsable(false)]
            public int Count => this.Rows.Count;

            /// <summary>
            /// These internal accessors return the column objects for typed row properties. Each
            /// accessor returns the field of the same name and never creates a column itself.
            /// </summary>
            internal global::System.Data.DataColumn Agr_Sub_CommColumn => columnAgr_Sub_Comm;

            internal global::System.Data.DataColumn Alt_Dispute_Sub_CommColumn => columnAlt_Dispute_Sub_Comm;

            internal global::System.Data.DataColumn ASSET_SALESColumn => columnASSET_SALES;

            internal global::System.Data.DataColumn BANKRUPTCY_LITColumn => columnBANKRUPTCY_LIT;

            internal global::System.Data.DataColumn BANKRUPTCY_TAXColumn => columnBANKRUPTCY_TAX;

            internal global::System.Data.DataColumn Business_ReorgColumn => columnBusiness_Reorg;

            internal global::System.Data.DataColumn Circuit1_ListColumn => columnCircuit1_List;

            internal global::System.Data.DataColumn Circuit10_ListColumn => columnCircuit10_List;

            internal global::System.Data.DataColumn Circuit11_ListColumn => columnCircuit11_List;

            internal global::System.Data.DataColumn Circuit2_ListColumn => columnCircuit2_List;

            internal global::System.Data.DataColumn Circuit3_ListColumn => columnCircuit3_List;

            internal global::System.Data.DataColumn Circuit4_ListColumn => columnCircuit4_List;

            internal global::System.Data.DataColumn Circuit5_ListColumn => columnCircuit5_List;

            internal global::System.Data.DataColumn Circuit6_ListColumn => columnCircuit6_List;

            internal global::System.Data.DataColumn Circuit7_ListColumn => columnCircuit7_List;

            internal global::System.Data.DataColumn Circuit8_ListColumn => columnCircuit8_List;

            internal global::System.Data.DataColumn Circuit9_ListColumn => columnCircuit9_List;

            internal global::System.Data.DataColumn COMMERCIAL_FRAUDColumn => columnCOMMERCIAL_FRAUD;

            internal global::System.Data.DataColumn CONSUMER_BANKRUPTCYColumn => columnCONSUMER_BANKRUPTCY;

            internal global::System.Data.DataColumn Court_AdminColumn => columnCourt_Admin;

            internal global::System.Data.DataColumn Ethics_CommColumn => columnEthics_Comm;

            internal global::System.Data.DataColumn Finan_Adv_Sub_CommColumn => columnFinan_Adv_Sub_Comm;

            internal global::System.Data.DataColumn FINANCE_BANKINGColumn => columnFINANCE_BANKING;

            internal global::System.Data.DataColumn Gaming_Sub_CommColumn => columnGaming_Sub_Comm;

            internal global::System.Data.DataColumn HEALTH_CAREColumn => columnHEALTH_CARE;

            internal global::System.Data.DataColumn IDColumn => columnID;

            internal global::System.Data.DataColumn Ins_Sub_CommColumn => columnIns_Sub_Comm;

            internal global::System.Data.DataColumn INTERNATIONALColumn => columnINTERNATIONAL;

            internal global::System.Data.DataColumn INVESTMENT_BANKINGColumn => columnINVESTMENT_BANKING;

            internal global::System.Data.DataColumn LAW_SCHOOLColumn => columnLAW_SCHOOL;

            internal global::System.Data.DataColumn LEGISLATIONColumn => columnLEGISLATION;

            internal global::System.Data.DataColumn MTC_TORTSColumn => columnMTC_TORTS;

            internal global::System.Data.DataColumn PROF_COMPENSATIONColumn => columnPROF_COMPENSATION;

            internal global::System.Data.DataColumn PUBLIC_COMPANIESColumn => columnPUBLIC_COMPANIES;

            internal global::System.Data.DataColumn REAL_ESTATEColumn => columnREAL_ESTATE;

            internal global::System.Data.DataColumn Sm_Bus_Sub_CommColumn => columnSm_Bus_Sub_Comm;

            internal global::System.Data.DataColumn TECHNOLOGY_CASESColumn => columnTECHNOLOGY_CASES;

            internal global::System.Data.DataColumn TIME_STAMPColumn => columnTIME_STAMP;

            internal global::System.Data.DataColumn UCCColumn => columnUCC;

            internal global::System.Data.DataColumn UTCColumn => columnUTC;

            internal global::System.Data.DataColumn YOUNG_MEMBERSColumn => columnYOUNG_MEMBERS;

            /// <summary>
            /// Rows[index] throws IndexOutOfRangeException when index is negative or at least
            /// Count. The cast to ABI_COMMITTEESRow succeeds only for rows this table created as
            /// that type.
            /// </summary>
            public ABI_COMMITTEESRow this[int index] => (ABI_COMMITTEESRow)Rows[index];

            /// <summary>
            /// Each event uses the typed handler declared on local_ds, so subscribers receive an
            /// ABI_COMMITTEESRowChangeEvent rather than the base DataRowChangeEventArgs.
            /// </summary>
            public event ABI_COMMITTEESRowChangeEventHandler ABI_COMMITTEESRowChanged;

            public event ABI_COMMITTEESRowChangeEventHandler ABI_COMMITTEESRowChanging;

            public event ABI_COMMITTEESRowChangeEventHandler ABI_COMMITTEESRowDeleted;

            public event ABI_COMMITTEESRowChangeEventHandler ABI_COMMITTEESRowDeleting;

            /// <summary>
            /// The enumerator yields rows typed as object, so a foreach over the table must cast
            /// each item to ABI_COMMITTEESRow to reach typed members.
            /// </summary>
            public global::System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
        }

        /// <summary>
        ///The newest LAST_UPDATED of Comm_By_State, in one row.
        ///</summary>
        public partial class MaxDateDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {

            /// <summary>
            /// This is the only column MaxDate has, so every MaxDateRow carries exactly one value.
            /// </summary>
            private global::System.Data.DataColumn columnLAST_UPDATED;

            internal MaxDateDataTable() : base("MaxDate") {
                // The arguments are the column name, the DateTime data type, a null expression so
                // the value is stored rather than computed, and Element mapping so the value is
                // written as a child element in XML. AllowDBNull keeps its default, so a row may
                // hold DBNull here.
                this.columnLAST_UPDATED = new global::System.Data.DataColumn("LAST_UPDATED", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLAST_UPDATED);
            }

            /// <summary>
            /// Count is Rows.Count, which lets callers check for rows before using the indexer
            /// below.
            /// </summary>
            [global::System.ComponentModel.Browsable(false)]
            public int Count => this.Rows.Count;

            internal global::System.Data.DataColumn LAST_UPDATEDColumn => columnLAST_UPDATED;

            /// <summary>
            /// On an empty table, this[0] throws IndexOutOfRangeException, so check Count first.
            /// The cast holds because NewRowFromBuilder below creates every row as a MaxDateRow.
            /// </summary>
            public MaxDateRow this[int index] => (MaxDateRow)Rows[index];

            /// <summary>
            /// Items come back as object, so a foreach needs a cast to MaxDateRow to use
            /// LAST_UPDATED.
            /// </summary>
            public global::System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();

            /// <summary>
            /// DataTable.Clone and Copy call CreateInstance. Returning a MaxDateDataTable keeps
            /// copies typed, so the indexer's cast to MaxDateRow still succeeds on them.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() => new MaxDateDataTable();

            /// <summary>
            /// NewRow routes through this override, which is why rows created by the table are
            /// MaxDateRow instances with the typed LAST_UPDATED property.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) => new MaxDateRow(builder);

            /// <summary>
            /// DataTable uses this type when it builds arrays of its rows, for example the result
            /// of Select, so those arrays can be cast to MaxDateRow[].
            /// </summary>
            protected override global::System.Type GetRowType() => typeof(MaxDateRow);
        }

        public partial class MaxDateRow : global::System.Data.DataRow {

            /// <summary>
            /// This field caches the owning table as MaxDateDataTable so each property access can
            /// reach LAST_UPDATEDColumn without casting Table again.
            /// </summary>
            private MaxDateDataTable tableMaxDate;

            /// <summary>
            /// The cast succeeds because this constructor is reached through
            /// MaxDateDataTable.NewRowFromBuilder, whose builder belongs to a MaxDateDataTable.
            /// </summary>
            internal MaxDateRow(global::System.Data.DataRowBuilder rb) : base(rb) => this.tableMaxDate = (MaxDateDataTable)this.Table;

            /// <summary>
            /// A row made by NewRow starts with DBNull in LAST_UPDATED, because the column has no
            /// default value. Reading the property before assigning it therefore throws
            /// StrongTypingException. After assigning a DateTime, the getter returns that value.
            /// </summary>
            public System.DateTime LAST_UPDATED {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableMaxDate.LAST_UPDATEDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set => this[this.tableMaxDate.LAST_UPDATEDColumn] = value;
            }
        }

        /// <summary>
        /// The row and the action are fixed in the constructor and exposed only through getters, so
        /// a handler cannot repoint the event at another row.
        /// </summary>
        public class LocalUser_tblRowChangeEvent : global::System.EventArgs {

            private LocalUser_tblRow eventRow;

            private global::System.Data.DataRowAction eventAction;

            /// <summary>
            /// The action is one of the DataRowAction values, such as Add, Change or Delete, and
            /// tells a handler what just happened to the row.
            /// </summary>
            public LocalUser_tblRowChangeEvent(LocalUser_tblRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }

            public LocalUser_tblRow Row => this.eventRow;

            public global::System.Data.DataRowAction Action => this.eventAction;
        }

        /// <summary>
        /// This has the same shape as LocalUser_tblRowChangeEvent, but it carries a
        /// Comm_By_StateRow. It is the argument type of Comm_By_StateRowChangeEventHandler.
        /// </summary>
        public class Comm_By_StateRowChangeEvent : global::System.EventArgs {

            private Comm_By_StateRow eventRow;

            private global::System.Data.DataRowAction eventAction;

            /// <summary>
            /// Both values are stored as given; no check is made here, so a null row passed in is
            /// returned unchanged by Row.
            /// </summary>
            public Comm_By_StateRowChangeEvent(Comm_By_StateRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }

            public Comm_By_StateRow Row => this.eventRow;

            public global::System.Data.DataRowAction Action => this.eventAction;
        }

    }
}
