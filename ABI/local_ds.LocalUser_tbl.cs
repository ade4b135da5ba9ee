/*
 * Holds user records in a typed in-memory DataSet table of 63 columns, with ID as the non-null,
 * unique primary key, and gives each record as a typed row. InitClass builds the columns in a
 * fixed order and stores them in typed fields. InitVars re-reads those fields by column name,
 * which Clone needs so a copy's accessors point at the copy's own columns. Rows come from
 * NewRowFromBuilder, hold a reference to their table and read each value through the table's
 * column accessors. The OnRow* overrides pass each row change on to the typed events after the
 * base DataTable has run its own handlers.
 */
#pragma warning disable 1591

namespace ABI {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class local_ds : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class LocalUser_tblDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Column accessors like this one return the reference that InitClass or InitVars
            /// stored; the row properties index values through them rather than by column name.
            /// </summary>
            internal global::System.Data.DataColumn FAXColumn {
                get {
                    return this.columnFAX;
                }
            }
            
            internal global::System.Data.DataColumn FIRST_NAMEColumn {
                get {
                    return this.columnFIRST_NAME;
                }
            }
            
            internal global::System.Data.DataColumn FUNCTIONAL_TITLEColumn {
                get {
                    return this.columnFUNCTIONAL_TITLE;
                }
            }
            
            internal global::System.Data.DataColumn GENDERColumn {
                get {
                    return this.columnGENDER;
                }
            }
            
            internal global::System.Data.DataColumn HOME_PHONEColumn {
                get {
                    return this.columnHOME_PHONE;
                }
            }
            
            /// <summary>
            /// ID is the key column: InitClass gives it a primary-key unique constraint and forbids
            /// DBNull, and FindByID searches on it.
            /// </summary>
            internal global::System.Data.DataColumn IDColumn {
                get {
                    return this.columnID;
                }
            }
            
            internal global::System.Data.DataColumn INFORMALColumn {
                get {
                    return this.columnINFORMAL;
                }
            }
            
            internal global::System.Data.DataColumn INTENT_TO_EDITColumn {
                get {
                    return this.columnINTENT_TO_EDIT;
                }
            }
            
            /// <summary>
            /// Date columns such as this one are typed DateTime, so a row holds either a DateTime
            /// or DBNull and never a string.
            /// </summary>
            internal global::System.Data.DataColumn JOIN_DATEColumn {
                get {
                    return this.columnJOIN_DATE;
                }
            }
            
            internal global::System.Data.DataColumn LAST_NAMEColumn {
                get {
                    return this.columnLAST_NAME;
                }
            }
            
            internal global::System.Data.DataColumn LAST_UPDATEDColumn {
                get {
                    return this.columnLAST_UPDATED;
                }
            }
            
            internal global::System.Data.DataColumn MAIL_ADDRESS_NUMColumn {
                get {
                    return this.columnMAIL_ADDRESS_NUM;
                }
            }
            
            internal global::System.Data.DataColumn MAIL_CODEColumn {
                get {
                    return this.columnMAIL_CODE;
                }
            }
            
            internal global::System.Data.DataColumn MAJOR_KEYColumn {
                get {
                    return this.columnMAJOR_KEY;
                }
            }
            
            internal global::System.Data.DataColumn MEMBER_RECORDColumn {
                get {
                    return this.columnMEMBER_RECORD;
                }
            }
            
            internal global::System.Data.DataColumn MEMBER_STATUSColumn {
                get {
                    return this.columnMEMBER_STATUS;
                }
            }
            
            internal global::System.Data.DataColumn MEMBER_STATUS_DATEColumn {
                get {
                    return this.columnMEMBER_STATUS_DATE;
                }
            }
            
            internal global::System.Data.DataColumn MEMBER_TYPEColumn {
                get {
                    return this.columnMEMBER_TYPE;
                }
            }
            
            internal global::System.Data.DataColumn MIDDLE_NAMEColumn {
                get {
                    return this.columnMIDDLE_NAME;
                }
            }
            
