' Reads and writes the application's Access settings through OLE DB. Read_Port and Save_Port keep
' one port name per device kind in the cfg.mdb file beside the executable. They pick the table
' with the key "HART" or the controller key. getDataFromDB and UpdateDB run caller-supplied SQL
' against ConnStr, which has to be assigned before either is called. Each call makes its own
' connection and closes it before returning, so none stays open between calls.
Imports System.Data.OleDb
Imports System.Data.Common
Module mdDataBase
    ''' <summary>
    ''' Reassigned on every getDataFromDB call, so these hold the connection, adapter and result of
    ''' the most recent query.
    ''' </summary>
    Public dataConnection As OleDbConnection
    Public dataAdapter As OleDbDataAdapter
    Public dataSet As DataSet
    Public ConnStr As String
    Public PortDBSourceStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\cfg.mdb"

    ''' <summary>
    ''' Returns the first column of the first row of the chosen table, or "Err" when anything
    ''' throws. An unknown typeStr leaves SQLstr empty so Fill fails, and an empty table makes
    ''' Rows(0) fail.
    ''' </summary>
    Public Function Read_Port(ByVal typeStr As String) As String
        Dim SQLstr As String = ""
        Select Case typeStr
            Case "HART"
                SQLstr = "select * from Hart"
            Case "控制器"
                SQLstr = "select * from Controls"
        End Select
        Try
            Dim PortDBSource As OleDbConnection = New OleDbConnection
            PortDBSource.ConnectionString = PortDBSourceStr
            Dim dataAdapter As New OleDbDataAdapter(SQLstr, PortDBSource)
            Dim dataSet As New DataSet
            dataSet.Clear()
            dataAdapter.Fill(dataSet)
            PortDBSource.Close()
            If dataSet Is Nothing Then
                Return "Err"
            End If
            Return CStr(dataSet.Tables(0).Rows(0).Item(0))
        Catch ex As Exception
            Return "Err"
        End Try
    End Function

    ''' <summary>
    ''' Writes portNum into every row of the chosen table, since the update has no WHERE clause. An
    ''' unknown typeStr makes the command fail, which shows the message and returns False.
    ''' </summary>
    Public Function Save_Port(ByVal typeStr As String, ByVal portNum As String) As Boolean
        Dim PortDBSource As OleDbConnection = New OleDbConnection(PortDBSourceStr)
        Dim SQLstr As String = ""
        Select Case typeStr
            Case "HART"
                SQLstr = "update Hart set portname=?"
            Case "控制器"
                SQLstr = "update Controls set portname=?"
        End Select
        Try
            Dim dbcommand As New OleDbCommand(SQLstr, PortDBSource)
            dbcommand.CommandType = CommandType.Text
            ' OLE DB binds parameters by position, so this fills the single ? whatever its name;
            ' Nothing is sent as an empty string.
            dbcommand.Parameters.AddWithValue("@portname", If(portNum, ""))
            PortDBSource.Open()
            dbcommand.ExecuteNonQuery()
            PortDBSource.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            PortDBSource.Close()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the DataSet only when its first table has rows. An empty result and an error both
    ''' return Nothing, the error after a message box, so callers must test for Nothing.
    ''' </summary>
    Public Function getDataFromDB(ByVal sqlstr As String) As DataSet
        Try
            dataConnection = New OleDbConnection
            dataConnection.ConnectionString = ConnStr
            dataAdapter = New OleDbDataAdapter(sqlstr, dataConnection)
            dataSet = New DataSet
            dataSet.Clear()
            dataAdapter.Fill(dataSet)
            dataConnection.Close()
            If dataSet.Tables(0).Rows.Count > 0 Then
                Return dataSet
            Else
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            dataConnection.Close()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs any non-query SQL text; True means it executed without throwing.
    ''' </summary>
    Public Function UpdateDB(ByVal sqlstr As String) As Boolean
        Dim sqlconnection As OleDbConnection = New OleDbConnection(ConnStr)
        Try
            Dim dbcommand As New OleDbCommand(sqlstr, sqlconnection)
            dbcommand.CommandType = CommandType.Text
            sqlconnection.Open()
            dbcommand.ExecuteNonQuery()
            sqlconnection.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            sqlconnection.Close()
            Return False
        End Try
        Return True
    End Function

End Module
