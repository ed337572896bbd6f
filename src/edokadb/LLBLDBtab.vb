Imports System.Data.SqlClient
Imports EDKB14WS.edokadb.LLBLError
Imports System.Configuration
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Globalization
Imports System.Reflection

Namespace edokadb

''' <summary>
''' Base of the data classes: the table is the class name without "cls", the columns are the
''' SqlTypes properties without their lower-case type prefix, the key is the table name plus "id".
''' The connection is the connection string "edokadb" of the config, its provider given by
''' providerName.
''' </summary>
Public MustInherit Class clsDBInteractionBase
	Implements ICommonDBAccess

	Private ReadOnly Property Table() As String
		Get
			Return Me.GetType().Name.Substring(3).ToLower()
		End Get
	End Property

	Private ReadOnly Property Key() As String
		Get
			Return Table & "id"
		End Get
	End Property

	''' <summary>
	''' Column name to property, the name compared without regard to case.
	''' </summary>
	Friend ReadOnly Property Columns() As Dictionary(Of String, PropertyInfo)
		Get
			Dim result As New Dictionary(Of String, PropertyInfo)(StringComparer.OrdinalIgnoreCase)
			For Each p As PropertyInfo In Me.GetType().GetProperties()
				If GetType(INullable).IsAssignableFrom(p.PropertyType) Then
					result.Add(p.Name.TrimStart("abcdefghijklmnopqrstuvwxyz".ToCharArray()).ToLower(), p)
				End If
			Next
			Return result
		End Get
	End Property

	''' <summary>
	''' Sets a column's property: DBNull becomes the type's Null, any other value is converted to
	''' the type's value (text in the invariant culture, dates in ISO form).
	''' </summary>
	Friend Sub SetColumn(ByVal p As PropertyInfo, ByVal value As Object)
		If IsDBNull(value) Then
			p.SetValue(Me, p.PropertyType.GetField("Null").GetValue(Nothing), Nothing)
		Else
			Dim valueType As Type = p.PropertyType.GetProperty("Value").PropertyType
			p.SetValue(Me, Activator.CreateInstance(p.PropertyType, Convert.ChangeType(value, valueType, CultureInfo.InvariantCulture)), Nothing)
		End If
	End Sub

	Friend Function Connect() As DbConnection
		Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("edokadb")
		Dim connection As DbConnection = DbProviderFactories.GetFactory(setting.ProviderName).CreateConnection()
		connection.ConnectionString = setting.ConnectionString
		connection.Open()
		Return connection
	End Function

	''' <summary>
	''' A command over the given columns, each value a parameter named after its column.
	''' </summary>
	Private Function Command(ByVal connection As DbConnection, ByVal sql As String, ByVal names As IEnumerable(Of String)) As DbCommand
		Dim columns As Dictionary(Of String, PropertyInfo) = Me.Columns
		Dim result As DbCommand = connection.CreateCommand()
		result.CommandText = sql
		For Each name As String In names
			Dim parameter As DbParameter = result.CreateParameter()
			Dim value As Object = columns(name).GetValue(Me, Nothing)
			parameter.ParameterName = "@" & name
			parameter.Value = If(value.IsNull, DBNull.Value, value.Value)
			result.Parameters.Add(parameter)
		Next
		Return result
	End Function

	Private Function Write(ByVal sql As String, ByVal names As IEnumerable(Of String)) As Boolean
		Using connection As DbConnection = Connect(), statement As DbCommand = Command(connection, sql, names)
			Return statement.ExecuteNonQuery() = 1
		End Using
	End Function

	Private Function Read(ByVal sql As String, ByVal names As IEnumerable(Of String)) As DataTable
		Dim result As New DataTable(Table)
		Using connection As DbConnection = Connect(), statement As DbCommand = Command(connection, sql, names), reader As DbDataReader = statement.ExecuteReader()
			result.Load(reader)
		End Using
		Return result
	End Function

	Public Function Insert() As Boolean Implements ICommonDBAccess.Insert
		Dim names As ICollection(Of String) = Columns.Keys
		Return Write("INSERT INTO " & Table & " (" & String.Join(", ", names) & ") VALUES (@" & String.Join(", @", names) & ")", names)
	End Function

	Public Function Update() As Boolean Implements ICommonDBAccess.Update
		Dim names As ICollection(Of String) = Columns.Keys
		Dim assignments As New List(Of String)
		For Each name As String In names
			assignments.Add(name & " = @" & name)
		Next
		Return Write("UPDATE " & Table & " SET " & String.Join(", ", assignments) & " WHERE " & Key & " = @" & Key, names)
	End Function

	Public Function Delete() As Boolean Implements ICommonDBAccess.Delete
		Return Write("DELETE FROM " & Table & " WHERE " & Key & " = @" & Key, New String() {Key})
	End Function

	''' <summary>
	''' The row of the current key; where found, its values are set onto the properties.
	''' </summary>
	Public Function SelectOne() As DataTable Implements ICommonDBAccess.SelectOne
		Dim result As DataTable = Read("SELECT * FROM " & Table & " WHERE " & Key & " = @" & Key, New String() {Key})
		If result.Rows.Count = 1 Then
			Dim columns As Dictionary(Of String, PropertyInfo) = Me.Columns
			For Each column As DataColumn In result.Columns
				SetColumn(columns(column.ColumnName), result.Rows(0)(column))
			Next
		End If
		Return result
	End Function

	Public Function SelectAll() As DataTable Implements ICommonDBAccess.SelectAll
		Return Read("SELECT * FROM " & Table, New String() {})
	End Function

End Class

End Namespace
