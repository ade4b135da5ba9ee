// Stand-in for the Jet OLE DB provider and its Access file, which Mono does not have (its own
// System.Data.OleDb throws NotImplementedException). Compiled into the program, these types take
// precedence over System.Data's and hand the work on to SQLite through Mono.Data.Sqlite: the Data
// Source of the connection string is the SQLite file. Jet's dialect is kept where the program relies
// on it: TOP n, #date# literals, ? parameters and one statement a command.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
	/// <summary>
	/// Connection, command, parameter and adapter types that run the program's Jet SQL on a SQLite
	/// file, rewriting TOP n and #date# literals, refusing a second statement and binding the
	/// parameters by position.
	/// </summary>
	public sealed class OleDbConnection : DbConnection
	{
		private string connectionString = "";
		internal SqliteConnection Sqlite;

		public OleDbConnection() { }

		public override string ConnectionString
		{
			get { return connectionString; }
			// Setting the string closes an open connection here, unlike OleDb, which throws
			// InvalidOperationException while the connection is open.
			set { Close(); connectionString = value; }
		}

		public override string DataSource
		{
			get
			{
				Match m = Regex.Match(connectionString, @"data source\s*=\s*([^;]*)", RegexOptions.IgnoreCase);
				// Backslashes become slashes here, unlike OleDb, which gives the Data Source as
				// written.
				return m.Groups[1].Value.Trim().Replace('\\', '/');
			}
		}

		public override string Database { get { return DataSource; } }
		/// <summary>
		/// A fixed text, where OleDb gives the provider's version.
		/// </summary>
		public override string ServerVersion { get { return "SQLite"; } }
		public override ConnectionState State { get { return Sqlite == null ? ConnectionState.Closed : ConnectionState.Open; } }

		public override void Open()
		{
			if (Sqlite != null)
				return;
			if (!IO.File.Exists(DataSource))
				throw new OleDbException("Could not find file '" + DataSource + "'.");
			Sqlite = new SqliteConnection("Data Source=" + DataSource + ";BinaryGUID=False");
			Sqlite.Open();
		}

		public override void Close()
		{
			if (Sqlite != null)
				Sqlite.Dispose();
			Sqlite = null;
		}

		public override void ChangeDatabase(string databaseName) { throw new NotSupportedException(); }
		/// <summary>
		/// Throws, unlike OleDb, whose connections can begin transactions.
		/// </summary>
		protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) { throw new NotSupportedException(); }
		protected override DbCommand CreateDbCommand() { return new OleDbCommand("", this); }
	}

	public sealed class OleDbException : DbException
	{
		public OleDbException(string message) : base(message) { }
	}

	public sealed class OleDbCommand : DbCommand
	{
		private readonly OleDbParameterCollection parameters = new OleDbParameterCollection();

		public OleDbCommand(string commandText, OleDbConnection connection)
		{
			CommandText = commandText;
			Connection = connection;
		}

		public override string CommandText { get; set; }
		/// <summary>
		/// Starts at 0, unlike OleDb's 30 seconds, and is never passed on to SQLite.
		/// </summary>
		public override int CommandTimeout { get; set; }
		/// <summary>
		/// Starts at 0, which is no CommandType, where OleDb starts at Text; the text is run as SQL
		/// whatever this holds.
		/// </summary>
		public override CommandType CommandType { get; set; }
		public override bool DesignTimeVisible { get; set; }
		public override UpdateRowSource UpdatedRowSource { get; set; }
		public new OleDbConnection Connection { get; set; }
		public new OleDbParameterCollection Parameters { get { return parameters; } }

		protected override DbConnection DbConnection
		{
			get { return Connection; }
			set { Connection = (OleDbConnection)value; }
		}

		protected override DbParameterCollection DbParameterCollection { get { return parameters; } }
		protected override DbTransaction DbTransaction { get; set; }

		public override void Cancel() { }
		/// <summary>
		/// Does nothing here, unlike OleDb, which prepares the command on the provider.
		/// </summary>
		public override void Prepare() { }
		protected override DbParameter CreateDbParameter() { return new OleDbParameter(); }

		public override int ExecuteNonQuery()
		{
			using (SqliteCommand cmd = ToSqlite())
				return cmd.ExecuteNonQuery();
		}

		public override object ExecuteScalar()
		{
			using (SqliteCommand cmd = ToSqlite())
				return cmd.ExecuteScalar();
		}

		protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
		{
			return ToSqlite().ExecuteReader(behavior);
		}

		// The SQLite command: Jet's SQL in SQLite's words, and the ? parameters in their order.
		private SqliteCommand ToSqlite()
		{
			if (Connection == null || Connection.Sqlite == null)
				throw new InvalidOperationException("The connection is not open.");
			SqliteCommand cmd = new SqliteCommand(JetToSqlite(CommandText), Connection.Sqlite);
			foreach (OleDbParameter p in parameters)
			{
				object value = p.Value;
				if (value is bool)
					value = (bool)value ? 1 : 0;
				if (value is DateTime)
					value = ((DateTime)value).ToString("yyyy-MM-dd HH:mm:ss");
				cmd.Parameters.Add(new SqliteParameter { Value = value ?? DBNull.Value });
			}
			return cmd;
		}

		internal static string JetToSqlite(string sql)
		{
			sql = sql.Trim().TrimEnd(';');
			Match top = Regex.Match(sql, @"^(SELECT\s+(DISTINCT\s+)?)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase);
			if (top.Success)
				sql = top.Groups[1].Value + sql.Substring(top.Length) + " LIMIT " + top.Groups[3].Value;
			if (Regex.Replace(sql, "'[^']*'", "").Contains(";"))
				throw new OleDbException("Characters found after end of SQL statement.");
			return Regex.Replace(sql, @"#([^#']+)#", m => "'" + DateTime.Parse(m.Groups[1].Value, CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm:ss") + "'");
		}
	}

	public sealed class OleDbParameter : DbParameter
	{
		public OleDbParameter() { }

		public OleDbParameter(string name, object value)
		{
			ParameterName = name;
			Value = value;
		}

		public override DbType DbType { get; set; }
		public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
		public override bool IsNullable { get; set; }
		public override string ParameterName { get; set; }
		public override int Size { get; set; }
		public override string SourceColumn { get; set; }
		public override bool SourceColumnNullMapping { get; set; }
		public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;
		public override object Value { get; set; }
		public override void ResetDbType() { }
	}

	public sealed class OleDbParameterCollection : DbParameterCollection
	{
		private readonly List<OleDbParameter> list = new List<OleDbParameter>();

		public OleDbParameter AddWithValue(string parameterName, object value)
		{
			OleDbParameter p = new OleDbParameter(parameterName, value);
			list.Add(p);
			return p;
		}

		public override int Count { get { return list.Count; } }
		public override object SyncRoot { get { return list; } }
		public override int Add(object value) { list.Add((OleDbParameter)value); return list.Count - 1; }
		public override void AddRange(Array values) { foreach (object v in values) Add(v); }
		public override void Clear() { list.Clear(); }
		public override bool Contains(object value) { return list.Contains((OleDbParameter)value); }
		public override bool Contains(string value) { return IndexOf(value) >= 0; }
		public override void CopyTo(Array array, int index) { ((ICollection)list).CopyTo(array, index); }
		public override IEnumerator GetEnumerator() { return list.GetEnumerator(); }
		public override int IndexOf(object value) { return list.IndexOf((OleDbParameter)value); }
		public override int IndexOf(string parameterName) { return list.FindIndex(p => p.ParameterName == parameterName); }
		public override void Insert(int index, object value) { list.Insert(index, (OleDbParameter)value); }
		public override void Remove(object value) { list.Remove((OleDbParameter)value); }
		public override void RemoveAt(int index) { list.RemoveAt(index); }
		public override void RemoveAt(string parameterName) { list.RemoveAt(IndexOf(parameterName)); }
		protected override DbParameter GetParameter(int index) { return list[index]; }
		protected override DbParameter GetParameter(string parameterName) { return list[IndexOf(parameterName)]; }
		protected override void SetParameter(int index, DbParameter value) { list[index] = (OleDbParameter)value; }
		protected override void SetParameter(string parameterName, DbParameter value) { list[IndexOf(parameterName)] = (OleDbParameter)value; }
	}

	public sealed class OleDbDataAdapter : DbDataAdapter
	{
		public new OleDbCommand SelectCommand
		{
			get { return (OleDbCommand)base.SelectCommand; }
			set { base.SelectCommand = value; }
		}

		public new OleDbCommand InsertCommand
		{
			get { return (OleDbCommand)base.InsertCommand; }
			set { base.InsertCommand = value; }
		}

		public new OleDbCommand UpdateCommand
		{
			get { return (OleDbCommand)base.UpdateCommand; }
			set { base.UpdateCommand = value; }
		}

		public new OleDbCommand DeleteCommand
		{
			get { return (OleDbCommand)base.DeleteCommand; }
			set { base.DeleteCommand = value; }
		}
	}
}