            internal global::System.Data.DataColumn MT_CHANGE_DATEColumn {
                get {
                    return this.columnMT_CHANGE_DATE;
                }
            }
            
            internal global::System.Data.DataColumn ORG_CODEColumn {
                get {
                    return this.columnORG_CODE;
                }
            }
            
            internal global::System.Data.DataColumn PAID_THRUColumn {
                get {
                    return this.columnPAID_THRU;
                }
            }
            
            internal global::System.Data.DataColumn PREFIXColumn {
                get {
                    return this.columnPREFIX;
                }
            }
            
            internal global::System.Data.DataColumn PREVIOUS_MTColumn {
                get {
                    return this.columnPREVIOUS_MT;
                }
            }
            
            internal global::System.Data.DataColumn SIC_CODEColumn {
                get {
                    return this.columnSIC_CODE;
                }
            }
            
            internal global::System.Data.DataColumn SOURCE_CODEColumn {
                get {
                    return this.columnSOURCE_CODE;
                }
            }
            
            internal global::System.Data.DataColumn STATE_HOUSEColumn {
                get {
                    return this.columnSTATE_HOUSE;
                }
            }
            
            internal global::System.Data.DataColumn STATE_PROVINCEColumn {
                get {
                    return this.columnSTATE_PROVINCE;
                }
            }
            
            internal global::System.Data.DataColumn STATE_SENATEColumn {
                get {
                    return this.columnSTATE_SENATE;
                }
            }
            
            internal global::System.Data.DataColumn STATUSColumn {
                get {
                    return this.columnSTATUS;
                }
            }
            
            internal global::System.Data.DataColumn SUFFIXColumn {
                get {
                    return this.columnSUFFIX;
                }
            }
            
            /// <summary>
            /// TIME_STAMP is the only byte[] column; it holds an array reference rather than a
            /// scalar value.
            /// </summary>
            internal global::System.Data.DataColumn TIME_STAMPColumn {
                get {
                    return this.columnTIME_STAMP;
                }
            }
            
            internal global::System.Data.DataColumn TITLEColumn {
                get {
                    return this.columnTITLE;
                }
            }
            
            internal global::System.Data.DataColumn TOLL_FREEColumn {
                get {
                    return this.columnTOLL_FREE;
                }
            }
            
            internal global::System.Data.DataColumn UPDATED_BYColumn {
                get {
                    return this.columnUPDATED_BY;
                }
            }
            
            internal global::System.Data.DataColumn US_CONGRESSColumn {
                get {
                    return this.columnUS_CONGRESS;
                }
            }
            
            internal global::System.Data.DataColumn WEBSITEColumn {
                get {
                    return this.columnWEBSITE;
                }
            }
            
            internal global::System.Data.DataColumn WORK_PHONEColumn {
                get {
                    return this.columnWORK_PHONE;
                }
            }
            
            /// <summary>
            /// ZIP is the last column InitClass adds, so its value is the final entry of an
            /// ItemArray.
            /// </summary>
            internal global::System.Data.DataColumn ZIPColumn {
                get {
                    return this.columnZIP;
                }
            }
            
