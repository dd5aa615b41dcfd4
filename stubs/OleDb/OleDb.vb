' A stand-in for the System.Data.OleDb classes that the pages use with the Jet OLE DB
' provider. Mono's own OleDb classes throw "not implemented" and Jet runs only on Windows,
' so the work is handed to Mono.Data.Sqlite: the Data Source of the connection string names
' an SQLite database file kept at the .mdb path.
Imports System.Collections.Generic
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

	Public Enum OleDbType
		VarWChar
	End Enum

	Public Class OleDbConnection
		Friend Connection As SqliteConnection

		Public Sub New(ByVal connectionString As String)
			' Only the Data Source part is used; the Provider part is ignored.
			Dim oleDbBuilder As New DbConnectionStringBuilder()
			oleDbBuilder.ConnectionString = connectionString
			Dim sqliteBuilder As New SqliteConnectionStringBuilder()
			sqliteBuilder.DataSource = CStr(oleDbBuilder("Data Source"))
			' Like Jet, a missing file is an error rather than a new empty database.
			sqliteBuilder.FailIfMissing = True
			Connection = New SqliteConnection(sqliteBuilder.ConnectionString)
		End Sub

		Public Sub Open()
			Connection.Open()
		End Sub

		Public Sub Close()
			Connection.Close()
		End Sub
	End Class

	Public Class OleDbParameter
		Private parameterValue As Object

		' The name is not kept: each "?" is filled by position, as with OleDb.
		Public Sub New(ByVal name As String, ByVal value As Object)
			parameterValue = value
		End Sub

		Public Property Value() As Object
			Get
				Return parameterValue
			End Get
			Set(ByVal value As Object)
				parameterValue = value
			End Set
		End Property
	End Class

	Public Class OleDbParameterCollection
		Friend Items As New List(Of OleDbParameter)()

		Public Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
			Items.Add(parameter)
			Return parameter
		End Function

		Public Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
			Return Add(New OleDbParameter(name, Nothing))
		End Function

		Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
			Return Add(New OleDbParameter(name, value))
		End Function
	End Class

	Public Class OleDbCommand
		Friend CommandText As String
		Friend Connection As OleDbConnection
		Private commandParameters As New OleDbParameterCollection()

		Friend Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
			Me.CommandText = commandText
			Me.Connection = connection
		End Sub

		Public ReadOnly Property Parameters() As OleDbParameterCollection
			Get
				Return commandParameters
			End Get
		End Property
	End Class

	Public Class OleDbDataAdapter
		Private command As OleDbCommand

		Public Sub New(ByVal selectCommandText As String, ByVal connection As OleDbConnection)
			command = New OleDbCommand(selectCommandText, connection)
		End Sub

		Public ReadOnly Property SelectCommand() As OleDbCommand
			Get
				Return command
			End Get
		End Property

		Public Function Fill(ByVal dataTable As DataTable) As Integer
			Using query As SqliteCommand = CreateCommand()
				Using adapter As New SqliteDataAdapter(query)
					Return adapter.Fill(dataTable)
				End Using
			End Using
		End Function

		Public Function Fill(ByVal dataSet As DataSet) As Integer
			Using query As SqliteCommand = CreateCommand()
				Using adapter As New SqliteDataAdapter(query)
					Return adapter.Fill(dataSet)
				End Using
			End Using
		End Function

		' The SQL runs unchanged. Each parameter is passed without a name, so SQLite fills the
		' "?" placeholders in the order the parameters were added.
		Private Function CreateCommand() As SqliteCommand
			Dim result As New SqliteCommand(command.CommandText, command.Connection.Connection)
			For Each parameter As OleDbParameter In command.Parameters.Items
				Dim bound As New SqliteParameter()
				bound.Value = parameter.Value
				result.Parameters.Add(bound)
			Next
			Return result
		End Function
	End Class

End Namespace
