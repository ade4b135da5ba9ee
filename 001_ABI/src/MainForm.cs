using System;
using System.Xml.XPath;
using System.Web;
using System.Web.Services;
using System.Web.Services.Protocols;
using System.Data;
using System.Data.OleDb;
using System.Windows.Forms;
using AxShockwaveFlashObjects;

namespace ABI{
	public partial class MainForm : System.Windows.Forms.Form{
		private System.Data.DataSet results_ds;
		private AxShockwaveFlashObjects.AxShockwaveFlash FlashUI;
		private System.Data.OleDb.OleDbDataAdapter localUser_da;
		private System.Data.OleDb.OleDbDataAdapter LAST_UPDATED_da;
		public System.Data.OleDb.OleDbConnection cn = new OleDbConnection();
		private System.Data.OleDb.OleDbConnection Local_cn;
		private System.Data.OleDb.OleDbDataAdapter Comm_By_State_da;
		private System.Data.OleDb.OleDbDataAdapter ABI_COMMITTEES_da;
		private local_ds local_ds;
		private System.Data.OleDb.OleDbCommand oleDbSelectCommand2;
		private System.Data.OleDb.OleDbCommand oleDbInsertCommand2;
		private System.Data.OleDb.OleDbCommand oleDbSelectCommand1;
		private System.Data.OleDb.OleDbCommand oleDbInsertCommand1;
		private System.Data.OleDb.OleDbCommand oleDbUpdateCommand1;
		private System.Data.OleDb.OleDbCommand oleDbDeleteCommand1;
		private System.Data.OleDb.OleDbCommand oleDbSelectCommand3;
		private System.Data.OleDb.OleDbCommand oleDbInsertCommand3;
		private System.Data.OleDb.OleDbCommand oleDbUpdateCommand2;
		private System.Data.OleDb.OleDbCommand oleDbDeleteCommand2;
		private System.Data.OleDb.OleDbCommand oleDbSelectCommand4;
		private System.Data.OleDb.OleDbCommand oleDbInsertCommand4;
		private System.Data.OleDb.OleDbCommand oleDbUpdateCommand3;
		private System.Data.OleDb.OleDbCommand oleDbDeleteCommand3;
		private DataTable nameTbl = new DataTable("Names");
		private DataTable tbl = new DataTable("MemberDetails");
		private string cnixn = "AbiWorld2004Dir";

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;
		/// <summary>
		/// Runs InitializeComponent first, because it creates local_ds and results_ds, which the
		/// steps below use.
		/// </summary>
		public MainForm(){
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// Maps every local_ds column as an attribute, so XML written from these tables holds
			// each value as an attribute of its row.
			foreach (System.Data.DataTable tbl1 in local_ds.Tables){
				foreach (System.Data.DataColumn col in local_ds.Tables[tbl1.TableName].Columns){
					col.ColumnMapping = MappingType.Attribute;
				}
			}
			// These two tables keep their default column mapping. A DataTable can belong to only
			// one DataSet, so adding them again would throw.
			results_ds.Tables.Add(tbl);
			results_ds.Tables.Add(nameTbl);
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing ){
			if( disposing ){
				try{
					// Disposing this form also ends the application. An exception while disposing
					// components is swallowed, and Exit is called again.
					Application.Exit();
					if(components != null){
						components.Dispose();
					}
				} catch{
					Application.Exit();
				}
			}
			base.Dispose( disposing );
		}
	}
}
