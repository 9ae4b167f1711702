''' <summary>
''' Lets the user define a stored procedure's return kind (void, scalar or recordset) and, for a
''' recordset, the list of returned columns. The columns live in one DataSet whose first table,
''' "TableSchema", has the string columns Name, Type, Length and Nullable, and a read-only DataGrid
''' is bound to it. Rows change only through the Add, Delete, Clear All and move-up handlers, which
''' check input before touching the table. The radio buttons keep ReturnType in step and enable the
''' recordset group only for RECORDSET. Callers read and write both values through GetReturn,
''' SetReturn, GetReturnType and SetReturnType.
''' </summary>
Public Class UC_NC_SP_Return
    Inherits System.Windows.Forms.UserControl



#Region " Windows Form 設計工具產生的程式碼 "

    Public Sub New()
        MyBase.New()

        '這項呼叫為 Windows Form 設計工具的必要項。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定

    End Sub

#End Region

    Private DS As DataSet
    Private ReturnType As WELDETOClassProfile.WELDETOClassProfileReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.VOID
    ''' <summary>
    ''' An empty schema is built only when no DataSet was supplied, so a DataSet given to SetReturn
    ''' before the control loads is the one bound to the grid. InitDG binds DS.Tables(0), so DS must
    ''' be set before it runs.
    ''' </summary>
    Private Sub UC_NC_SP_Return_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsNothing(DS) Then
            DS = Me.GetDataSet()
        End If
        Me.InitCombo()
        Me.InitDG()
    End Sub

