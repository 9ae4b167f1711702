Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.SqlClient

#Region "Observe/Orient 工程定義類別 "
''' <summary>
''' Is the root of a saved project: Write serializes the project info, connection profile and
''' namespace profile together.
''' </summary>
<Serializable()> Public Class WELDETOProject
    Private m_PrjInfo As WELDETOProjectInfo
    Private m_ConnProfile As WELDETOConnectionProfile
    Private m_NsProfile As WELDETONamespaceProfile

    Public Sub New()
    End Sub

    ''' <summary>
    ''' ProjectInfo must be set first. Creates the folder of each of the project, DLL and document
    ''' paths, then writes this whole object graph with BinaryFormatter, so every referenced type
    ''' must be Serializable. FileMode.Create overwrites an existing project file.
    ''' </summary>
    Public Sub Write()
        Dim project_file_path As String
        Dim dll_location_path As String
        Dim document_path As String

        project_file_path = Path.GetDirectoryName(m_PrjInfo.ProjectFileLocation)
        dll_location_path = Path.GetDirectoryName(m_PrjInfo.DllOutputLocation)
        document_path = Path.GetDirectoryName(m_PrjInfo.DocumentLocation)

        If Not Directory.Exists(project_file_path) Then Directory.CreateDirectory(project_file_path)
        If Not Directory.Exists(dll_location_path) Then Directory.CreateDirectory(dll_location_path)
        If Not Directory.Exists(document_path) Then Directory.CreateDirectory(document_path)
        Dim strmSave As New FileStream(m_PrjInfo.ProjectFileLocation, FileMode.Create)
        Dim fmtr As New BinaryFormatter
        fmtr.Serialize(strmSave, Me)
        strmSave.Close()
        InfoMsg("The Project is created successfully at [" & m_PrjInfo.ProjectFileLocation & "] !")
    End Sub

    Public Property ProjectInfo() As WELDETOProjectInfo
        Get
            Return m_PrjInfo
        End Get
        Set(ByVal Value As WELDETOProjectInfo)
            m_PrjInfo = Value
        End Set
    End Property

    Public Property ConnectionProfile() As WELDETOConnectionProfile
        Get
            Return m_ConnProfile
        End Get
        Set(ByVal Value As WELDETOConnectionProfile)
            m_ConnProfile = Value
        End Set
    End Property

    Public Property NamespaceProfile() As GALMETIA.WELDETONamespaceProfile
        Get
            Return m_NsProfile
        End Get
        Set(ByVal Value As GALMETIA.WELDETONamespaceProfile)
            m_NsProfile = Value
        End Set
    End Property

End Class
#End Region

#Region "Stored Procedure 類別定義 "
''' <summary>
''' Describes one stored procedure: its name, its parameter list, and a result schema that
''' GetReturnResultSchema reads from the server.
''' </summary>
<Serializable()> Public Class WELDETOStoredProcedureClassProfile
    Inherits WELDETOClassProfile

    Private m_SpName As String
    Private m_Parameter As WELDETOClassContent
    Private m_Return_Type As WELDETOClassProfileReturnType
    Private m_Return As WELDETOClassContent

    ''' <summary>
    ''' Both contents are created here, so Parameters and ReturnResultSchema are never Nothing.
    ''' </summary>
    Public Sub New()
        m_Parameter = New WELDETOClassContent
        m_Return = New WELDETOClassContent
    End Sub

    Public Property StoredProcedureName() As String
        Get
            Return m_SpName
        End Get
        Set(ByVal Value As String)
            m_SpName = Value
        End Set
    End Property

    Public ReadOnly Property Parameters() As WELDETOClassContent
        Get
            Return m_Parameter
        End Get
    End Property

