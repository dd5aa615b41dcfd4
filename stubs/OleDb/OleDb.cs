// A stand-in for the System.Data.OleDb classes that the pages use with the Jet OLE DB
// provider. Mono's own OleDb classes throw "not implemented" and Jet runs only on Windows,
// so the work is handed to Mono.Data.Sqlite: the Data Source of the connection string names
// an SQLite database file kept at the .mdb path.
namespace System.Data.OleDb
{
	using System.Collections.Generic;
	using System.Data.Common;
	using Mono.Data.Sqlite;

	public class OleDbConnection
	{
		internal SqliteConnection Connection;

		public OleDbConnection(string connectionString)
		{
			// Only the Data Source part is used; the Provider part is ignored.
			DbConnectionStringBuilder oleDbBuilder = new DbConnectionStringBuilder();
			oleDbBuilder.ConnectionString = connectionString;
			SqliteConnectionStringBuilder sqliteBuilder = new SqliteConnectionStringBuilder();
			sqliteBuilder.DataSource = (string)oleDbBuilder["Data Source"];
			// Like Jet, a missing file is an error rather than a new empty database.
			sqliteBuilder.FailIfMissing = true;
			Connection = new SqliteConnection(sqliteBuilder.ConnectionString);
		}

		public void Open()
		{
			Connection.Open();
		}

		public void Close()
		{
			Connection.Close();
		}
	}

	public class OleDbParameter
	{
		// The name is not kept: each "?" is filled by position, as with OleDb.
		public OleDbParameter(string name, object value)
		{
			Value = value;
		}

		public object Value { get; set; }
	}

	public class OleDbParameterCollection
	{
		internal List<OleDbParameter> Items = new List<OleDbParameter>();

		public OleDbParameter Add(OleDbParameter parameter)
		{
			Items.Add(parameter);
			return parameter;
		}

		public OleDbParameter AddWithValue(string name, object value)
		{
			return Add(new OleDbParameter(name, value));
		}
	}

	public class OleDbCommand
	{
		internal string CommandText;
		internal OleDbConnection Connection;

		internal OleDbCommand(string commandText, OleDbConnection connection)
		{
			CommandText = commandText;
			Connection = connection;
			Parameters = new OleDbParameterCollection();
		}

		public OleDbParameterCollection Parameters { get; private set; }
	}

	public class OleDbDataAdapter
	{
		public OleDbDataAdapter(string selectCommandText, OleDbConnection connection)
		{
			SelectCommand = new OleDbCommand(selectCommandText, connection);
		}

		public OleDbCommand SelectCommand { get; private set; }

		public int Fill(DataTable dataTable)
		{
			using (SqliteCommand command = CreateCommand())
			using (SqliteDataAdapter adapter = new SqliteDataAdapter(command))
				return adapter.Fill(dataTable);
		}

		public int Fill(DataSet dataSet)
		{
			using (SqliteCommand command = CreateCommand())
			using (SqliteDataAdapter adapter = new SqliteDataAdapter(command))
				return adapter.Fill(dataSet);
		}

		// The SQL runs unchanged. Each parameter is passed without a name, so SQLite fills the
		// "?" placeholders in the order the parameters were added.
		private SqliteCommand CreateCommand()
		{
			SqliteCommand command = new SqliteCommand(SelectCommand.CommandText, SelectCommand.Connection.Connection);
			foreach (OleDbParameter parameter in SelectCommand.Parameters.Items)
			{
				SqliteParameter sqliteParameter = new SqliteParameter();
				sqliteParameter.Value = parameter.Value;
				command.Parameters.Add(sqliteParameter);
			}
			return command;
		}
	}
}
