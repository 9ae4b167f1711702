Imports System.Data.DataSet
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

#Region "Observe/Orient SQL Server 連線類別 "
''' <summary>
''' Takes a snapshot of the database's user tables and their creation times once, during
''' construction; every later lookup reads only this in-memory copy and never queries the server
''' again.
''' </summary>
Public Class SQLTableInfo
    Dim DS As DataSet
    Dim CONN As SqlConnection

    ''' <summary>
    ''' Creates the single table that FillDs and GetTimeStamp reach as Tables(0). Both columns are
    ''' strings, so creation times are kept as text.
    ''' </summary>
    Private Sub initDS()
        Dim DC_TableName As New DataColumn("TableName")
        DC_TableName.DataType = GetType(System.String)

        Dim DC_TimeStamp As New DataColumn("TimeStamp")
        DC_TimeStamp.DataType = GetType(System.String)

        Dim DT As New DataTable("TableInfo")
        DT.Columns.Add(DC_TableName)
        DT.Columns.Add(DC_TimeStamp)

        DS = New DataSet("TableInfoDataSet")
        DS.Tables.Add(DT)
    End Sub

    Private Sub FillDs()
        Dim objDR As DataRow

        ' Closing first lets Open succeed even when the caller passed an already open connection.
        Me.CONN.Close()
        Try
            Me.CONN.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Me.CONN
            cmd.CommandType = CommandType.Text
            ' XTYPE 'U' limits the rows to user tables, and crdate is each table's creation date.
            cmd.CommandText = "SELECT DISTINCT [name],[crdate] from dbo.sysobjects WHERE XTYPE = 'U' AND STATUS >= 0 "
            Dim rdr As SqlDataReader

            ' Because of CloseConnection, closing the reader also closes CONN.
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While rdr.Read
                objDR = DS.Tables(0).NewRow()
                objDR("TableName") = Convert.ToString(rdr("name"))
                ' Convert.ToString formats the date with the current culture, so the stored text,
                ' and what GetTimeStamp returns, depends on the machine's regional settings.
                objDR("TimeStamp") = Convert.ToString(rdr("crdate"))
                DS.Tables(0).Rows.Add(objDR)
            Loop

            rdr.Close()
            Me.CONN.Close()
        Catch ex As SqlException
            ErrMsg(ex.Message)
        End Try
    End Sub

    Public Sub New(ByVal Conn As SqlConnection)
        Me.CONN = Conn
        ' initDS must run before FillDs, because FillDs adds rows to the table that initDS
        ' creates.
        initDS()
        FillDs()
    End Sub

    ''' <summary>
    ''' Scans the rows in order using case-sensitive, ordinal String.Equals and returns the first
    ''' match's text. It throws when no row matches, so callers that expect a missing name must
    ''' catch the exception.
    ''' </summary>
    Public Function GetTimeStamp(ByVal tbName As String) As String
        Dim objDR As DataRow

        For Each objDR In Me.DS.Tables(0).Rows
            If Convert.ToString(objDR("TableName")).Equals(tbName) Then
                Return Convert.ToString(objDR("TimeStamp"))
            End If
        Next

        Throw New Exception("The Table Name is not in the SQLTableInfo class")
    End Function

    Public ReadOnly Property GetTableInfoDataSet() As DataSet
        Get
            Return Me.DS
        End Get
    End Property
End Class

''' <summary>
''' Follows the same snapshot pattern as SQLTableInfo, but lists stored procedures (XTYPE 'P') and
''' keeps schema_ver rather than crdate as the TimeStamp text.
''' </summary>
Public Class SQLStoredProcedureInfo
    Dim DS As DataSet
    Dim CONN As SqlConnection

    Private Sub initDS()
        Dim DC_SPName As New DataColumn("SPName")
        DC_SPName.DataType = GetType(System.String)

        Dim DC_TimeStamp As New DataColumn("TimeStamp")
        DC_TimeStamp.DataType = GetType(System.String)

        Dim DT As New DataTable("TableInfo")
        DT.Columns.Add(DC_SPName)
        DT.Columns.Add(DC_TimeStamp)

        DS = New DataSet("TableInfoDataSet")
        DS.Tables.Add(DT)
    End Sub

    Private Sub FillDs()
        Dim objDR As DataRow

        Me.CONN.Close()
        Try
            Me.CONN.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Me.CONN
            cmd.CommandType = CommandType.Text
            ' Two procedures are left out of the list by name.
            cmd.CommandText = "SELECT DISTINCT [name],[schema_ver] from dbo.sysobjects WHERE XTYPE = 'P' AND STATUS >= 0 AND [name]<>'spWELDETO_SPDescription_get' AND [name]<>'spWELDETO_SPParameter_list'"
            Dim rdr As SqlDataReader

            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While rdr.Read
                objDR = DS.Tables(0).NewRow()
                objDR("SPName") = Convert.ToString(rdr("name"))
                objDR("TimeStamp") = Convert.ToString(rdr("schema_ver"))
                DS.Tables(0).Rows.Add(objDR)
            Loop

            rdr.Close()
            Me.CONN.Close()
        Catch ex As SqlException
            ErrMsg(ex.Message)
        End Try
    End Sub

    Public Sub New(ByVal Conn As SqlConnection)
        Me.CONN = Conn
        initDS()
        FillDs()
    End Sub

    Public Function GetTimeStamp(ByVal spName As String) As String
        Dim objDR As DataRow

        For Each objDR In Me.DS.Tables(0).Rows
            ' DataRow column lookup by name is case-insensitive, so "SpName" finds the SPName
            ' column.
            If Convert.ToString(objDR("SpName")).Equals(spName) Then
                Return Convert.ToString(objDR("TimeStamp"))
            End If
        Next

        Throw New Exception("The Table Name is not in the SQLStoredProcedureInfo class")
    End Function

    Public ReadOnly Property GetStoredProcedureInfoDataSet() As DataSet
        Get
            Return Me.DS
        End Get
    End Property
End Class

#End Region
