Imports System.Text
Imports System.Data.SqlClient

#Region "Observe/Orient 連線資料定義 "
''' <summary>
''' Holds the settings needed to build a SQL Server connection string. It is Serializable because
''' WELDETOProject.Write saves it inside the project file, password field included.
''' </summary>
<Serializable()> Public Class WELDETOConnectionProfile
    Private m_DataSource As String
    Private m_InitialCatalog As String
    Private m_IntegratedSecurity As Boolean = False
    Private m_PersistSecurityInfo As Boolean = False
    Private m_WorkstationId As String
    ''' <summary>
    ''' This default packet size goes into the connection string unless it is changed.
    ''' </summary>
    Private m_PacketSize As Integer = 4096
    Private m_UserId As String
    Private m_Password As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A data source is always required. With integrated security the user id is not checked;
    ''' otherwise it must be non-empty. VB's = treats Nothing as equal to "", so unset fields also
    ''' fail.
    ''' </summary>
    Public Function IsValidate() As Boolean
        If m_DataSource = "" Then Return False
        If Not m_IntegratedSecurity Then
            If m_UserId = "" Then Return False
        Else
            Return True
        End If

        Return True
    End Function

    Public Property DataSource() As String
        Get
            Return m_DataSource
        End Get
        Set(ByVal Value As String)
            m_DataSource = Value
        End Set
    End Property

    Public Property InitialCatalog() As String
        Get
            Return m_InitialCatalog
        End Get
        Set(ByVal Value As String)
            m_InitialCatalog = Value
        End Set
    End Property

    Public Property IntegratedSecurity() As Boolean
        Get
            Return m_IntegratedSecurity
        End Get
        Set(ByVal Value As Boolean)
            m_IntegratedSecurity = Value
        End Set
    End Property

    Public Property PersistSecurityInfo() As Boolean
        Get
            Return m_PersistSecurityInfo
        End Get
        Set(ByVal Value As Boolean)
            m_PersistSecurityInfo = Value
        End Set
    End Property

    Public Property WorkstationId() As String
        Get
            Return m_WorkstationId
        End Get
        Set(ByVal Value As String)
            m_WorkstationId = Value
        End Set
    End Property

    Public Property PacketSize() As Integer
        Get
            Return m_PacketSize
        End Get
        Set(ByVal Value As Integer)
            m_PacketSize = Value
        End Set
    End Property

    Public Property UserId() As String
        Get
            Return m_UserId
        End Get
        Set(ByVal Value As String)
            m_UserId = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = Value
        End Set
    End Property

#Region "連線字串返回 "
    ''' <summary>
    ''' Builds the string key by key, and integrated security replaces the user id and password
    ''' pairs. For example, source "srv", catalog "db", user "u", password "p" and the defaults give
    ''' "data source=srv;initial catalog=db;user id=u;password=p;persist security
    ''' info=False;workstation id=;packet size=4096;". Values are inserted unchanged.
    ''' </summary>
    Public Function GetConnectionString() As String
        Dim strBuilder As System.Text.StringBuilder
        strBuilder = New StringBuilder
        strBuilder.Append("data source=" & m_DataSource & ";")
        strBuilder.Append("initial catalog=" & m_InitialCatalog & ";")
        If m_IntegratedSecurity Then
            strBuilder.Append("integrated security=SSPI;")
        Else
            strBuilder.Append("user id=" & UserId & ";")
            strBuilder.Append("password=" & m_Password & ";")
        End If
        strBuilder.Append("persist security info=" & m_PersistSecurityInfo.ToString & ";")
        strBuilder.Append("workstation id=" & m_WorkstationId & ";")
        strBuilder.Append("packet size=" & m_PacketSize & ";")
        Return strBuilder.ToString
    End Function
#End Region

#Region "測試資料庫連線 "
    ''' <summary>
    ''' Tests reachability by opening and immediately closing a fresh connection. Only SqlException
    ''' becomes False; other errors, such as an unparsable connection string, reach the caller.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Try
            Dim conn As SqlConnection = GetConnectionObj()
            conn.Open()
            conn.Close()
            Return True
        Catch e As SqlException
            Return False
        End Try
    End Function
#End Region

#Region "返回資料庫連線物件 "
    ''' <summary>
    ''' Returns a new, unopened connection on each call; the caller owns it and must open and
    ''' dispose of it.
    ''' </summary>
    Public Function GetConnectionObj() As SqlConnection
        Return New SqlConnection(GetConnectionString)
    End Function
#End Region
End Class

#End Region
