' Lists the stored procedures reported by a SQL Server connection in a tree and lets the user add
' or update them as stored-procedure class profiles inside a WELDETOProject. SetWELDETOProject
' stores the project and parent form, then GetStoredProcedureFromWELDETOProject rebuilds the tree,
' marking each procedure by whether the project's namespace tree already holds it and whether its
' timestamp still matches. A double-click goes through AddStoredProcedurefile, which calls the
' shared GiveMeStoredProcedureProfile to build a profile from the database and hands it to the
' parent form. GiveMeStoredProcedureProfile reads a header, then a parameter list, and for
' recordset procedures runs the procedure once with default values to capture its result columns.
' The SpInfo object built during a refresh is reused for timestamp lookups, so a refresh must come
' before any add.
Imports System.Data.SqlClient

Public Class UC_MAIN_StoredProecdureView
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set by SetWELDETOProject and cleared by CloseWELDETOProject; the tree refresh silently does
    ''' nothing while it is Nothing.
    ''' </summary>
    Private oProject As WELDETOProject
    ''' <summary>
    ''' Rebuilt on every tree refresh and reused by AddStoredProcedurefile to read current
    ''' timestamps, so it reflects the connection as of the last refresh.
    ''' </summary>
    Private SpInfo As SQLStoredProcedureInfo
    ''' <summary>
    ''' Parent form that supplies the currently chosen namespace and receives new class profiles; it
    ''' is only set through SetWELDETOProject.
    ''' </summary>
    Private frmParent As FrmMain

    Public Sub New()
        MyBase.New()

        '這個呼叫是 Windows Form 設計工具所需要的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定。

    End Sub

    ''' <summary>
    ''' Both fields must be assigned before the refresh call, because the refresh reads oProject and
    ''' later handlers read frmParent.
    ''' </summary>
    Public Sub SetWELDETOProject(ByVal o As WELDETOProject, ByVal f As FrmMain)
        Me.frmParent = f
        Me.Enabled = True
        Me.oProject = o
        Call Me.GetStoredProcedureFromWELDETOProject()
    End Sub

    ''' <summary>
    ''' Disabling the control blocks user clicks while oProject is Nothing, since the double-click
    ''' handler reads oProject without a null check.
    ''' </summary>
    Public Sub CloseWELDETOProject()
        Me.Enabled = False
        Me.oProject = Nothing
        Me.TreeView1.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree under one root node whose image index is 0. Each child's image index
    ''' encodes its state: 1 when the procedure is absent from the project, 3 when present with an
    ''' equal stored timestamp, 2 when present with a different one. For example, a procedure found
    ''' in the project whose database timestamp changed since it was added appears with index 2.
    ''' </summary>
    Public Sub GetStoredProcedureFromWELDETOProject()
        If Not IsNothing(Me.oProject) Then
            ' A fresh info object is created on each refresh, so the list and the timestamps used
            ' later both come from the latest query.
            SpInfo = New SQLStoredProcedureInfo(Me.oProject.ConnectionProfile.GetConnectionObj)
            Me.TreeView1.Nodes.Clear()

            Dim tn As New TreeNode("SQL Server:" & Me.oProject.ConnectionProfile.DataSource, 0, 0)

            Dim founded As Boolean
            Dim drtmp As DataRow
            Dim spTmp As WELDETOStoredProcedureClassProfile

            ' Only the first table of the info data set is read; each row must carry SpName and
            ' TimeStamp columns.
            For Each drtmp In Me.SpInfo.GetStoredProcedureInfoDataSet.Tables(0).Rows
                ' The lookup walks the project's whole namespace tree by procedure name, not just
                ' the namespace currently chosen on the parent form.
                spTmp = oProject.NamespaceProfile.RootNamespace.FindSPinTree(Convert.ToString(drtmp("SpName")))
                founded = Not IsNothing(spTmp)

                If founded Then
                    ' Compares the timestamp saved in the profile with the one the server reports
                    ' now; any difference, including a missing value, yields the changed state.
                    If spTmp.TimeStamp.Equals(drtmp("TimeStamp")) Then
                        ' Known procedures are shown by the profile's StoredProcedureName, which
                        ' is the text later passed back to FindSPinTree on double-click.
                        tn.Nodes.Add(New TreeNode(spTmp.StoredProcedureName, 3, 3))
                    Else
                        tn.Nodes.Add(New TreeNode(spTmp.StoredProcedureName, 2, 2))
                    End If

                Else
                    tn.Nodes.Add(New TreeNode(Convert.ToString(drtmp("SpName")), 1, 1))
                End If
            Next

            TreeView1.Nodes.Add(tn)
            ' Expanding after the node is attached makes every procedure visible without a click.
            tn.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' The guards run in order: a dead connection aborts first, then a missing selection or the
    ''' root node (image index 0) is ignored, then a namespace must be chosen on the parent form
    ''' even when the procedure already exists elsewhere.
    ''' </summary>
    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Dim spName As String
        If Me.oProject.ConnectionProfile.IsConnectionAvailable = False Then
            ExclMsg("Connection is fail.. operation is abort!")
            Exit Sub
        End If
        If IsNothing(Me.TreeView1.SelectedNode) OrElse Me.TreeView1.SelectedNode.ImageIndex = 0 Then Exit Sub
        If IsNothing(Me.frmParent.GetCurrentNamespace) Then
            Call InfoMsg("You should choose a namespace first!")
            Exit Sub
        End If
        spName = Me.TreeView1.SelectedNode.Text()
        Call AddStoredProcedurefile(spName)
    End Sub

    ''' <summary>
    ''' Decides between update and append. A procedure already in the project is compared with the
    ''' server timestamp; if it differs and the user agrees, a replacement profile is built in the
    ''' old profile's namespace. An unknown procedure, after confirmation, is built and added to the
    ''' namespace currently chosen on the parent form. Either success path refreshes the tree so the
    ''' node states match the project.
    ''' </summary>
    Private Sub AddStoredProcedurefile(ByVal spName As String)

        Dim sp As Boolean
        Dim strTimeStamp As String
        Dim namesp As WELDETONamespace
        Dim foundedsp As WELDETOStoredProcedureClassProfile

        sp = False

        foundedsp = Me.oProject.NamespaceProfile.RootNamespace.FindSPinTree(spName)
        sp = Not IsNothing(foundedsp)

        If sp Then
            'check the stored-procedure is changed
            strTimeStamp = Me.SpInfo.GetTimeStamp(foundedsp.StoredProcedureName)
            If foundedsp.TimeStamp.Equals(strTimeStamp) Then
                Call InfoMsg(foundedsp.StoredProcedureName & " is latest!")
            Else
                If YesNoMsg(foundedsp.StoredProcedureName & " need to update. Do you want to update it to Obbligato Project?") = MsgBoxResult.Yes Then
                    ' Kept before the build so the replacement lands in the same namespace as the
                    ' profile it replaces.
                    namesp = foundedsp.OwnedNamespace
                    '加入新的SP
                    Dim spnew As WELDETOStoredProcedureClassProfile
                    spnew = GiveMeStoredProcedureProfile(oProject, spName, foundedsp.OwnedNamespace, strTimeStamp)
                    If IsNothing(spnew) Then
                        ExclMsg(spName & " is not recognized!")
                    Else
                        'remove old one, only once its replacement is built
                        namesp.RemoveClassProfile(foundedsp.ClassName)
                        frmParent.AddClassProfile(namesp, spnew)
                        Call Me.GetStoredProcedureFromWELDETOProject()
                    End If
                End If
            End If
        Else
            If YesNoMsg(spName & " is not exist in Obbligato Project. Do you want to append it to Obbligato Project?") = MsgBoxResult.Yes Then
                Dim spnew As WELDETOStoredProcedureClassProfile
                ' The timestamp is fetched now, so the new profile records the server's current
                ' value.
                spnew = GiveMeStoredProcedureProfile(oProject, spName, frmParent.GetCurrentNamespace, SpInfo.GetTimeStamp(spName))
                If IsNothing(spnew) Then
                    ExclMsg(spName & " can not be added.")
                Else
                    frmParent.AddClassProfile(frmParent.GetCurrentNamespace, spnew)
                    Call Me.GetStoredProcedureFromWELDETOProject()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared, so other forms can build a profile without this control. It sets the name, class
    ''' name, timestamp and namespace first, then queries the database in three phases that each
    ''' open and close the connection: a header check, a parameter list, and an optional trial run.
    ''' Any failure it reports shows a message and returns Nothing; only SqlException is caught
    ''' here, so other exceptions reach the caller after the Finally block closes the connection.
    ''' </summary>
    Public Shared Function GiveMeStoredProcedureProfile(ByRef oProject As WELDETOProject, ByVal spName As String, ByVal ns As WELDETONamespace, ByVal strTimeStamp As String) As WELDETOStoredProcedureClassProfile
        Dim stp As New WELDETOStoredProcedureClassProfile

        stp.OwnedNamespace = ns
        '取得讀取SP header 和 parameters資訊的 SP 參數
        Dim ConnObj As SqlConnection
        ConnObj = oProject.ConnectionProfile.GetConnectionObj
        Dim scm As SqlCommand = New SqlCommand
        Dim sdr As SqlDataReader
        ' The two output parameters carry a status word and a message back from the helper
        ' procedures; the same three parameter objects are reused in both helper calls.
        Dim par_msg1 As SqlParameter = New SqlParameter("@MSG1", SqlDbType.NVarChar, 100)
        Dim par_msg2 As SqlParameter = New SqlParameter("@MSG2", SqlDbType.NVarChar, 100)
        Dim par_objName As SqlParameter = New SqlParameter("@objName", spName)
        Dim prm As SqlParameter = Nothing
        par_msg1.Direction = ParameterDirection.Output
        par_msg2.Direction = ParameterDirection.Output

        stp.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.STORED_PROCEDURE
        ' With the prefix option on, a procedure named X under prefix P gets class name PX, while
        ' StoredProcedureName stays X, so lookups by procedure name still work.
        If oProject.ProjectInfo.AddSpPrefix Then
            stp.ClassName = oProject.ProjectInfo.SpPrefix & spName
        Else
            stp.ClassName = spName
        End If

        stp.TimeStamp = strTimeStamp
        stp.StoredProcedureName = spName
        stp.OwnedNamespace = ns

        Try
            ' Open is called only when needed because calling it on an already open connection
            ' throws.
            If ConnObj.State <> ConnectionState.Open Then ConnObj.Open()

            scm.Connection = ConnObj
            scm.CommandType = CommandType.StoredProcedure
            scm.CommandText = "spWELDETO_SPDescription_get"
            scm.Parameters.Add(par_msg1)
            scm.Parameters.Add(par_msg2)
            scm.Parameters.Add(par_objName)
            ' Runs once just to fill the output parameters, then the same command runs again below
            ' as a reader for the header row.
            scm.ExecuteNonQuery()
            ' Anything other than SUCCESS after trimming, including a DBNull output converted to
            ' an empty string, rejects the procedure and returns Nothing; the Finally block still
            ' closes the connection.
            If Not Convert.ToString(par_msg1.Value).Trim.Equals("SUCCESS") Then
                Call ExclMsg("The " & stp.StoredProcedureName & " is not qualfied by Obbligato specification. Check if you have the correct header in stored-procedure." & vbCrLf & "Obbligato Message:" & Convert.ToString(par_msg2.Value))
                Return Nothing
            End If

            sdr = scm.ExecuteReader
            If sdr.Read Then
                ' Only the first header row is read; its remark becomes the profile description.
                stp.Description = Convert.ToString(sdr("WELDETO_Remark")).Trim
                ' An WELDETO_Result value other than these three leaves ReturnType unchanged. No
                ' header row leaves both Description and ReturnType unset.
                Select Case Convert.ToString(sdr("WELDETO_Result")).Trim
                    Case "VOID"
                        stp.ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.VOID
                    Case "SCALAR"
                        stp.ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR
                    Case "RECORDSET"
                        stp.ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET
                End Select
            End If
            ' The reader is closed before the command and connection are reused, because an open
            ' reader keeps the connection busy for other commands.
            sdr.Close()
            '多加此行，是為了讓ODBC可以在使用時，順利終止資料庫連線
            ConnObj.Close()

            sdr = Nothing
            ' Collects one SqlParameter per listed procedure parameter, each holding its default
            ' value, so the procedure can later be run for its result schema.
            Dim cmdExec As SqlCommand = New SqlCommand

            'SP header info is got by out_object = spWELDETO_SPDescripnion_get
            'SP params list  info is got by spWELDETO_SPParameter_list 
            If ConnObj.State <> ConnectionState.Open Then ConnObj.Open()
            scm.Connection = ConnObj
            scm.CommandType = CommandType.StoredProcedure
            scm.CommandText = "dbo.spWELDETO_SPParameter_list"
            ' Clearing first is needed because each parameter object is still in this collection
            ' from the header call, and adding it again would throw; their old output values are
            ' replaced by this call.
            scm.Parameters.Clear()
            scm.Parameters.Add(par_msg1)
            scm.Parameters.Add(par_msg2)
            scm.Parameters.Add(par_objName)
            scm.ExecuteNonQuery()
            sdr = scm.ExecuteReader
            cmdExec.Parameters.Clear()
            ' Each row describes one parameter of the target procedure. The two status parameters
            ' are passed to cmdExec with their raw defaults but are not recorded in the profile;
            ' every other parameter is validated, recorded in stp.Parameters and turned into a
            ' typed SqlParameter.
            Do While sdr.Read()
                If Not Convert.ToString(sdr("SP_name")).Trim.Equals("@MSG1") And Not Convert.ToString(sdr("SP_name")).Trim.Equals("@MSG2") Then
                    ' An enumeration list is allowed only when the SQL type maps to String; for
                    ' example an int parameter with a non-empty SP_enum stops the whole build.
                    If Convert.ToString(sdr("SP_enum")).Length > 0 And Not SQLDbType2DotNetType(Convert.ToString(sdr("SP_type"))).Equals(GetType(String)) Then
                        ExclMsg("The enumeration must work with char/nchar/varchar/nvarchar types.")
                        Return Nothing
                    End If

                    Dim bIsNUll As Boolean
                    ' Treats a default written as null in any letter case, or a database null, as
                    ' nullable; the text is not trimmed at this step.
                    If Convert.ToString(sdr("SP_default")).ToLower.Equals("null") Or IsDBNull(sdr("SP_default")) Then
                        bIsNUll = True
                    Else
                        bIsNUll = False
                    End If

                    Dim lngth As Int32 = 0
                    Try
                        ' A length that cannot be converted is accepted only for ntext, which then
                        ' gets Int32.MaxValue; any other type throws an exception that is not
                        ' caught inside this function.
                        lngth = Convert.ToInt32(sdr("SP_length"))
                    Catch ex As Exception
                        If Convert.ToString(sdr("SP_type")).ToLower = "ntext" Then
                            lngth = Int32.MaxValue
                        Else
                            Throw New Exception("詭異的例外！")
                        End If
                    End Try

                    ' The profile entry is recorded before the default value is converted below,
                    ' but if conversion fails the whole profile is discarded by returning Nothing.
                    stp.Parameters.AddContent(Convert.ToString(sdr("SP_name")), _
                                              SQLDbType2DotNetType(Convert.ToString(sdr("SP_type"))), _
                                              lngth, _
                                              bIsNUll, _
                                              Convert.ToString(sdr("SP_default")), _
                                              Convert.ToString(sdr("SP_description")), _
                                              Convert.ToString(sdr("SP_enum")), _
                                              Convert.ToString(sdr("SP_type")))

                    Try
                        ' Converts the default text to the CLR type matching the SQL type; a
                        ' trimmed, case-insensitive null becomes DBNull. Binary, image,
                        ' sql_variant, timestamp, uniqueidentifier and varbinary always get DBNull
                        ' regardless of default. Char-like types take their size from SP_length.
                        ' Any unlisted type throws, which the Catch below turns into a message and
                        ' a Nothing result.
                        Select Case LCase(Convert.ToString(sdr("SP_Type")))
                            Case "bigint"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.BigInt)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToInt64(sdr("SP_Default"))
                                End If

                            Case "binary"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Binary)
                                prm.Value = System.DBNull.Value
                            Case "bit"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Bit)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    Try

                                        ' Any integer other than 0 counts as True, so a default of
                                        ' 5 gives True and 0 gives False; non-numeric or
                                        ' out-of-range text is rethrown with the parameter name.
                                        If Convert.ToInt32(sdr("SP_Default")) = 0 Then
                                            prm.Value = False
                                        Else
                                            prm.Value = True
                                        End If
                                    Catch ex As System.FormatException
                                        Throw New Exception("Failure on parsing bit value of @" & CStr(sdr("SP_name")) & " due to format exception , please check your default value.")
                                    Catch ex As System.OverflowException
                                        Throw New Exception("Failure on parsing bit value of @" & CStr(sdr("SP_name")) & " due to overflow exception, please check your default value.")
                                    End Try
                                End If
                            Case "char"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Char, CInt(sdr("SP_length")))
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case "datetime"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.DateTime)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    Try
                                        prm.Value = Convert.ToDateTime(sdr("SP_Default"))
                                    Catch ex As System.FormatException
                                        Throw New Exception("Failure on parsing datetime value of @" & CStr(sdr("SP_name")) & " due to format exception , please check your default value.")
                                    Catch ex As System.OverflowException
                                        Throw New Exception("Failure on parsing datetime value of @" & CStr(sdr("SP_name")) & " due to overflow exception, please check your default value.")
                                    End Try
                                End If
                            Case "decimal"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Decimal)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToDecimal(sdr("SP_Default"))
                                End If
                            Case "float"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Float)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToSingle(sdr("SP_Default"))
                                End If
                            Case "image"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Image)
                                prm.Value = System.DBNull.Value
                            Case "int"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Int)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToInt32(sdr("SP_Default"))

                                End If
                            Case "money"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Money)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToDecimal(sdr("SP_Default"))
                                End If
                            Case "nchar"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.NChar, CInt(sdr("SP_length")))
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case "ntext"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.NText)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case "numeric"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Decimal)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToDecimal(sdr("SP_Default"))
                                End If
                            Case "nvarchar"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.NVarChar, CInt(sdr("SP_length")))
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case "real"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Real)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToDecimal(sdr("SP_Default"))
                                End If
                            Case "smalldatetime"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.SmallDateTime)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    Try
                                        prm.Value = Convert.ToDateTime(sdr("SP_Default"))
                                    Catch ex As System.FormatException
                                        Throw New Exception("Failure on parsing datetime value of @" & CStr(sdr("SP_name")) & " due to format exception , please check your default value.")
                                    Catch ex As System.OverflowException
                                        Throw New Exception("Failure on parsing datetime value of @" & CStr(sdr("SP_name")) & " due to overflow exception, please check your default value.")
                                    End Try
                                End If
                            Case "smallint"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.SmallInt)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToInt16(sdr("SP_Default"))
                                End If
                            Case "smallmoney"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.SmallMoney)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToSingle(sdr("SP_Default"))
                                End If
                            Case "sql_variant"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Variant)
                                prm.Value = System.DBNull.Value
                            Case "sysname"
                                ' Passing a string value lets SqlParameter infer a string type for
                                ' sysname before the real default replaces the value.
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), CObj(""))
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case "text"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Text)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case "timestamp"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.Timestamp)
                                prm.Value = System.DBNull.Value
                            Case "tinyint"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.TinyInt)
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = Convert.ToByte(sdr("SP_Default"))
                                End If
                            Case "uniqueidentifier"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.UniqueIdentifier)
                                prm.Value = System.DBNull.Value
                            Case "varbinary"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.VarBinary)
                                prm.Value = System.DBNull.Value
                            Case "varchar"
                                prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), SqlDbType.VarChar, CInt(sdr("SP_length")))
                                If CStr(sdr("SP_default")).Trim.ToLower.Equals("null") Then
                                    prm.Value = System.DBNull.Value
                                Else
                                    prm.Value = CType(sdr("SP_Default"), String)
                                End If
                            Case Else
                                Throw New Exception("The parameter default value type is not support in Obbligato.")

                        End Select
                    Catch ex As Exception
                        ' Converts any failure from the type switch, including unsupported types,
                        ' into one message naming the parameter and procedure, and abandons the
                        ' build.
                        Call ExclMsg("The default value of " & Convert.ToString(sdr("SP_name")) & " in " & spName & " is not valid. The default value may be empty, or wrong data format. Check you default value." & vbCrLf & ex.Message)
                        Return Nothing

                    End Try

                    cmdExec.Parameters.Add(prm)
                Else
                    ' Status parameters get their type from the name-to-SqlDbType helper and their
                    ' raw default, with no null handling.
                    prm = New SqlClient.SqlParameter(Convert.ToString(sdr("SP_name")), String2SqlDbType(Convert.ToString(sdr("SP_Type"))), Convert.ToInt32(sdr("SP_length")))
                    prm.Value = sdr("SP_Default")
                    cmdExec.Parameters.Add(prm)
                End If

            Loop
            sdr.Close()
            ConnObj.Close()

            sdr = Nothing

            '取回 return recordset 欄位的型態
            If stp.ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET Then
                ' The procedure is executed for real with default values, so the user must
                ' confirm; declining abandons the whole add.
                If YesNoMsg("The " & stp.StoredProcedureName & " will be excuted for retriving result table schema. Do you want to do that? If not, the process of adding stored-procedure will be terminated.") = MsgBoxResult.No Then
                    Return Nothing
                End If
                Dim ds_temp As DataSet = New DataSet
                If ConnObj.State <> ConnectionState.Open Then ConnObj.Open()
                cmdExec.Connection = ConnObj
                cmdExec.CommandType = CommandType.StoredProcedure

                cmdExec.CommandText = stp.StoredProcedureName
                Dim sdptemp As SqlDataAdapter = New SqlDataAdapter(cmdExec)
                ' Fill runs the procedure with the collected defaults and loads every result set;
                ' only the first table's columns are used below.
                sdptemp.Fill(ds_temp)

                ' No table means the procedure returned no result set under these defaults, so no
                ' schema can be built.
                If ds_temp.Tables.Count = 0 Then
                    Call ErrMsg("The return statements may miss in stored-procedure, please check each selection block has return statement. Or stored-procedure returns nothing.")
                    Return Nothing
                End If

                Dim dc As DataColumn
                For Each dc In ds_temp.Tables(0).Columns
                    ' Each column contributes its name, CLR type, maximum length, nullability and
                    ' default; the three trailing fields are left empty.
                    stp.ReturnResultSchema.AddContent(dc.ColumnName, dc.DataType, dc.MaxLength, dc.AllowDBNull, Convert.ToString(dc.DefaultValue), "", "", "")
                Next
                ConnObj.Close()
            End If

            Return stp

        Catch excp As SqlException
            Call ErrMsg("There is an exception thrown when execute " & spName & " :[" & excp.Message & "] by getting stored-procedure header.")
            Return Nothing
        Finally
            ' Runs on every exit, including the early Return Nothing paths, so the shared
            ' connection is never left open by this function.
            ConnObj.Close()
        End Try

    End Function

    ''' <summary>
    ''' Re-queries the server and rebuilds the tree, which also renews SpInfo used by later adds.
    ''' </summary>
    Private Sub LL_Refresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_Refresh.LinkClicked
        Call GetStoredProcedureFromWELDETOProject()
    End Sub

    Private Sub MenuItemExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExecute.Click
        If IsNothing(Me.TreeView1.SelectedNode) Then Exit Sub
        ' The selected node's text, whether a known or unknown procedure, is what the parent's
        ' test window receives.
        Call Me.frmParent.NewSpTestWindow(Me.TreeView1.SelectedNode.Text())

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub


    Private Shared Function String2ByteArr(ByVal s As String, ByVal n As String) As Byte()
        Dim leng As Int32 = s.Length
        ' A VB array bound of leng gives leng plus one elements, so the last slot is never filled
        ' by the loop.
        Dim btr(leng) As Byte
        Dim i As Integer
        Dim iLast As Integer
        Try
            iLast = leng - 1
            For i = 0 To iLast
                ' Each character is parsed on its own as a decimal byte value, so only digit
                ' characters pass; a letter raises FormatException.
                btr(i) = Byte.Parse(s(i))
            Next
        Catch ex As System.FormatException
            ' Parse failures are rewrapped with the parameter name so the message points to the
            ' faulty default value.
            Throw New Exception("Failure on parsing binary value of @" & n & " due to format exception , please check your default value.")
        Catch ex As System.OverflowException
            Throw New Exception("Failure on parsing binary value of @" & n & " due to overflow exception, please check your default value.")
        End Try

    End Function
End Class