#Region "Interface to SP"
    Public Function GetReturn() As DataSet
        Return DS
    End Function
    Public Function GetReturnType() As WELDETOClassProfile.WELDETOClassProfileReturnType
        Return ReturnType
    End Function
    ''' <summary>
    ''' Only the radio button is checked here, and its CheckedChanged handler then sets ReturnType
    ''' and the recordset group's Enabled state. Unknown values fall back to VOID.
    ''' </summary>
    Public Sub SetReturnType(ByVal s As WELDETOClassProfile.WELDETOClassProfileReturnType)
        Select Case s
            Case WELDETOClassProfile.WELDETOClassProfileReturnType.VOID
                rbVoid.Checked = True
            Case WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR
                rbScalar.Checked = True
            Case WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET
                rbRecordset.Checked = True
            Case Else
                rbVoid.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' The supplied DataSet must have its first table with the Name, Type, Length and Nullable
    ''' columns, because every handler indexes DS.Tables(0) by those names.
    ''' </summary>
    Public Sub SetReturn(ByVal d As DataSet)
        DS = d
        DataGrid1.Refresh()
    End Sub

    ''' <summary>
    ''' These entries are also the whitelist that ButAdd_Click checks typed data types against.
    ''' </summary>
    Private Sub InitCombo()
        CboDataType.Items.Clear()
        CboDataType.Items.Add("varchar")
        CboDataType.Items.Add("nvarchar")
        CboDataType.Items.Add("int")
        CboDataType.Items.Add("smallint")
        CboDataType.Items.Add("bit")
        CboDataType.Items.Add("numeric")
        CboDataType.Items.Add("money")
        CboDataType.Items.Add("datetime")
        CboDataType.Items.Add("bigint")
        CboDataType.Items.Add("tinyint")
    End Sub
    Private Function GetDataSet() As DataSet
        Dim ds As New DataSet
        Dim dt As New DataTable("TableSchema")

        ' A DataColumn built from a name alone holds strings, so Length and Nullable are stored as
        ' text, e.g. "10" and "True".
        Dim ColName As New DataColumn("Name")
        Dim ColType As New DataColumn("Type")
        Dim ColLength As New DataColumn("Length")
        Dim ColNullable As New DataColumn("Nullable")

        '加入欄位到資料表中
        dt.Columns.Add(ColName)
        dt.Columns.Add(ColType)
        dt.Columns.Add(ColLength)
        dt.Columns.Add(ColNullable)

        '加入資料表到資料集中
        ds.Tables.Add(dt)
        Return ds
    End Function
    Private Sub InitDG()
        Dim dgtsTB As New DataGridTableStyle
        ' Must equal the DataTable name set in GetDataSet, or the grid ignores these column
        ' styles.
        dgtsTB.MappingName = "TableSchema"
        dgtsTB.AlternatingBackColor = Color.LightCyan

        Dim dgtbColTypeName As New DataGridTextBoxColumn
        dgtbColTypeName.MappingName = "Name"
        dgtbColTypeName.HeaderText = "Column Name"
        dgtbColTypeName.Width = 140
        dgtsTB.GridColumnStyles.Add(dgtbColTypeName)

        Dim dgtbColType As New DataGridTextBoxColumn
        dgtbColType.MappingName = "Type"
        dgtbColType.HeaderText = "Data Type"
        dgtbColType.Width = 90
        dgtsTB.GridColumnStyles.Add(dgtbColType)

        Dim dgtbColTypeLength As New DataGridTextBoxColumn
        dgtbColTypeLength.MappingName = "Length"
        dgtbColTypeLength.HeaderText = "Length"
        dgtbColTypeLength.Width = 60
        dgtsTB.GridColumnStyles.Add(dgtbColTypeLength)

        Dim dgtbColTypeNullable As New DataGridTextBoxColumn
        dgtbColTypeNullable.MappingName = "Nullable"
        dgtbColTypeNullable.HeaderText = "Nullable"
        dgtbColTypeNullable.Width = 70
        dgtsTB.GridColumnStyles.Add(dgtbColTypeNullable)

        DataGrid1.TableStyles.Add(dgtsTB)
        DataGrid1.AllowNavigation = False
        DataGrid1.AllowDrop = False
        ' With sorting off, the grid's row index equals the DataTable row index, which the Delete
        ' and move-up handlers rely on.
        DataGrid1.AllowSorting = False
        ' The grid cannot be edited directly, so every row goes through AppendItem's checks.
        DataGrid1.ReadOnly = True

        '連接資料(Bind Data)
        DataGrid1.DataSource = DS.Tables(0)
    End Sub
    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        Dim dt As String
        Dim found As Boolean
        If TxtColName.Text = "" Then
            Call ModGlobal.ExclMsg("Column name can't be empty!")
            TxtColName.Focus()
        ElseIf CboDataType.Text = "" Then
            Call ModGlobal.ExclMsg("Data type can not be empty!")
            CboDataType.Focus()
        Else
            found = False
            ' The typed text must equal one of the combo entries, e.g. "text" is rejected while
            ' "int" passes.
            For Each dt In CboDataType.Items
                If CboDataType.Text = dt Then
                    found = True
                    Exit For
                End If
            Next

            If found = False Then
                Call ModGlobal.ExclMsg("The data type you enter is not allowed here!")
                CboDataType.Focus()

            Else
                '新增資料
                Call Me.AppendItem(TxtColName.Text, CboDataType.Text, TxtLength.Text, ChkNullable.Checked)
            End If
        End If
    End Sub

    Private Sub AppendItem(ByVal Name As String, ByVal Type As String, ByVal Length As String, ByVal IsNullable As Boolean)
        Dim mLen As Integer
        ' Only varchar and nvarchar parse the length. For any other type mLen stays 0, so "int"
        ' with length "10" is stored as "0". A varchar length of "abc" or one beyond Int32 shows a
        ' message and adds no row.
        If Type = "varchar" Or Type = "nvarchar" Then
            Try
                mLen = Convert.ToInt32(Length)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Call ModGlobal.ExclMsg("Column Length is not Validate Format!")
                Exit Sub
            End Try
        End If

        'Check for Duplicate Name
        Dim item As DataRow
        For Each item In DS.Tables(0).Rows
            ' An exact string comparison, so "ID" and "Id" count as different names.
            ' Convert.ToString turns a DBNull name into an empty string.
            If Convert.ToString(item.Item("Name")) = Name Then
                Call ModGlobal.ExclMsg("Column Name : [" & Name & "] is duplicate.")
                Exit Sub
            End If
        Next
        ' Add New Field
        Dim NewRow As DataRow
        NewRow = DS.Tables(0).NewRow()
        NewRow("Name") = Name
        NewRow("Type") = Type
        NewRow("Length") = mLen   'Only valid in varchar or nvarchar
        NewRow("Nullable") = IsNullable
        DS.Tables(0).Rows.Add(NewRow)
        Me.DataGrid1.Refresh()
    End Sub

    Private Sub ButClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClearAll.Click
        ' The table and its columns remain, so later adds still work and the grid stays bound.
        DS.Tables(0).Rows.Clear()
        Me.DataGrid1.Refresh()
    End Sub

    Private Sub ButDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        ' CurrentRowIndex is -1 when the grid has no current row, so there is nothing to remove.
        If Not (DataGrid1.CurrentRowIndex = -1) Then
            DS.Tables(0).Rows.RemoveAt(DataGrid1.CurrentRowIndex)
        End If
    End Sub

    Private Sub ButUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Move Column up one place
        'Can't handle Badinput
        If Not (DataGrid1.CurrentRowIndex = -1) And Not DataGrid1.CurrentRowIndex = 0 Then
            Dim CurrentRow, CurrentNewRow As Integer
            Dim changeRowData As System.Data.DataRow

            CurrentNewRow = DataGrid1.CurrentRowIndex - 1
            CurrentRow = DataGrid1.CurrentRowIndex

            ' A copy is built because a DataRow cannot be inserted again after it has been removed
            ' from its table.
            changeRowData = DS.Tables(0).NewRow
            changeRowData.Item("Name") = DS.Tables(0).Rows(CurrentRow).Item("Name")
            changeRowData.Item("Type") = DS.Tables(0).Rows(CurrentRow).Item("Type")
            changeRowData.Item("Length") = DS.Tables(0).Rows(CurrentRow).Item("Length")
            changeRowData.Item("Nullable") = DS.Tables(0).Rows(CurrentRow).Item("Nullable")

            DS.Tables(0).Rows.RemoveAt(CurrentRow)
            DS.Tables(0).Rows.InsertAt(changeRowData, CurrentNewRow)

            Me.DataGrid1.Refresh()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Writes each row's values, separated by commas, one row per line to the debug output.
    ''' </summary>
    Private Sub DebugDS()
        Dim item As DataRow
        Dim dd As Object
        For Each item In DS.Tables(0).Rows
            For Each dd In item.ItemArray
                System.Diagnostics.Debug.Write(Convert.ToString(dd) & ", ")
            Next
            System.Diagnostics.Debug.WriteLine("")
        Next
    End Sub

    Private Sub rbNoReturn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVoid.CheckedChanged
        ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.VOID
        ' The column list only matters for a recordset, so the group is disabled for void and
        ' scalar returns.
        GB_Recordset.Enabled = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbScalar.CheckedChanged
        ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR
        GB_Recordset.Enabled = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRecordset.CheckedChanged
        ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET
        GB_Recordset.Enabled = True
    End Sub
End Class
