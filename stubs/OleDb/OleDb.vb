' Stand-in for the Jet OLE DB provider (System.Data.OleDb with Microsoft.Jet.OLEDB.4.0), which
' can't be had here. These three classes sit in the global namespace, so the program binds them
' before the imported System.Data.OleDb ones; they keep only the members the program calls and
' hand the work to SQLite (Mono.Data.Sqlite). The .mdb files are SQLite databases.
Imports System.Data
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Friend ReadOnly Inner As New SqliteConnection()

    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    ''' <summary>
    ''' Keeps only the Data Source of a Jet connection string, with its backslashes made slashes.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return Inner.ConnectionString
        End Get
        Set(ByVal value As String)
            Dim source As String = ""
            For Each part As String In value.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().ToLowerInvariant() = "data source" Then
                    source = pair(1).Trim().Replace("\", "/")
                End If
            Next
            Inner.ConnectionString = "Data Source=" & source & ";FailIfMissing=True"
        End Set
    End Property

    Public Sub Open()
        Inner.Open()
    End Sub

    Public Sub Close()
        Inner.Close()
    End Sub
End Class

Public Class OleDbCommand
    Friend ReadOnly Inner As SqliteCommand

    Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
        Inner = New SqliteCommand(commandText, connection.Inner)
    End Sub

    Public Property CommandType As CommandType
        Get
            Return Inner.CommandType
        End Get
        Set(ByVal value As CommandType)
            Inner.CommandType = value
        End Set
    End Property

    ''' <summary>
    ''' SQLite binds "?" by position, as OLE DB does, whatever name a parameter is added under.
    ''' </summary>
    Public ReadOnly Property Parameters As OleDbParameterCollection
        Get
            Return New OleDbParameterCollection(Inner.Parameters)
        End Get
    End Property

    Public Function ExecuteNonQuery() As Integer
        Return Inner.ExecuteNonQuery()
    End Function
End Class

Public Class OleDbParameterCollection
    Private ReadOnly m_inner As SqliteParameterCollection

    Friend Sub New(ByVal inner As SqliteParameterCollection)
        m_inner = inner
    End Sub

    Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
        m_inner.AddWithValue(parameterName, value)
    End Sub
End Class

Public Class OleDbDataAdapter
    Private ReadOnly m_sql As String
    Private ReadOnly m_connection As OleDbConnection

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
        m_sql = selectCommandText
        m_connection = selectConnection
    End Sub

    Public Function Fill(ByVal dataSet As DataSet) As Integer
        Using adapter As New SqliteDataAdapter(m_sql, m_connection.Inner)
            Return adapter.Fill(dataSet)
        End Using
    End Function
End Class
