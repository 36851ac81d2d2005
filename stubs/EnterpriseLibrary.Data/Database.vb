' Stand-in for Enterprise Library Data (Microsoft.Practices.EnterpriseLibrary.Data), which no registry serves.
' Only the members the data layer calls: a named database from the application's config, stored-procedure
' commands with in/out parameters, run over ADO.NET (Npgsql for PostgreSQL). Each call opens a connection,
' runs the command, fills the result and closes the connection again.
Imports System.Configuration
Imports System.Data
Imports System.Data.Common

Namespace Microsoft.Practices.EnterpriseLibrary.Data

	''' <summary>
	''' Creates the Database that a connectionStrings entry of the application's config names.
	''' </summary>
	Public NotInheritable Class DatabaseFactory

		Private Sub New()
		End Sub

		Public Shared Function CreateDatabase(ByVal name As String) As Database
			Dim settings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(name)
			If settings Is Nothing Then
				Throw New ConfigurationErrorsException("The database """ & name & """ is not named in the configuration's connectionStrings.")
			End If
			Dim factory As DbProviderFactory
			If String.Equals(settings.ProviderName, "Npgsql", StringComparison.OrdinalIgnoreCase) Then
				factory = Npgsql.NpgsqlFactory.Instance
			Else
				factory = DbProviderFactories.GetFactory(settings.ProviderName)
			End If
			Return New Database(settings.ConnectionString, factory)
		End Function

	End Class

	''' <summary>
	''' A database reached through one ADO.NET provider. Procedure names may come in brackets; parameter
	''' names may start with @: both are dropped. A function that returns refcursors gives one table per cursor.
	''' </summary>
	Public Class Database

		Private ReadOnly _connectionString As String
		Private ReadOnly _factory As DbProviderFactory

		Public Sub New(ByVal connectionString As String, ByVal factory As DbProviderFactory)
			_connectionString = connectionString
			_factory = factory
		End Sub

		Public ReadOnly Property ConnectionString() As String
			Get
				Return _connectionString
			End Get
		End Property

		Public Function GetStoredProcCommand(ByVal storedProcedureName As String) As DbCommand
			Dim command As DbCommand = _factory.CreateCommand()
			command.CommandType = CommandType.StoredProcedure
			command.CommandText = storedProcedureName.Replace("[", "").Replace("]", "")
			Return command
		End Function

		Public Sub AddInParameter(ByVal command As DbCommand, ByVal name As String, ByVal dbType As DbType, ByVal value As Object)
			AddParameter(command, name, dbType, 0, ParameterDirection.Input, value)
		End Sub

		Public Sub AddOutParameter(ByVal command As DbCommand, ByVal name As String, ByVal dbType As DbType, ByVal size As Integer)
			AddParameter(command, name, dbType, size, ParameterDirection.Output, DBNull.Value)
		End Sub

		Public Function GetParameterValue(ByVal command As DbCommand, ByVal name As String) As Object
			Return command.Parameters(ParameterName(name)).Value
		End Function

		Public Function ExecuteDataSet(ByVal command As DbCommand) As DataSet
			Dim result As New DataSet()
			Using connection As DbConnection = Open(command)
				Using transaction As DbTransaction = connection.BeginTransaction()
					command.Transaction = transaction
					Dim first As New DataTable()
					Using reader As DbDataReader = command.ExecuteReader()
						first.Load(reader)
					End Using
					If first.Columns.Count = 1 AndAlso IsCursorColumn(command, first) Then
						' One table per cursor, in the order the function opened them.
						For Each row As DataRow In first.Rows
							Dim fetch As DbCommand = connection.CreateCommand()
							fetch.Transaction = transaction
							fetch.CommandText = "FETCH ALL IN """ & row(0).ToString().Replace("""", """""") & """"
							Dim table As New DataTable(TableName(result.Tables.Count))
							Using reader As DbDataReader = fetch.ExecuteReader()
								table.Load(reader)
							End Using
							result.Tables.Add(table)
						Next
					Else
						first.TableName = TableName(0)
						result.Tables.Add(first)
					End If
					transaction.Commit()
				End Using
				command.Connection = Nothing
			End Using
			Return result
		End Function

		Public Function ExecuteNonQuery(ByVal command As DbCommand) As Integer
			Using connection As DbConnection = Open(command)
				Dim count As Integer = command.ExecuteNonQuery()
				command.Connection = Nothing
				Return count
			End Using
		End Function

		Private Function Open(ByVal command As DbCommand) As DbConnection
			Dim connection As DbConnection = _factory.CreateConnection()
			connection.ConnectionString = _connectionString
			connection.Open()
			command.Connection = connection
			Return connection
		End Function

		Private Shared Function IsCursorColumn(ByVal command As DbCommand, ByVal table As DataTable) As Boolean
			Dim name As String = table.Columns(0).ColumnName
			Return table.Rows.Count > 0 AndAlso table.Columns(0).DataType Is GetType(String) AndAlso
				(name.Equals(command.CommandText, StringComparison.OrdinalIgnoreCase) OrElse name.Equals("refcursor", StringComparison.OrdinalIgnoreCase))
		End Function

		Private Shared Function TableName(ByVal index As Integer) As String
			If index = 0 Then Return "Table"
			Return "Table" & index.ToString()
		End Function

		Private Shared Function ParameterName(ByVal name As String) As String
			Return name.TrimStart("@"c)
		End Function

		Private Sub AddParameter(ByVal command As DbCommand, ByVal name As String, ByVal dbType As DbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal value As Object)
			Dim parameter As DbParameter = command.CreateParameter()
			parameter.ParameterName = ParameterName(name)
			parameter.DbType = dbType
			parameter.Direction = direction
			If size > 0 Then parameter.Size = size
			' A Boolean parameter may be given a TriState or another enumeration value.
			If dbType = DbType.Boolean AndAlso TypeOf value Is [Enum] Then value = Convert.ToBoolean(value)
			parameter.Value = If(value Is Nothing, DBNull.Value, value)
			command.Parameters.Add(parameter)
		End Sub

	End Class

End Namespace
