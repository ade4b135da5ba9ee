/*
 * A window filled by a Flash control, with OleDb adapters on one local connection whose insert,
 * update and delete SQL is generated from the typed dataset's columns. The constructor builds the
 * controls and adapters, then sets every local_ds column to map to an XML attribute and adds the
 * two result tables to results_ds. Dispose exits the application once, guarded by the exiting
 * flag.
 */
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
		private string dbPassword = "AbiWorld2004Dir";
		private bool exiting;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;
		public MainForm(){
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// With Attribute mapping, XML written from local_ds holds each column as an attribute
			// of its row element rather than as a child element.
			foreach (System.Data.DataTable table in local_ds.Tables){
				foreach (System.Data.DataColumn col in table.Columns){
					col.ColumnMapping = MappingType.Attribute;
				}
			}
			// results_ds exists only once InitializeComponent has run, so these adds must follow
			// it.
			results_ds.Tables.Add(tbl);
			results_ds.Tables.Add(nameTbl);
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support: the Flash control, the data sets, and the adapters
		/// on Local_cn, whose connection string FlashUI_FSCommand sets.
		/// </summary>
		private void InitializeComponent()
		{
			this.FlashUI = new AxShockwaveFlashObjects.AxShockwaveFlash();
			this.local_ds = new ABI.local_ds();
			this.results_ds = new System.Data.DataSet();
			this.Local_cn = new System.Data.OleDb.OleDbConnection();
			this.localUser_da = new System.Data.OleDb.OleDbDataAdapter();
			this.LAST_UPDATED_da = new System.Data.OleDb.OleDbDataAdapter();
			this.Comm_By_State_da = new System.Data.OleDb.OleDbDataAdapter();
			this.ABI_COMMITTEES_da = new System.Data.OleDb.OleDbDataAdapter();
			this.oleDbSelectCommand1 = new System.Data.OleDb.OleDbCommand("SELECT * FROM LocalUser_tbl", this.Local_cn);
			this.oleDbInsertCommand1 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbUpdateCommand1 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbDeleteCommand1 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbSelectCommand2 = new System.Data.OleDb.OleDbCommand("SELECT MAX(LAST_UPDATED) AS LAST_UPDATED FROM Comm_By_State", this.Local_cn);
			this.oleDbSelectCommand3 = new System.Data.OleDb.OleDbCommand("SELECT * FROM Comm_By_State", this.Local_cn);
			this.oleDbInsertCommand3 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbUpdateCommand2 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbDeleteCommand2 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbSelectCommand4 = new System.Data.OleDb.OleDbCommand("SELECT * FROM ABI_COMMITTEES", this.Local_cn);
			this.oleDbInsertCommand4 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbUpdateCommand3 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			this.oleDbDeleteCommand3 = new System.Data.OleDb.OleDbCommand("", this.Local_cn);
			SetCommands(this.oleDbInsertCommand1, this.oleDbUpdateCommand1, this.oleDbDeleteCommand1, this.local_ds.LocalUser_tbl, "ID");
			SetCommands(this.oleDbInsertCommand3, this.oleDbUpdateCommand2, this.oleDbDeleteCommand2, this.local_ds.Comm_By_State, "UID");
			SetCommands(this.oleDbInsertCommand4, this.oleDbUpdateCommand3, this.oleDbDeleteCommand3, this.local_ds.ABI_COMMITTEES, "ID");
			// 
			// localUser_da
			// 
			this.localUser_da.SelectCommand = this.oleDbSelectCommand1;
			this.localUser_da.InsertCommand = this.oleDbInsertCommand1;
			this.localUser_da.UpdateCommand = this.oleDbUpdateCommand1;
			this.localUser_da.DeleteCommand = this.oleDbDeleteCommand1;
			this.localUser_da.TableMappings.Add("Table", "LocalUser_tbl");
			// 
			// LAST_UPDATED_da
			// 
			this.LAST_UPDATED_da.SelectCommand = this.oleDbSelectCommand2;
			this.LAST_UPDATED_da.TableMappings.Add("Table", "MaxDate");
			// 
			// Comm_By_State_da
			// 
			this.Comm_By_State_da.SelectCommand = this.oleDbSelectCommand3;
			this.Comm_By_State_da.InsertCommand = this.oleDbInsertCommand3;
			this.Comm_By_State_da.UpdateCommand = this.oleDbUpdateCommand2;
			this.Comm_By_State_da.DeleteCommand = this.oleDbDeleteCommand2;
			this.Comm_By_State_da.TableMappings.Add("Table", "Comm_By_State");
			// 
			// ABI_COMMITTEES_da
			// 
			this.ABI_COMMITTEES_da.SelectCommand = this.oleDbSelectCommand4;
			this.ABI_COMMITTEES_da.InsertCommand = this.oleDbInsertCommand4;
			this.ABI_COMMITTEES_da.UpdateCommand = this.oleDbUpdateCommand3;
			this.ABI_COMMITTEES_da.DeleteCommand = this.oleDbDeleteCommand3;
			this.ABI_COMMITTEES_da.TableMappings.Add("Table", "ABI_COMMITTEES");
			// 
			// FlashUI
			// 
			this.FlashUI.Dock = System.Windows.Forms.DockStyle.Fill;
			this.FlashUI.Name = "FlashUI";
			this.FlashUI.FSCommand += new AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEventHandler(this.FlashUI_FSCommand);
			this.FlashUI.Enter += new System.EventHandler(this.FlashUI_Enter);
			// 
			// MainForm
			// 
			this.ClientSize = new System.Drawing.Size(800, 600);
			this.Controls.Add(this.FlashUI);
			this.Name = "MainForm";
			this.Text = "ABI Member Directory";
		}

		/// <summary>
		/// The insert, update and delete commands of a table: every column as a ? parameter in
		/// column order, and the key's original value last.
		/// </summary>
		private static void SetCommands(OleDbCommand insert, OleDbCommand update, OleDbCommand delete, DataTable table, string key)
		{
			// For table T with columns ID and Name and key ID this yields INSERT INTO [T] ([ID],
			// [Name]) VALUES (?, ?), UPDATE [T] SET [ID] = ?, [Name] = ? WHERE [ID] = ?, and
			// DELETE FROM [T] WHERE [ID] = ?.
			string names = "", marks = "", sets = "";
			foreach (DataColumn col in table.Columns)
			{
				string sep = names == "" ? "" : ", ";
				names += sep + "[" + col.ColumnName + "]";
				marks += sep + "?";
				sets += sep + "[" + col.ColumnName + "] = ?";
				// OleDb binds ? markers by position, so parameters are added in the same column
				// order as the text.
				insert.Parameters.Add(new OleDbParameter { ParameterName = col.ColumnName, SourceColumn = col.ColumnName });
				update.Parameters.Add(new OleDbParameter { ParameterName = col.ColumnName, SourceColumn = col.ColumnName });
			}
			string where = " WHERE [" + key + "] = ?";
			insert.CommandText = "INSERT INTO [" + table.TableName + "] (" + names + ") VALUES (" + marks + ")";
			update.CommandText = "UPDATE [" + table.TableName + "] SET " + sets + where;
			delete.CommandText = "DELETE FROM [" + table.TableName + "]" + where;
			// The original key goes after the SET parameters to match the trailing WHERE marker,
			// so a row whose key was edited is still found by its stored value.
			update.Parameters.Add(new OleDbParameter { ParameterName = "Original_" + key, SourceColumn = key, SourceVersion = DataRowVersion.Original });
			delete.Parameters.Add(new OleDbParameter { ParameterName = "Original_" + key, SourceColumn = key, SourceVersion = DataRowVersion.Original });
		}
		#endregion

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing ){
			// Mono's Application.Exit closes this form again while it is disposing: once is enough.
			if( disposing && !exiting ){
				// The flag is set before Application.Exit, so the nested Dispose call it triggers
				// skips this block.
				exiting = true;
				try{
					Application.Exit();
					if(components != null){
						components.Dispose();
					}
				} catch{
					// Any exception during exit or component disposal is swallowed and exit is
					// requested again.
					Application.Exit();
				}
			}
			// The base disposal runs on every call, nested ones included.
			base.Dispose( disposing );
		}
	}
}
