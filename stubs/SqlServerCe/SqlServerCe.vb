' Stand-in for SQL Server Compact's ADO.NET provider (System.Data.SqlServerCe): connection, command,
' reader, data adapter and command builder as far as the program uses them, handing on to SQLite
' (Mono.Data.Sqlite). The connection string's Data Source names the SQLite file, which must exist
' as an .sdf must; Password, File Mode, Max Database Size and other keys are ignored.

Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Friend ReadOnly Inner As New SqliteConnection()

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Dim objIn As New DbConnectionStringBuilder()
            objIn.ConnectionString = connectionString
            Dim objOut As New SqliteConnectionStringBuilder()
            If objIn.ContainsKey("Data Source") Then objOut.DataSource = CStr(objIn("Data Source"))
            objOut.FailIfMissing = True
            Inner.ConnectionString = objOut.ConnectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ''' <summary>
        ''' Dispose here is a plain method: unlike the real SqlCeConnection, which is a DbConnection
        ''' and so IDisposable, this class implements no interface, so it cannot be the resource of
        ''' a Using block.
        ''' </summary>
        Public Sub Dispose()
            Inner.Dispose()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand(Inner.CreateCommand())
        End Function
    End Class

    Public Class SqlCeCommand
        Friend ReadOnly Inner As SqliteCommand
        Private ReadOnly m_colParameters As SqlCeParameterCollection

        Friend Sub New(objInner As SqliteCommand)
            Inner = objInner
            m_colParameters = New SqlCeParameterCollection(objInner.Parameters)
        End Sub

        Public Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public ReadOnly Property Parameters As SqlCeParameterCollection
            Get
                Return m_colParameters
            End Get
        End Property

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly m_colInner As SqliteParameterCollection

        Friend Sub New(colInner As SqliteParameterCollection)
            m_colInner = colInner
        End Sub

        ''' <summary>
        ''' Hands back the SQLite parameter typed as DbParameter, where the real
        ''' SqlCeParameterCollection.AddWithValue returns a SqlCeParameter.
        ''' </summary>
        Public Function AddWithValue(parameterName As String, value As Object) As DbParameter
            Return m_colInner.AddWithValue(parameterName, value)
        End Function

        Public Sub Clear()
            m_colInner.Clear()
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly m_rdrInner As SqliteDataReader

        Friend Sub New(rdrInner As SqliteDataReader)
            m_rdrInner = rdrInner
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return m_rdrInner(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return m_rdrInner.Read()
        End Function

        Public Sub Close()
            m_rdrInner.Close()
        End Sub
    End Class

    ''' <summary>Fill opens a closed connection and closes it again, as ADO.NET adapters do.</summary>
    Public Class SqlCeDataAdapter
        Friend ReadOnly Inner As SqliteDataAdapter
        Private ReadOnly m_cmdSelect As SqlCeCommand

        Public Sub New(selectCommandText As String, selectConnection As SqlCeConnection)
            Inner = New SqliteDataAdapter(selectCommandText, selectConnection.Inner)
            m_cmdSelect = New SqlCeCommand(Inner.SelectCommand)
        End Sub

        Public ReadOnly Property SelectCommand As SqlCeCommand
            Get
                Return m_cmdSelect
            End Get
        End Property

        Public Function Fill(dataTable As DataTable) As Integer
            Return Inner.Fill(dataTable)
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            Return Inner.Update(dataTable)
        End Function

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    ''' <summary>Gives the adapter the INSERT, UPDATE and DELETE commands that Update needs.</summary>
    Public Class SqlCeCommandBuilder
        Private ReadOnly m_objInner As SqliteCommandBuilder

        Public Sub New(adapter As SqlCeDataAdapter)
            m_objInner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Sub Dispose()
            m_objInner.Dispose()
        End Sub
    End Class

End Namespace