            /// <summary>
            /// The cast succeeds because NewRowFromBuilder makes every row of this table a
            /// LocalUser_tblRow; an index outside 0 to Rows.Count - 1 throws from the Rows
            /// collection.
            /// </summary>
            public LocalUser_tblRow this[int index] {
                get {
                    return ((LocalUser_tblRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// The four typed events are raised by the OnRowChanged, OnRowChanging, OnRowDeleted
            /// and OnRowDeleting overrides, each after the matching base handler.
            /// </summary>
            public event LocalUser_tblRowChangeEventHandler LocalUser_tblRowChanged;
            
            public event LocalUser_tblRowChangeEventHandler LocalUser_tblRowChanging;
            
            public event LocalUser_tblRowChangeEventHandler LocalUser_tblRowDeleted;
            
            public event LocalUser_tblRowChangeEventHandler LocalUser_tblRowDeleting;
            
            /// <summary>
            /// The row must have come from this table's NewRow or NewLocalUser_tblRow. Adding runs
            /// the ID constraints, so a row whose ID is DBNull throws NoNullAllowedException and a
            /// row whose ID already exists throws ConstraintException.
            /// </summary>
            public void AddLocalUser_tblRow(LocalUser_tblRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Builds a detached row and fills it by position, so the parameter order must match
            /// the column order in InitClass exactly: 63 values for 63 columns. For example, if a
            /// column were inserted in InitClass after BAR_CODE, BILL_ADDRESS_NUM's int would land
            /// in the new column and every later value would shift by one. That could fail
            /// conversion or store data under the wrong name. The int, bool and DateTime parameters
            /// are value types, so this overload cannot leave those columns DBNull.
            /// </summary>
            public LocalUser_tblRow AddLocalUser_tblRow(int ADDRESS_NUM_1, int ADDRESS_NUM_2, int ADDRESS_NUM_3, string BAR_CODE, int BILL_ADDRESS_NUM, System.DateTime BIRTH_DATE, string BT_ID, string CATEGORY, string CHAPTER, string CITY, string CO_ID, string CO_MEMBER_TYPE, string COMPANY, bool COMPANY_RECORD, int CONTACT_RANK, string COUNTRY, string COUNTY, string CRRT, System.DateTime DATE_ADDED, string DESIGNATION, string DUP_MATCH_KEY, string EMAIL, bool EXCLUDE_DIRECTORY, bool EXCLUDE_MAIL, string FAX, string FIRST_NAME, string FUNCTIONAL_TITLE, string GENDER, string HOME_PHONE, string ID, string INFORMAL, string INTENT_TO_EDIT, System.DateTime JOIN_DATE, string LAST_NAME, System.DateTime LAST_UPDATED, int MAIL_ADDRESS_NUM, string MAIL_CODE, string MAJOR_KEY, bool MEMBER_RECORD, string MEMBER_STATUS, System.DateTime MEMBER_STATUS_DATE, string MEMBER_TYPE, string MIDDLE_NAME, System.DateTime MT_CHANGE_DATE, string ORG_CODE, System.DateTime PAID_THRU, string PREFIX, string PREVIOUS_MT, string SIC_CODE, string SOURCE_CODE, string STATE_HOUSE, string STATE_PROVINCE, string STATE_SENATE, string STATUS, string SUFFIX, byte[] TIME_STAMP, string TITLE, string TOLL_FREE, string UPDATED_BY, string US_CONGRESS, string WEBSITE, string WORK_PHONE, string ZIP) {
                LocalUser_tblRow rowLocalUser_tblRow = ((LocalUser_tblRow)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        ADDRESS_NUM_1,
                        ADDRESS_NUM_2,
                        ADDRESS_NUM_3,
                        BAR_CODE,
                        BILL_ADDRESS_NUM,
                        BIRTH_DATE,
                        BT_ID,
                        CATEGORY,
                        CHAPTER,
                        CITY,
                        CO_ID,
                        CO_MEMBER_TYPE,
                        COMPANY,
                        COMPANY_RECORD,
                        CONTACT_RANK,
                        COUNTRY,
                        COUNTY,
                        CRRT,
                        DATE_ADDED,
                        DESIGNATION,
                        DUP_MATCH_KEY,
                        EMAIL,
                        EXCLUDE_DIRECTORY,
                        EXCLUDE_MAIL,
                        FAX,
                        FIRST_NAME,
                        FUNCTIONAL_TITLE,
                        GENDER,
                        HOME_PHONE,
                        ID,
                        INFORMAL,
                        INTENT_TO_EDIT,
                        JOIN_DATE,
                        LAST_NAME,
                        LAST_UPDATED,
                        MAIL_ADDRESS_NUM,
                        MAIL_CODE,
                        MAJOR_KEY,
                        MEMBER_RECORD,
                        MEMBER_STATUS,
                        MEMBER_STATUS_DATE,
                        MEMBER_TYPE,
                        MIDDLE_NAME,
                        MT_CHANGE_DATE,
                        ORG_CODE,
                        PAID_THRU,
                        PREFIX,
                        PREVIOUS_MT,
                        SIC_CODE,
                        SOURCE_CODE,
                        STATE_HOUSE,
                        STATE_PROVINCE,
                        STATE_SENATE,
                        STATUS,
                        SUFFIX,
                        TIME_STAMP,
                        TITLE,
                        TOLL_FREE,
                        UPDATED_BY,
                        US_CONGRESS,
                        WEBSITE,
                        WORK_PHONE,
                        ZIP};
                // Values are set while the row is still detached, so no key check runs until
                // Rows.Add. A value that cannot convert to its column's type makes the assignment
                // throw before anything is added.
                rowLocalUser_tblRow.ItemArray = columnValuesArray;
                // Adding is where the ID rules apply, so a duplicate or missing ID throws here and
                // the row is not added.
                this.Rows.Add(rowLocalUser_tblRow);
                return rowLocalUser_tblRow;
            }
            
            /// <summary>
            /// Rows.Find searches the primary key that InitClass set on ID, using the one-element
            /// array as the key. It returns null when no row has that ID.
            /// </summary>
            public LocalUser_tblRow FindByID(string ID) {
                return ((LocalUser_tblRow)(this.Rows.Find(new object[] {
                            ID})));
            }
            
            /// <summary>
            /// Yields the rows as plain objects. Rows marked Deleted stay in Rows until
            /// AcceptChanges, so they are included too, and reading their current values throws
            /// DeletedRowInaccessibleException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// base.Clone copies the schema into an instance made by CreateInstance. InitVars then
            /// looks the columns up by name in the copy, so the copy's typed accessors refer to its
            /// own columns.
            /// </summary>
            public override global::System.Data.DataTable Clone() {
                LocalUser_tblDataTable cln = ((LocalUser_tblDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// The base Clone and Copy call this to create the new table, so they produce this
            /// typed class instead of a plain DataTable, and the cast in Clone holds.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() {
                return new LocalUser_tblDataTable();
            }
            
            /// <summary>
            /// Reassigns every column field from Columns by name. The string indexer of
            /// DataColumnCollection returns null for an unknown name, so a column renamed in
            /// InitClass but not here leaves its field null, and every row property that uses it
            /// then fails.
            /// </summary>
            internal void InitVars() {
                this.columnADDRESS_NUM_1 = base.Columns["ADDRESS_NUM_1"];
                this.columnADDRESS_NUM_2 = base.Columns["ADDRESS_NUM_2"];
                this.columnADDRESS_NUM_3 = base.Columns["ADDRESS_NUM_3"];
                this.columnBAR_CODE = base.Columns["BAR_CODE"];
                this.columnBILL_ADDRESS_NUM = base.Columns["BILL_ADDRESS_NUM"];
                this.columnBIRTH_DATE = base.Columns["BIRTH_DATE"];
                this.columnBT_ID = base.Columns["BT_ID"];
                this.columnCATEGORY = base.Columns["CATEGORY"];
                this.columnCHAPTER = base.Columns["CHAPTER"];
                this.columnCITY = base.Columns["CITY"];
                this.columnCO_ID = base.Columns["CO_ID"];
                this.columnCO_MEMBER_TYPE = base.Columns["CO_MEMBER_TYPE"];
                this.columnCOMPANY = base.Columns["COMPANY"];
                this.columnCOMPANY_RECORD = base.Columns["COMPANY_RECORD"];
                this.columnCONTACT_RANK = base.Columns["CONTACT_RANK"];
                this.columnCOUNTRY = base.Columns["COUNTRY"];
                this.columnCOUNTY = base.Columns["COUNTY"];
                this.columnCRRT = base.Columns["CRRT"];
                this.columnDATE_ADDED = base.Columns["DATE_ADDED"];
                this.columnDESIGNATION = base.Columns["DESIGNATION"];
                this.columnDUP_MATCH_KEY = base.Columns["DUP_MATCH_KEY"];
                this.columnEMAIL = base.Columns["EMAIL"];
                this.columnEXCLUDE_DIRECTORY = base.Columns["EXCLUDE_DIRECTORY"];
                this.columnEXCLUDE_MAIL = base.Columns["EXCLUDE_MAIL"];
                this.columnFAX = base.Columns["FAX"];
                this.columnFIRST_NAME = base.Columns["FIRST_NAME"];
                this.columnFUNCTIONAL_TITLE = base.Columns["FUNCTIONAL_TITLE"];
                this.columnGENDER = base.Columns["GENDER"];
                this.columnHOME_PHONE = base.Columns["HOME_PHONE"];
                this.columnID = base.Columns["ID"];
                this.columnINFORMAL = base.Columns["INFORMAL"];
                this.columnINTENT_TO_EDIT = base.Columns["INTENT_TO_EDIT"];
                this.columnJOIN_DATE = base.Columns["JOIN_DATE"];
                this.columnLAST_NAME = base.Columns["LAST_NAME"];
                this.columnLAST_UPDATED = base.Columns["LAST_UPDATED"];
                this.columnMAIL_ADDRESS_NUM = base.Columns["MAIL_ADDRESS_NUM"];
                this.columnMAIL_CODE = base.Columns["MAIL_CODE"];
                this.columnMAJOR_KEY = base.Columns["MAJOR_KEY"];
                this.columnMEMBER_RECORD = base.Columns["MEMBER_RECORD"];
                this.columnMEMBER_STATUS = base.Columns["MEMBER_STATUS"];
                this.columnMEMBER_STATUS_DATE = base.Columns["MEMBER_STATUS_DATE"];
                this.columnMEMBER_TYPE = base.Columns["MEMBER_TYPE"];
                this.columnMIDDLE_NAME = base.Columns["MIDDLE_NAME"];
                this.columnMT_CHANGE_DATE = base.Columns["MT_CHANGE_DATE"];
                this.columnORG_CODE = base.Columns["ORG_CODE"];
                this.columnPAID_THRU = base.Columns["PAID_THRU"];
                this.columnPREFIX = base.Columns["PREFIX"];
                this.columnPREVIOUS_MT = base.Columns["PREVIOUS_MT"];
                this.columnSIC_CODE = base.Columns["SIC_CODE"];
                this.columnSOURCE_CODE = base.Columns["SOURCE_CODE"];
                this.columnSTATE_HOUSE = base.Columns["STATE_HOUSE"];
                this.columnSTATE_PROVINCE = base.Columns["STATE_PROVINCE"];
                this.columnSTATE_SENATE = base.Columns["STATE_SENATE"];
                this.columnSTATUS = base.Columns["STATUS"];
                this.columnSUFFIX = base.Columns["SUFFIX"];
                this.columnTIME_STAMP = base.Columns["TIME_STAMP"];
                this.columnTITLE = base.Columns["TITLE"];
                this.columnTOLL_FREE = base.Columns["TOLL_FREE"];
                this.columnUPDATED_BY = base.Columns["UPDATED_BY"];
                this.columnUS_CONGRESS = base.Columns["US_CONGRESS"];
                this.columnWEBSITE = base.Columns["WEBSITE"];
                this.columnWORK_PHONE = base.Columns["WORK_PHONE"];
                this.columnZIP = base.Columns["ZIP"];
            }
            
            /// <summary>
            /// Creates the 63 columns in the order that AddLocalUser_tblRow's ItemArray depends on,
            /// each mapped as an XML element when the data set is written as XML. The ID
            /// constraints are applied only after every column exists.
            /// </summary>
            private void InitClass() {
                this.columnADDRESS_NUM_1 = new global::System.Data.DataColumn("ADDRESS_NUM_1", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnADDRESS_NUM_1);
                this.columnADDRESS_NUM_2 = new global::System.Data.DataColumn("ADDRESS_NUM_2", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnADDRESS_NUM_2);
                this.columnADDRESS_NUM_3 = new global::System.Data.DataColumn("ADDRESS_NUM_3", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnADDRESS_NUM_3);
                this.columnBAR_CODE = new global::System.Data.DataColumn("BAR_CODE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnBAR_CODE);
                this.columnBILL_ADDRESS_NUM = new global::System.Data.DataColumn("BILL_ADDRESS_NUM", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnBILL_ADDRESS_NUM);
                this.columnBIRTH_DATE = new global::System.Data.DataColumn("BIRTH_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnBIRTH_DATE);
                this.columnBT_ID = new global::System.Data.DataColumn("BT_ID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnBT_ID);
                this.columnCATEGORY = new global::System.Data.DataColumn("CATEGORY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCATEGORY);
                this.columnCHAPTER = new global::System.Data.DataColumn("CHAPTER", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCHAPTER);
                this.columnCITY = new global::System.Data.DataColumn("CITY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCITY);
                this.columnCO_ID = new global::System.Data.DataColumn("CO_ID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCO_ID);
                this.columnCO_MEMBER_TYPE = new global::System.Data.DataColumn("CO_MEMBER_TYPE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCO_MEMBER_TYPE);
                this.columnCOMPANY = new global::System.Data.DataColumn("COMPANY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCOMPANY);
                this.columnCOMPANY_RECORD = new global::System.Data.DataColumn("COMPANY_RECORD", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCOMPANY_RECORD);
                this.columnCONTACT_RANK = new global::System.Data.DataColumn("CONTACT_RANK", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCONTACT_RANK);
                this.columnCOUNTRY = new global::System.Data.DataColumn("COUNTRY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCOUNTRY);
                this.columnCOUNTY = new global::System.Data.DataColumn("COUNTY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCOUNTY);
                this.columnCRRT = new global::System.Data.DataColumn("CRRT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCRRT);
                this.columnDATE_ADDED = new global::System.Data.DataColumn("DATE_ADDED", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDATE_ADDED);
                this.columnDESIGNATION = new global::System.Data.DataColumn("DESIGNATION", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDESIGNATION);
                this.columnDUP_MATCH_KEY = new global::System.Data.DataColumn("DUP_MATCH_KEY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDUP_MATCH_KEY);
                this.columnEMAIL = new global::System.Data.DataColumn("EMAIL", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEMAIL);
                this.columnEXCLUDE_DIRECTORY = new global::System.Data.DataColumn("EXCLUDE_DIRECTORY", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEXCLUDE_DIRECTORY);
                this.columnEXCLUDE_MAIL = new global::System.Data.DataColumn("EXCLUDE_MAIL", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEXCLUDE_MAIL);
                this.columnFAX = new global::System.Data.DataColumn("FAX", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFAX);
                this.columnFIRST_NAME = new global::System.Data.DataColumn("FIRST_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFIRST_NAME);
                this.columnFUNCTIONAL_TITLE = new global::System.Data.DataColumn("FUNCTIONAL_TITLE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFUNCTIONAL_TITLE);
                this.columnGENDER = new global::System.Data.DataColumn("GENDER", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGENDER);
                this.columnHOME_PHONE = new global::System.Data.DataColumn("HOME_PHONE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnHOME_PHONE);
                this.columnID = new global::System.Data.DataColumn("ID", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnID);
                this.columnINFORMAL = new global::System.Data.DataColumn("INFORMAL", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnINFORMAL);
                this.columnINTENT_TO_EDIT = new global::System.Data.DataColumn("INTENT_TO_EDIT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnINTENT_TO_EDIT);
                this.columnJOIN_DATE = new global::System.Data.DataColumn("JOIN_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnJOIN_DATE);
                this.columnLAST_NAME = new global::System.Data.DataColumn("LAST_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLAST_NAME);
                this.columnLAST_UPDATED = new global::System.Data.DataColumn("LAST_UPDATED", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLAST_UPDATED);
                this.columnMAIL_ADDRESS_NUM = new global::System.Data.DataColumn("MAIL_ADDRESS_NUM", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMAIL_ADDRESS_NUM);
                this.columnMAIL_CODE = new global::System.Data.DataColumn("MAIL_CODE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMAIL_CODE);
                this.columnMAJOR_KEY = new global::System.Data.DataColumn("MAJOR_KEY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMAJOR_KEY);
                this.columnMEMBER_RECORD = new global::System.Data.DataColumn("MEMBER_RECORD", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMEMBER_RECORD);
                this.columnMEMBER_STATUS = new global::System.Data.DataColumn("MEMBER_STATUS", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMEMBER_STATUS);
                this.columnMEMBER_STATUS_DATE = new global::System.Data.DataColumn("MEMBER_STATUS_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMEMBER_STATUS_DATE);
                this.columnMEMBER_TYPE = new global::System.Data.DataColumn("MEMBER_TYPE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMEMBER_TYPE);
                this.columnMIDDLE_NAME = new global::System.Data.DataColumn("MIDDLE_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMIDDLE_NAME);
                this.columnMT_CHANGE_DATE = new global::System.Data.DataColumn("MT_CHANGE_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMT_CHANGE_DATE);
                this.columnORG_CODE = new global::System.Data.DataColumn("ORG_CODE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnORG_CODE);
                this.columnPAID_THRU = new global::System.Data.DataColumn("PAID_THRU", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPAID_THRU);
                this.columnPREFIX = new global::System.Data.DataColumn("PREFIX", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPREFIX);
                this.columnPREVIOUS_MT = new global::System.Data.DataColumn("PREVIOUS_MT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPREVIOUS_MT);
                this.columnSIC_CODE = new global::System.Data.DataColumn("SIC_CODE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSIC_CODE);
                this.columnSOURCE_CODE = new global::System.Data.DataColumn("SOURCE_CODE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSOURCE_CODE);
                this.columnSTATE_HOUSE = new global::System.Data.DataColumn("STATE_HOUSE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSTATE_HOUSE);
                this.columnSTATE_PROVINCE = new global::System.Data.DataColumn("STATE_PROVINCE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSTATE_PROVINCE);
                this.columnSTATE_SENATE = new global::System.Data.DataColumn("STATE_SENATE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSTATE_SENATE);
                this.columnSTATUS = new global::System.Data.DataColumn("STATUS", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSTATUS);
                this.columnSUFFIX = new global::System.Data.DataColumn("SUFFIX", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSUFFIX);
                this.columnTIME_STAMP = new global::System.Data.DataColumn("TIME_STAMP", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTIME_STAMP);
                this.columnTITLE = new global::System.Data.DataColumn("TITLE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTITLE);
                this.columnTOLL_FREE = new global::System.Data.DataColumn("TOLL_FREE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTOLL_FREE);
                this.columnUPDATED_BY = new global::System.Data.DataColumn("UPDATED_BY", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnUPDATED_BY);
                this.columnUS_CONGRESS = new global::System.Data.DataColumn("US_CONGRESS", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnUS_CONGRESS);
                this.columnWEBSITE = new global::System.Data.DataColumn("WEBSITE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnWEBSITE);
                this.columnWORK_PHONE = new global::System.Data.DataColumn("WORK_PHONE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnWORK_PHONE);
                this.columnZIP = new global::System.Data.DataColumn("ZIP", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnZIP);
                // The true argument makes this constraint the table's primary key, which Rows.Find
                // in FindByID needs, and it rejects a second row with an existing ID.
                this.Constraints.Add(new global::System.Data.UniqueConstraint("Constraint1", new global::System.Data.DataColumn[] {
                                this.columnID}, true));
                // An ID of DBNull is refused when a row is added or edited.
                this.columnID.AllowDBNull = false;
                // ID already has the single-column unique constraint added just above, so this
                // flag matches that constraint and does not add a second one.
                this.columnID.Unique = true;
            }
            
            /// <summary>
            /// Returns a detached row filled with column defaults; ID must be set before the row is
            /// passed to AddLocalUser_tblRow, or the add fails on the non-null rule.
            /// </summary>
            public LocalUser_tblRow NewLocalUser_tblRow() {
                return ((LocalUser_tblRow)(this.NewRow()));
            }
            
            /// <summary>
            /// DataTable.NewRow calls this hook, so every row created for this table is a
            /// LocalUser_tblRow; the casts in the indexer, the Add overload, FindByID and the event
            /// overrides rely on it.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new LocalUser_tblRow(builder);
            }
            
            /// <summary>
            /// Tells the base DataTable which row type to use when it creates row arrays, so those
            /// arrays can hold LocalUser_tblRow elements.
            /// </summary>
            protected override global::System.Type GetRowType() {
                return typeof(LocalUser_tblRow);
            }
            
            /// <summary>
            /// The base call comes first, so plain RowChanged subscribers hear about the change
            /// before typed ones. The null check skips building the event object when nobody has
            /// subscribed, and e.Action, such as Add, Change or Commit, is passed on unchanged.
            /// </summary>
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.LocalUser_tblRowChanged != null)) {
                    this.LocalUser_tblRowChanged(this, new LocalUser_tblRowChangeEvent(((LocalUser_tblRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Runs before the change takes effect; an exception thrown by a typed handler
            /// propagates to the code that made the change.
            /// </summary>
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.LocalUser_tblRowChanging != null)) {
                    this.LocalUser_tblRowChanging(this, new LocalUser_tblRowChangeEvent(((LocalUser_tblRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Raised after the delete, so the row's current values can no longer be read from a
            /// handler; only its Original version may still be readable.
            /// </summary>
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.LocalUser_tblRowDeleted != null)) {
                    this.LocalUser_tblRowDeleted(this, new LocalUser_tblRowChangeEvent(((LocalUser_tblRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Raised before the row is deleted, while a handler can still read its current values.
            /// </summary>
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.LocalUser_tblRowDeleting != null)) {
                    this.LocalUser_tblRowDeleting(this, new LocalUser_tblRowChangeEvent(((LocalUser_tblRow)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Rows.Remove detaches the row completely, unlike DataRow.Delete, which only marks it
            /// Deleted; a removed row leaves no Deleted entry for GetEnumerator or later change
            /// tracking to see.
            /// </summary>
            public void RemoveLocalUser_tblRow(LocalUser_tblRow row) {
                this.Rows.Remove(row);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        public partial class LocalUser_tblRow : global::System.Data.DataRow {
            
            /// <summary>
            /// The owning table, captured once when the row is built; every property uses it to
            /// reach its column accessor.
            /// </summary>
            private LocalUser_tblDataTable tableLocalUser_tbl;
            
            /// <summary>
            /// Rows are created only through NewRowFromBuilder, since the builder comes from the
            /// owning table.
            /// </summary>
            internal LocalUser_tblRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The cast holds because only LocalUser_tblDataTable.NewRowFromBuilder calls this
                // constructor, so Table is always that type here.
                this.tableLocalUser_tbl = ((LocalUser_tblDataTable)(this.Table));
            }
            
            /// <summary>
            /// The getter unboxes the stored object to int. If the column holds DBNull, for example
            /// in a fresh row from NewLocalUser_tblRow where nothing was set, the cast throws
            /// InvalidCastException, which is wrapped in a StrongTypingException that keeps it as
            /// the inner exception.
            /// </summary>
            public int ADDRESS_NUM_1 {
                get {
                    try {
                        return ((int)(this[this.tableLocalUser_tbl.ADDRESS_NUM_1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                // Writes through the row indexer; on a row in the table and outside BeginEdit,
                // this raises RowChanging and RowChanged, and so the typed events, with the Change
                // action.
                set {
                    this[this.tableLocalUser_tbl.ADDRESS_NUM_1Column] = value;
                }
            }
            
            /// <summary>
            /// Follows the same pattern as ADDRESS_NUM_1: reading DBNull throws
            /// StrongTypingException, and writing goes through the row indexer.
            /// </summary>
            public int ADDRESS_NUM_2 {
                get {
                    try {
                        return ((int)(this[this.tableLocalUser_tbl.ADDRESS_NUM_2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set {
                    this[this.tableLocalUser_tbl.ADDRESS_NUM_2Column] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
