using System;

namespace ABI {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Diagnostics.DebuggerStepThroughAttribute()]
    public partial class local_ds : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public partial class ABI_COMMITTEESRow : global::System.Data.DataRow {
            #region IsNull, SetNull methods
            public bool IsCircuit7_ListNull() => IsNull(tableABI_COMMITTEES.Circuit7_ListColumn);

            public void SetCircuit7_ListNull() => this[tableABI_COMMITTEES.Circuit7_ListColumn] = System.Convert.DBNull;

            public bool IsCircuit8_ListNull() => IsNull(tableABI_COMMITTEES.Circuit8_ListColumn);

            public void SetCircuit8_ListNull() => this[tableABI_COMMITTEES.Circuit8_ListColumn] = System.Convert.DBNull;

            public bool IsCircuit9_ListNull() => IsNull(tableABI_COMMITTEES.Circuit9_ListColumn);

            public void SetCircuit9_ListNull() => this[tableABI_COMMITTEES.Circuit9_ListColumn] = System.Convert.DBNull;

            public bool IsCOMMERCIAL_FRAUDNull() => IsNull(tableABI_COMMITTEES.COMMERCIAL_FRAUDColumn);

            public void SetCOMMERCIAL_FRAUDNull() => this[tableABI_COMMITTEES.COMMERCIAL_FRAUDColumn] = System.Convert.DBNull;

            public bool IsCONSUMER_BANKRUPTCYNull() => IsNull(tableABI_COMMITTEES.CONSUMER_BANKRUPTCYColumn);

            public void SetCONSUMER_BANKRUPTCYNull() => this[tableABI_COMMITTEES.CONSUMER_BANKRUPTCYColumn] = System.Convert.DBNull;

            public bool IsCourt_AdminNull() => IsNull(tableABI_COMMITTEES.Court_AdminColumn);

            public void SetCourt_AdminNull() => this[tableABI_COMMITTEES.Court_AdminColumn] = System.Convert.DBNull;

            public bool IsEthics_CommNull() => IsNull(tableABI_COMMITTEES.Ethics_CommColumn);

            public void SetEthics_CommNull() => this[tableABI_COMMITTEES.Ethics_CommColumn] = System.Convert.DBNull;

            public bool IsFinan_Adv_Sub_CommNull() => IsNull(tableABI_COMMITTEES.Finan_Adv_Sub_CommColumn);

            public void SetFinan_Adv_Sub_CommNull() => this[tableABI_COMMITTEES.Finan_Adv_Sub_CommColumn] = System.Convert.DBNull;

            public bool IsFINANCE_BANKINGNull() => IsNull(tableABI_COMMITTEES.FINANCE_BANKINGColumn);

            public void SetFINANCE_BANKINGNull() => this[tableABI_COMMITTEES.FINANCE_BANKINGColumn] = System.Convert.DBNull;

            public bool IsGaming_Sub_CommNull() => IsNull(tableABI_COMMITTEES.Gaming_Sub_CommColumn);

            public void SetGaming_Sub_CommNull() => this[tableABI_COMMITTEES.Gaming_Sub_CommColumn] = System.Convert.DBNull;

            public bool IsHEALTH_CARENull() => IsNull(tableABI_COMMITTEES.HEALTH_CAREColumn);

            public void SetHEALTH_CARENull() => this[tableABI_COMMITTEES.HEALTH_CAREColumn] = System.Convert.DBNull;

            public bool IsIns_Sub_CommNull() => IsNull(tableABI_COMMITTEES.Ins_Sub_CommColumn);

            public void SetIns_Sub_CommNull() => this[tableABI_COMMITTEES.Ins_Sub_CommColumn] = System.Convert.DBNull;

            public bool IsINTERNATIONALNull() => IsNull(tableABI_COMMITTEES.INTERNATIONALColumn);

            public void SetINTERNATIONALNull() => this[tableABI_COMMITTEES.INTERNATIONALColumn] = System.Convert.DBNull;

            public bool IsINVESTMENT_BANKINGNull() => IsNull(tableABI_COMMITTEES.INVESTMENT_BANKINGColumn);

            public void SetINVESTMENT_BANKINGNull() => this[tableABI_COMMITTEES.INVESTMENT_BANKINGColumn] = System.Convert.DBNull;

            public bool IsLAW_SCHOOLNull() => IsNull(tableABI_COMMITTEES.LAW_SCHOOLColumn);

            public void SetLAW_SCHOOLNull() => this[tableABI_COMMITTEES.LAW_SCHOOLColumn] = System.Convert.DBNull;

            public bool IsLEGISLATIONNull() => IsNull(tableABI_COMMITTEES.LEGISLATIONColumn);

            public void SetLEGISLATIONNull() => this[tableABI_COMMITTEES.LEGISLATIONColumn] = System.Convert.DBNull;

            public bool IsMTC_TORTSNull() => IsNull(tableABI_COMMITTEES.MTC_TORTSColumn);

            public void SetMTC_TORTSNull() => this[tableABI_COMMITTEES.MTC_TORTSColumn] = System.Convert.DBNull;

            public bool IsPROF_COMPENSATIONNull() => IsNull(tableABI_COMMITTEES.PROF_COMPENSATIONColumn);

            public void SetPROF_COMPENSATIONNull() => this[tableABI_COMMITTEES.PROF_COMPENSATIONColumn] = System.Convert.DBNull;

            public bool IsPUBLIC_COMPANIESNull() => IsNull(tableABI_COMMITTEES.PUBLIC_COMPANIESColumn);

            public void SetPUBLIC_COMPANIESNull() => this[tableABI_COMMITTEES.PUBLIC_COMPANIESColumn] = System.Convert.DBNull;

            public bool IsREAL_ESTATENull() => IsNull(tableABI_COMMITTEES.REAL_ESTATEColumn);

            public void SetREAL_ESTATENull() => this[tableABI_COMMITTEES.REAL_ESTATEColumn] = System.Convert.DBNull;

            public bool IsSm_Bus_Sub_CommNull() => IsNull(tableABI_COMMITTEES.Sm_Bus_Sub_CommColumn);

            public void SetSm_Bus_Sub_CommNull() => this[tableABI_COMMITTEES.Sm_Bus_Sub_CommColumn] = System.Convert.DBNull;

            public bool IsTECHNOLOGY_CASESNull() => IsNull(tableABI_COMMITTEES.TECHNOLOGY_CASESColumn);

            public void SetTECHNOLOGY_CASESNull() => this[tableABI_COMMITTEES.TECHNOLOGY_CASESColumn] = System.Convert.DBNull;

            public bool IsTIME_STAMPNull() => IsNull(tableABI_COMMITTEES.TIME_STAMPColumn);

            public void SetTIME_STAMPNull() => this[tableABI_COMMITTEES.TIME_STAMPColumn] = System.Convert.DBNull;

            public bool IsUCCNull() => IsNull(tableABI_COMMITTEES.UCCColumn);

            public void SetUCCNull() => this[tableABI_COMMITTEES.UCCColumn] = System.Convert.DBNull;

            public bool IsUTCNull() => IsNull(tableABI_COMMITTEES.UTCColumn);

            public void SetUTCNull() => this[tableABI_COMMITTEES.UTCColumn] = System.Convert.DBNull;

            public bool IsYOUNG_MEMBERSNull() => IsNull(tableABI_COMMITTEES.YOUNG_MEMBERSColumn);

            public void SetYOUNG_MEMBERSNull() => this[tableABI_COMMITTEES.YOUNG_MEMBERSColumn] = System.Convert.DBNull;
            #endregion
        }

        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public class ABI_COMMITTEESRowChangeEvent : global::System.EventArgs {
            #region Fields

            private ABI_COMMITTEESRow eventRow;

            private global::System.Data.DataRowAction eventAction;
            #endregion
            public ABI_COMMITTEESRowChangeEvent(ABI_COMMITTEESRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }

            public ABI_COMMITTEESRow Row => this.eventRow;

            public global::System.Data.DataRowAction Action => this.eventAction;
        }

        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public partial class Comm_By_StateDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            private global::System.Data.DataColumn columnADDRESS_1;
            private global::System.Data.DataColumn columnADDRESS_2;
            private global::System.Data.DataColumn columnAREA1;
            private global::System.Data.DataColumn columnAREA2;
            private global::System.Data.DataColumn columnAREA3;
            private global::System.Data.DataColumn columnAREA4;
            private global::System.Data.DataColumn columnBARST1;
            private global::System.Data.DataColumn columnBARST2;
            private global::System.Data.DataColumn columnBARST3;
            private global::System.Data.DataColumn columnBARST4;
            private global::System.Data.DataColumn columnBARYR1;
            private global::System.Data.DataColumn columnBARYR2;
            private global::System.Data.DataColumn columnBARYR3;
            private global::System.Data.DataColumn columnBARYR4;
            private global::System.Data.DataColumn columnBUSINESS;
            private global::System.Data.DataColumn columnCITY;
            private global::System.Data.DataColumn columnCITY_ST;
            private global::System.Data.DataColumn columnCOMPANY;
            private global::System.Data.DataColumn columnCONSUMER;
            private global::System.Data.DataColumn columnCOUNTRY;
            private global::System.Data.DataColumn columnCREDITOR;
            private global::System.Data.DataColumn columnDEBTOR;
            private global::System.Data.DataColumn columnDEGREE_1;
            private global::System.Data.DataColumn columnDEGREE_2;
            private global::System.Data.DataColumn columnDESCRIPTION;
            private global::System.Data.DataColumn columnEMAIL;
            private global::System.Data.DataColumn columnFAX;
            private global::System.Data.DataColumn columnFIRST_NAME;
            private global::System.Data.DataColumn columnFULL_ADDRESS;
            private global::System.Data.DataColumn columnFULL_NAME;
            private global::System.Data.DataColumn columnGRADYEAR_1;
            private global::System.Data.DataColumn columnGRADYEAR_2;
            private global::System.Data.DataColumn columnGROUP_PROFESSION;
            private global::System.Data.DataColumn columnID;
            private global::System.Data.DataColumn columnJOIN_DATE;
            private global::System.Data.DataColumn columnLAST_FIRST;
            private global::System.Data.DataColumn columnLAST_NAME;
            private global::System.Data.DataColumn columnLAST_UPDATED;
            private global::System.Data.DataColumn columnLOCAL_OFF;
            private global::System.Data.DataColumn columnMain_City;
            private global::System.Data.DataColumn columnMain_Rec;
            private global::System.Data.DataColumn columnMain_State;
            private global::System.Data.DataColumn columnMEMBER_TYPE;
            private global::System.Data.DataColumn columnMIDDLE_NAME;
            private global::System.Data.DataColumn columnPAID_THRU;
            private global::System.Data.DataColumn columnPREFIX;
            private global::System.Data.DataColumn columnPROFESSION;
            private global::System.Data.DataColumn columnSCHOOL_1;
            private global::System.Data.DataColumn columnSCHOOL_2;
            private global::System.Data.DataColumn columnSPECIALTY;
            private global::System.Data.DataColumn columnSPON1;
            private global::System.Data.DataColumn columnSPON2;
            private global::System.Data.DataColumn columnSPON3;
            private global::System.Data.DataColumn columnSPON4;
            private global::System.Data.DataColumn columnSTATE_PROVINCE;
            private global::System.Data.DataColumn columnSTATUS;
            private global::System.Data.DataColumn columnSUFFIX;
            private global::System.Data.DataColumn columnTITLE;
            private global::System.Data.DataColumn columnTOTAL_FIRM;
            private global::System.Data.DataColumn columnUID;
            private global::System.Data.DataColumn columnWEB_SITE;
            private global::System.Data.DataColumn columnWORK_PHONE;
            private global::System.Data.DataColumn columnYEAR1;
            private global::System.Data.DataColumn columnYEAR2;
            private global::System.Data.DataColumn columnYEAR3;
            private global::System.Data.DataColumn columnYEAR4;
            private global::System.Data.DataColumn columnYRCPA;
            private global::System.Data.DataColumn columnYRS_PRACT;
            private global::System.Data.DataColumn columnZIP;

            internal Comm_By_StateDataTable() : base("Comm_By_State") => this.InitClass();

            internal Comm_By_StateDataTable(global::System.Data.DataTable table) : base(table.TableName) {
                if(table.CaseSensitive != table.DataSet.CaseSensitive) {
                    this.CaseSensitive = table.CaseSensitive;
                }
                if(table.Locale.ToString() != table.DataSet.Locale.ToString()) {
                    this.Locale = table.Locale;
                }
                if(table.Namespace != table.DataSet.Namespace) {
                    this.Namespace = table.Namespace;
                }
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
                this.DisplayExpression = table.DisplayExpression;
            }

            [global::System.ComponentModel.Browsable(false)]
            public int Count => this.Rows.Count;

            internal global::System.Data.DataColumn ADDRESS_1Column => columnADDRESS_1;

            internal global::System.Data.DataColumn ADDRESS_2Column => columnADDRESS_2;

            internal global::System.Data.DataColumn AREA1Column => columnAREA1;

            internal global::System.Data.DataColumn AREA2Column => columnAREA2;

            internal global::System.Data.DataColumn AREA3Column => columnAREA3;

            internal global::System.Data.DataColumn AREA4Column => columnAREA4;

            internal global::System.Data.DataColumn BARST1Column => columnBARST1;

            internal global::System.Data.DataColumn BARST2Column => columnBARST2;

            internal global::System.Data.DataColumn BARST3Column => columnBARST3;

            internal global::System.Data.DataColumn BARST4Column => columnBARST4;

            internal global::System.Data.DataColumn BARYR1Column => columnBARYR1;

            internal global::System.Data.DataColumn BARYR2Column => columnBARYR2;

            internal global::System.Data.DataColumn BARYR3Column => columnBARYR3;

            internal global::System.Data.DataColumn BARYR4Column => columnBARYR4;

            internal global::System.Data.DataColumn BUSINESSColumn => columnBUSINESS;

            internal global::System.Data.DataColumn CITYColumn => columnCITY;

            internal global::System.Data.DataColumn CITY_STColumn => columnCITY_ST;

            internal global::System.Data.DataColumn COMPANYColumn => columnCOMPANY;

            internal global::System.Data.DataColumn CONSUMERColumn => columnCONSUMER;

            internal global::System.Data.DataColumn COUNTRYColumn => columnCOUNTRY;

            internal global::System.Data.DataColumn CREDITORColumn => columnCREDITOR;

            internal global::System.Data.DataColumn DEBTORColumn => columnDEBTOR;

            internal global::System.Data.DataColumn DEGREE_1Column => columnDEGREE_1;

            internal global::System.Data.DataColumn DEGREE_2Column => columnDEGREE_2;

            internal global::System.Data.DataColumn DESCRIPTIONColumn => columnDESCRIPTION;

            internal global::System.Data.DataColumn EMAILColumn => columnEMAIL;

            internal global::System.Data.DataColumn FAXColumn => columnFAX;

            internal global::System.Data.DataColumn FIRST_NAMEColumn => columnFIRST_NAME;

            internal global::System.Data.DataColumn FULL_ADDRESSColumn => columnFULL_ADDRESS;

            internal global::System.Data.DataColumn FULL_NAMEColumn => columnFULL_NAME;

            internal global::System.Data.DataColumn GRADYEAR_1Column => columnGRADYEAR_1;

            internal global::System.Data.DataColumn GRADYEAR_2Column => columnGRADYEAR_2;

            internal global::System.Data.DataColumn GROUP_PROFESSIONColumn => columnGROUP_PROFESSION;

            internal global::System.Data.DataColumn IDColumn => columnID;

            internal global::System.Data.DataColumn JOIN_DATEColumn => columnJOIN_DATE;

            internal global::System.Data.DataColumn LAST_FIRSTColumn => columnLAST_FIRST;

            internal global::System.Data.DataColumn LAST_NAMEColumn => columnLAST_NAME;

            internal global::System.Data.DataColumn LAST_UPDATEDColumn => columnLAST_UPDATED;

            internal global::System.Data.DataColumn LOCAL_OFFColumn => columnLOCAL_OFF;

            internal global::System.Data.DataColumn Main_CityColumn => columnMain_City;

            internal global::System.Data.DataColumn Main_RecColumn => columnMain_Rec;

            internal global::System.Data.DataColumn Main_StateColumn => columnMain_State;

            internal global::System.Data.DataColumn MEMBER_TYPEColumn => columnMEMBER_TYPE;

            internal global::System.Data.DataColumn MIDDLE_NAMEColumn => columnMIDDLE_NAME;

            internal global::System.Data.DataColumn PAID_THRUColumn => columnPAID_THRU;

            internal global::System.Data.DataColumn PREFIXColumn => columnPREFIX;

            internal global::System.Data.DataColumn PROFESSIONColumn => columnPROFESSION;

            internal global::System.Data.DataColumn SCHOOL_1Column => columnSCHOOL_1;

            internal global::System.Data.DataColumn SCHOOL_2Column => columnSCHOOL_2;

            internal global::System.Data.DataColumn SPECIALTYColumn => columnSPECIALTY;

            internal global::System.Data.DataColumn SPON1Column => columnSPON1;

            internal global::System.Data.DataColumn SPON2Column => columnSPON2;

            internal global::System.Data.DataColumn SPON3Column => columnSPON3;

            internal global::System.Data.DataColumn SPON4Column => columnSPON4;

            internal global::System.Data.DataColumn STATE_PROVINCEColumn => columnSTATE_PROVINCE;

            internal global::System.Data.DataColumn STATUSColumn => columnSTATUS;

            internal global::System.Data.DataColumn SUFFIXColumn => columnSUFFIX;

            internal global::System.Data.DataColumn TITLEColumn => columnTITLE;

            internal global::System.Data.DataColumn TOTAL_FIRMColumn => columnTOTAL_FIRM;

            internal global::System.Data.DataColumn UIDColumn => columnUID;

            internal global::System.Data.DataColumn WEB_SITEColumn => columnWEB_SITE;

            internal global::System.Data.DataColumn WORK_PHONEColumn => columnWORK_PHONE;

            internal global::System.Data.DataColumn YEAR1Column => columnYEAR1;

            internal global::System.Data.DataColumn YEAR2Column => columnYEAR2;

            internal global::System.Data.DataColumn YEAR3Column => columnYEAR3;

            internal global::System.Data.DataColumn YEAR4Column => columnYEAR4;

            internal global::System.Data.DataColumn YRCPAColumn => columnYRCPA;

            internal global::System.Data.DataColumn YRS_PRACTColumn => columnYRS_PRACT;

            internal global::System.Data.DataColumn ZIPColumn => columnZIP;

            public Comm_By_StateRow this[int index] => (Comm_By_StateRow)Rows[index];

            public event Comm_By_StateRowChangeEventHandler Comm_By_StateRowChanged;

            public event Comm_By_StateRowChangeEventHandler Comm_By_StateRowChanging;

            public event Comm_By_StateRowChangeEventHandler Comm_By_StateRowDeleted;

            public event Comm_By_StateRowChangeEventHandler Comm_By_StateRowDeleting;

            public void AddComm_By_StateRow(Comm_By_StateRow row) => this.Rows.Add(row);

            public Comm_By_StateRow AddComm_By_StateRow(
                        string ADDRESS_1,
                        string ADDRESS_2,
                        string AREA1,
                        string AREA2,
                        string AREA3,
                        string AREA4,
                        string BARST1,
                        string BARST2,
                        string BARST3,
                        string BARST4,
                        string BARYR1,
                        string BARYR2,
                        string BARYR3,
                        string BARYR4,
                        short BUSINESS,
                        string CITY,
                        string CITY_ST,
                        string COMPANY,
                        short CONSUMER,
                        string COUNTRY,
                        short CREDITOR,
                        short DEBTOR,
                        string DEGREE_1,
                        string DEGREE_2,
                        string DESCRIPTION,
                        string EMAIL,
                        string FAX,
                        string FIRST_NAME,
                        string FULL_ADDRESS,
                        string FULL_NAME,
                        string GRADYEAR_1,
                        string GRADYEAR_2,
                        string GROUP_PROFESSION,
                        string ID,
                        string JOIN_DATE,
                        string LAST_FIRST,
                        string LAST_NAME,
                        System.DateTime LAST_UPDATED,
                        string LOCAL_OFF,
                        string Main_City,
                        int Main_Rec,
                        string Main_State,
                        string MEMBER_TYPE,
                        string MIDDLE_NAME,
                        System.DateTime PAID_THRU,
                        string PREFIX,
                        string PROFESSION,
                        string SCHOOL_1,
                        string SCHOOL_2,
                        string SPECIALTY,
                        string SPON1,
                        string SPON2,
                        string SPON3,
                        string SPON4,
                        string STATE_PROVINCE,
                        string STATUS,
                        string SUFFIX,
                        string TITLE,
                        string TOTAL_FIRM,
                        System.Guid UID,
                        string WEB_SITE,
                        string WORK_PHONE,
                        string YEAR1,
                        string YEAR2,
                        string YEAR3,
                        string YEAR4,
                        string YRCPA,
                        int YRS_PRACT,
                        string ZIP) {
                var rowComm_By_StateRow = (Comm_By_StateRow)this.NewRow();
                object[] columnValuesArray = new object[] {
                        ADDRESS_1,
                        ADDRESS_2,
                        AREA1,
                        AREA2,
                        AREA3,
                        AREA4,
                        BARST1,
                        BARST2,
                        BARST3,
                        BARST4,
                        BARYR1,
                        BARYR2,
                        BARYR3,
                        BARYR4,
                        BUSINESS,
                        CITY,
                        CITY_ST,
                        COMPANY,
                        CONSUMER,
                        COUNTRY,
                        CREDITOR,
                        DEBTOR,
                        DEGREE_1,
                        DEGREE_2,
                        DESCRIPTION,
                        EMAIL,
                        FAX,
                        FIRST_NAME,
                        FULL_ADDRESS,
                        FULL_NAME,
                        GRADYEAR_1,
                        GRADYEAR_2,
                        GROUP_PROFESSION,
                        ID,
                        JOIN_DATE,
                        LAST_FIRST,
                        LAST_NAME,
                        LAST_UPDATED,
                        LOCAL_OFF,
                        Main_City,
                        Main_Rec,
                        Main_State,
                        MEMBER_TYPE,
                        MIDDLE_NAME,
                        PAID_THRU,
                        PREFIX,
                        PROFESSION,
                        SCHOOL_1,
                        SCHOOL_2,
                        SPECIALTY,
                        SPON1,
                        SPON2,
                        SPON3,
                        SPON4,
                        STATE_PROVINCE,
                        STATUS,
                        SUFFIX,
                        TITLE,
                        TOTAL_FIRM,
                        UID,
                        WEB_SITE,
                        WORK_PHONE,
                        YEAR1,
                        YEAR2,
                        YEAR3,
                        YEAR4,
                        YRCPA,
                        YRS_PRACT,
                        ZIP};
                rowComm_By_StateRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowComm_By_StateRow);
                return rowComm_By_StateRow;
            }

            public Comm_By_StateRow FindByUID(System.Guid UID) => (Comm_By_StateRow)Rows.Find(new object[] { UID });

            public global::System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();

            public override global::System.Data.DataTable Clone() {
                var cln = (Comm_By_StateDataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            protected override global::System.Data.DataTable CreateInstance() => new Comm_By_StateDataTable();

            internal void InitVars() {
                this.columnADDRESS_1 = base.Columns["ADDRESS_1"];
                this.columnADDRESS_2 = base.Columns["ADDRESS_2"];
                this.columnAREA1 = base.Columns["AREA1"];
                this.columnAREA2 = base.Columns["AREA2"];
                this.columnAREA3 = base.Columns["AREA3"];
                this.columnAREA4 = base.Columns["AREA4"];
                this.columnBARST1 = base.Columns["BARST1"];
                this.columnBARST2 = base.Columns["BARST2"];
                this.columnBARST3 = base.Columns["BARST3"];
                this.columnBARST4 = base.Columns["BARST4"];
                this.columnBARYR1 = base.Columns["BARYR1"];
                this.columnBARYR2 = base.Columns["BARYR2"];
                this.columnBARYR3 = base.Columns["BARYR3"];
                this.columnBARYR4 = base.Columns["BARYR4"];
                this.columnBUSINESS = base.Columns["BUSINESS"];
                this.columnCITY = base.Columns["CITY"];
                this.columnCITY_ST = base.Columns["CITY_ST"];
                this.columnCOMPANY = base.Columns["COMPANY"];
                this.columnCONSUMER = base.Columns["CONSUMER"];
                this.columnCOUNTRY = base.Columns["COUNTRY"];
                this.columnCREDITOR = base.Columns["CREDITOR"];
                this.columnDEBTOR = base.Columns["DEBTOR"];
                this.columnDEGREE_1 = base.Columns["DEGREE_1"];
                this.columnDEGREE_2 = base.Columns["DEGREE_2"];
                this.columnDESCRIPTION = base.Columns["DESCRIPTION"];
                this.columnEMAIL = base.Columns["EMAIL"];
                this.columnFAX = base.Columns["FAX"];
                this.columnFIRST_NAME = base.Columns["FIRST_NAME"];
                this.columnFULL_ADDRESS = base.Columns["FULL_ADDRESS"];
                this.columnFULL_NAME = base.Columns["FULL_NAME"];
                this.columnGRADYEAR_1 = base.Columns["GRADYEAR_1"];
                this.columnGRADYEAR_2 = base.Columns["GRADYEAR_2"];
                this.columnGROUP_PROFESSION = base.Columns["GROUP PROFESSION"];
                this.columnID = base.Columns["ID"];
                this.columnJOIN_DATE = base.Columns["JOIN_DATE"];
                this.columnLAST_FIRST = base.Columns["LAST_FIRST"];
                this.columnLAST_NAME = base.Columns["LAST_NAME"];
                this.columnLAST_UPDATED = base.Columns["LAST_UPDATED"];
                this.columnLOCAL_OFF = base.Columns["LOCAL_OFF"];
                this.columnMain_City = base.Columns["Main_City"];
                this.columnMain_Rec = base.Columns["Main_Rec"];
                this.columnMain_State = base.Columns["Main_State"];
                this.columnMEMBER_TYPE = base.Columns["MEMBER_TYPE"];
                this.columnMIDDLE_NAME = base.Columns["MIDDLE_NAME"];
                this.columnPAID_THRU = base.Columns["PAID_THRU"];
                this.columnPREFIX = base.Columns["PREFIX"];
                this.columnPROFESSION = base.Columns["PROFESSION"];
                this.columnSCHOOL_1 = base.Columns["SCHOOL_1"];
                this.columnSCHOOL_2 = base.Columns["SCHOOL_2"];
                this.columnSPECIALTY = base.Columns["SPECIALTY"];
                this.columnSPON1 = base.Columns["SPON1"];
                this.columnSPON2 = base.Columns["SPON2"];
                this.columnSPON3 = base.Columns["SPON3"];
                this.columnSPON4 = base.Columns["SPON4"];
                this.columnSTATE_PROVINCE = base.Columns["STATE_PROVINCE"];
                this.columnSTATUS = base.Columns["STATUS"];
                this.columnSUFFIX = base.Columns["SUFFIX"];
                this.columnTITLE = base.Columns["TITLE"];
                this.columnTOTAL_FIRM = base.Columns["TOTAL_FIRM"];
                this.columnUID = base.Columns["UID"];
                this.columnWEB_SITE = base.Columns["WEB_SITE"];
                this.columnWORK_PHONE = base.Columns["WORK_PHONE"];
                this.columnYEAR1 = base.Columns["YEAR1"];
                this.columnYEAR2 = base.Columns["YEAR2"];
                this.columnYEAR3 = base.Columns["YEAR3"];
                this.columnYEAR4 = base.Columns["YEAR4"];
                this.columnYRCPA = base.Columns["YRCPA"];
                this.columnYRS_PRACT = base.Columns["YRS_PRACT"];
                this.columnZIP = base.Columns["ZIP"];
            }
        }
    }
}
#pragma warning restore 1591