#Region "返回資料型別 "
    Public Property ReturnType() As WELDETOClassProfileReturnType
        Get
            Return m_Return_Type
        End Get
        Set(ByVal Value As WELDETOClassProfileReturnType)
            m_Return_Type = Value
        End Set
    End Property

    Public ReadOnly Property ReturnResultSchema() As WELDETOClassContent
        Get
            Return m_Return
        End Get
    End Property

    ''' <summary>
    ''' Calls the procedure with each parameter named "@" plus its Name and set to its Default
    ''' value, and lets SqlDataAdapter.FillSchema read the result set's column layout into o_Table.
    ''' The old schema is then cleared and replaced with one entry per result column.
    ''' </summary>
    Public Sub GetReturnResultSchema(ByVal oConn As SqlConnection)
        Dim cmd As SqlCommand
        Dim adamanager As SqlDataAdapter
        Dim o_Table As DataTable

        ' Opens the connection only if needed, but the Finally below closes it either way, so a
        ' connection the caller passed in open comes back closed.
        If Not oConn.State = ConnectionState.Open Then oConn.Open()

        o_Table = New DataTable
        cmd = New SqlCommand
        cmd.Connection = oConn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = StoredProcedureName
        cmd.Parameters.Clear()

        ' Reads parameters from the first table of the Parameters content, using its Name and
        ' Default columns.
        For Each row As DataRow In Parameters.GetClassContentDataSet.Tables(0).Rows
            cmd.Parameters.Add("@" & Convert.ToString(row("Name")), row("Default"))
        Next

        adamanager = New SqlDataAdapter(cmd)
        Try
            adamanager.FillSchema(o_Table, SchemaType.Mapped)
        Finally
            oConn.Close()
        End Try

        ReturnResultSchema.Clear()

        For Each column As DataColumn In o_Table.Columns
            ReturnResultSchema.AddContent(column.ColumnName, column.DataType, column.MaxLength, column.AllowDBNull, Convert.ToString(column.DefaultValue), "The result recordset column from " & StoredProcedureName, "", "")
        Next


    End Sub
#End Region

    ''' <summary>
    ''' Delegates to the C# generator, which receives TabSize before TabIndent, the reverse of this
    ''' method's parameter order.
    ''' </summary>
    Public Overrides Function ToCode_CS(ByVal TabIndent As Integer, ByVal TabSize As Integer) As String
        Dim ToCodeFac As GenerateCode_CS_ForStoredProcedure
        ToCodeFac = New GenerateCode_CS_ForStoredProcedure(Me, TabSize, TabIndent)
        Return ToCodeFac.ToCodeString
    End Function

End Class
#End Region

#Region "Table 類別定義 "
''' <summary>
''' Describes one table; GetTableContent reads its column list from the server.
''' </summary>
<Serializable()> Public Class WELDETOTableClassProfile
    Inherits WELDETOClassProfile

    Private m_TableName As String
    Private m_TableContent As WELDETOClassContent

    Public Sub New()
        m_TableContent = New WELDETOClassContent
    End Sub

    Public Property TableName() As String
        Get
            Return m_TableName
        End Get
        Set(ByVal Value As String)
            m_TableName = Value
        End Set
    End Property

    Public ReadOnly Property TableContent() As WELDETOClassContent
        Get
            Return m_TableContent
        End Get
    End Property

    ''' <summary>
    ''' Reads the table's columns without any rows and replaces TableContent with one entry per
    ''' column. The connection is opened if needed and closed at the end.
    ''' </summary>
    Public Sub GetTableContent(ByVal oConn As SqlConnection)
        Dim cmd As SqlCommand
        Dim adamanager As SqlDataAdapter
        Dim o_Table As DataTable

        o_Table = New DataTable

        If Not oConn.State = ConnectionState.Open Then oConn.Open()

        cmd = New SqlCommand
        cmd.Connection = oConn
        cmd.CommandType = CommandType.Text
        ' WHERE 1=0 returns no rows, only the column layout. Doubling "]" keeps the name inside
        ' one bracketed identifier, so "a]b" becomes "[a]]b]".
        cmd.CommandText = "SELECT * FROM [" & Replace(Me.m_TableName, "]", "]]") & "] WHERE 1=0"

        cmd.Parameters.Clear()
        adamanager = New SqlDataAdapter(cmd)
        adamanager.FillSchema(o_Table, SchemaType.Mapped)

        Me.m_TableContent.Clear()
        For Each column As DataColumn In o_Table.Columns

            Me.m_TableContent.AddContent(column.ColumnName, column.DataType, column.MaxLength, column.AllowDBNull, Convert.ToString(column.DefaultValue), "The result recordset column from " & Me.m_TableName, "", "")
        Next

        oConn.Close()
    End Sub

    ''' <summary>
    ''' Like the stored-procedure version, this passes TabSize before TabIndent to the generator.
    ''' </summary>
    Public Overrides Function ToCode_CS(ByVal TabIndent As Integer, ByVal TabSize As Integer) As String
        Dim ToCodeFac As GenerateCode_CS_ForTable
        ToCodeFac = New GenerateCode_CS_ForTable(Me, TabSize, TabIndent)
        Return ToCodeFac.ToCodeString
    End Function

    ''' <summary>
    ''' Returns the creation date of the user table named TableName as text in the current culture's
    ''' format, or "" when no user table has that name. The connection is closed first so that Open
    ''' succeeds even if it was passed in open, and it is closed again before returning.
    ''' </summary>
    Public Function GetTimeStamp(ByVal oConn As SqlConnection) As String

        If Not IsNothing(oConn) Then oConn.Close()
        oConn.Open()

        Dim strRC As String = ""

        Dim cmd As New SqlCommand
        cmd.Connection = oConn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT crdate FROM dbo.sysobjects WHERE [name]=@name AND xtype='U'"
        ' If maps a Nothing name to "", which matches no table, so the method returns "".
        cmd.Parameters.AddWithValue("@name", If(Me.TableName, ""))
        Dim dr As SqlDataReader

        dr = cmd.ExecuteReader()
        If dr.Read Then
            strRC = Convert.ToString(dr("crdate"))
        End If

        oConn.Close()

        Return strRC

    End Function
End Class
#End Region
