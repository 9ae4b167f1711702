''' <summary>
''' Builds a list of table column definitions (name, data type, length, nullable) in a one-table
''' DataSet and shows it in a read-only grid. On Load it creates an empty schema table unless one
''' was already supplied, then styles the grid and fills the type list. Callers pass a data set in
''' with SetClassContent and read it back with GetClassContent. The grid only displays the rows: the
''' Add, Clear All and Delete buttons change them, and Add checks the inputs before appending
''' through AppendItem.
''' </summary>
Public Class UC_NC_TB_ClassContent
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Shared by every handler. Table 0 must have Name, Type, Length and Nullable columns, because
    ''' AppendItem and ButUp_Click index rows by those names.
    ''' </summary>
    Dim DS As DataSet

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

#End Region

    Private Sub UC_NC_ClassContent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A data set given through SetClassContent before Load is kept. InitDG must run after this
        ' line because it binds DS.Tables(0).
        If IsNothing(DS) Then DS = GetDataSet()
        InitDG()
        InitCombo()
    End Sub
    Public Function GetClassContent() As DataSet
        Return DS
    End Function
    ''' <summary>
    ''' Before Load the grid has no DataSource, so only the field changes and Load later binds it.
    ''' The grid style maps the table named "TableSchema", so a table with another name is shown
    ''' with default columns.
    ''' </summary>
    Public Sub SetClassContent(ByVal dS1 As DataSet)
        DS = dS1
        ' Once Load has bound the grid, it is bound again to the new data set.
        If Not IsNothing(DataGrid1.DataSource) Then DataGrid1.DataSource = DS.Tables(0)
        DataGrid1.Refresh()
    End Sub
    ''' <summary>
    ''' These entries are also the only types ButAdd_Click accepts.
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


    ''' <summary>
    ''' The columns are created without a DataType, so they are string columns: a length of 50 is
    ''' stored as "50" and a checked box as "True".
    ''' </summary>
    Private Function GetDataSet() As DataSet
        Dim DS As New DataSet
        Dim DT As New DataTable("TableSchema")
        Dim TD_Name As New DataColumn("Name")
        Dim TD_Type As New DataColumn("Type")
        Dim TD_Length As New DataColumn("Length")
        Dim TD_Nullable As New DataColumn("Nullable")
        DT.Columns.Add(TD_Name)
        DT.Columns.Add(TD_Type)
        DT.Columns.Add(TD_Length)
        DT.Columns.Add(TD_Nullable)
        DS.Tables.Add(DT)
        Return DS
    End Function
    ''' <summary>
    ''' The style applies only because its MappingName equals the table name from GetDataSet.
    ''' Sorting is off, so grid row indexes match table row indexes for Delete.
    ''' </summary>
    Private Sub InitDG()
        Dim TS As New DataGridTableStyle
        TS.MappingName = "TableSchema"
        TS.AlternatingBackColor = Color.LightCyan
        Dim TS_Name_Name As New DataGridTextBoxColumn
        TS_Name_Name.MappingName = "Name"
        TS_Name_Name.HeaderText = "Column Name"
        TS_Name_Name.Width = 140
        TS.GridColumnStyles.Add(TS_Name_Name)
        Dim TS_Type_Type As New DataGridTextBoxColumn
        TS_Type_Type.MappingName = "Type"
        TS_Type_Type.HeaderText = "Data Type"
        TS_Type_Type.Width = 90
        TS.GridColumnStyles.Add(TS_Type_Type)
        Dim TS_Length_Length As New DataGridTextBoxColumn
        TS_Length_Length.MappingName = "Length"
        TS_Length_Length.HeaderText = "Length"
        TS_Length_Length.Width = 60
        TS.GridColumnStyles.Add(TS_Length_Length)
        Dim TS_Nullable_Nullable As New DataGridTextBoxColumn
        TS_Nullable_Nullable.MappingName = "Nullable"
        TS_Nullable_Nullable.HeaderText = "Nullable"
        TS_Nullable_Nullable.Width = 70
        TS.GridColumnStyles.Add(TS_Nullable_Nullable)
        DataGrid1.TableStyles.Add(TS)
        DataGrid1.AllowNavigation = False
        DataGrid1.AllowDrop = False
        DataGrid1.AllowSorting = False
        DataGrid1.ReadOnly = True
        DataGrid1.DataSource = DS.Tables(0)
    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        If TxtColName.Text = "" Then
            ExclMsg("Column name can't be empty!")
            TxtColName.Focus()
            Exit Sub
        End If
        If CboDataType.Text = "" Then
            ExclMsg("Data type can not be empty!")
            CboDataType.Focus()
            Exit Sub
        End If
        Dim T1 As String
        Dim Find As Boolean = False
        ' Typed text must match an entry exactly and with the same case, so "VARCHAR" is rejected.
        For Each T1 In CboDataType.Items
            If CboDataType.Text = T1 Then
                Find = True
                Exit For
            End If
        Next
        If Not Find Then
            ExclMsg("The data type you enter is not allowed here!")
            CboDataType.Focus()
            Exit Sub
        End If
        AppendItem(TxtColName.Text, CboDataType.Text, TxtLength.Text, ChkNullable.Checked)
    End Sub
    Private Sub AppendItem(ByVal Name As String, ByVal Type As String, ByVal Length As String, ByVal IsNullable As Boolean)

        ' For types other than varchar and nvarchar, La keeps its default of 0, so an int column
        ' is stored with Length "0" whatever the length box holds.
        Dim La As Integer
        If Type = "varchar" Or Type = "nvarchar" Then
            Try
                ' An empty box ("") gives FormatException and "99999999999" gives
                ' OverflowException; both show the message and add nothing. A negative value such
                ' as "-5" passes.
                La = Convert.ToInt32(Length)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                ExclMsg("Column Length is not Validate Format!")
                Exit Sub
            End Try
        End If
        Dim D1 As DataRow
        ' The comparison is case-sensitive, so "ID" and "id" can both be added.
        For Each D1 In DS.Tables(0).Rows
            If Convert.ToString(D1("Name")) = Name Then
                ExclMsg("Column Name : [" & Name & "] is duplicate.")
                Exit Sub
            End If
        Next
        Dim D2 As DataRow = DS.Tables(0).NewRow
        D2("Name") = Name
        D2("Type") = Type
        D2("Length") = La
        D2("Nullable") = IsNullable
        DS.Tables(0).Rows.Add(D2)
        DataGrid1.Refresh()
    End Sub

    Private Sub ButClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClearAll.Click
        DS.Tables(0).Rows.Clear()
        DataGrid1.Refresh()
    End Sub

    Private Sub ButDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        ' CurrentRowIndex is -1 when the grid has no current row.
        If DataGrid1.CurrentRowIndex = -1 Then Exit Sub
        DS.Tables(0).Rows.RemoveAt(DataGrid1.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' Moves the current row up one place by copying its four values into a new row, removing the
    ''' old row and inserting the copy, e.g. from index 3 to 2. It does nothing for the first row or
    ''' when nothing is selected.
    ''' </summary>
    Private Sub ButUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGrid1.CurrentRowIndex = -1 Then Exit Sub
        If DataGrid1.CurrentRowIndex = 0 Then Exit Sub
        Dim NewIndex As Integer = DataGrid1.CurrentRowIndex - 1
        Dim OldIndex As Integer = DataGrid1.CurrentRowIndex
        Dim D1 As DataRow = DS.Tables(0).NewRow
        D1("Name") = DS.Tables(0).Rows(OldIndex)("Name")
        D1("Type") = DS.Tables(0).Rows(OldIndex)("Type")
        D1("Length") = DS.Tables(0).Rows(OldIndex)("Length")
        D1("Nullable") = DS.Tables(0).Rows(OldIndex)("Nullable")
        DS.Tables(0).Rows.RemoveAt(OldIndex)
        DS.Tables(0).Rows.InsertAt(D1, NewIndex)
        DataGrid1.Refresh()
    End Sub
    ''' <summary>
    ''' Writes each row to debug output as comma-separated values, e.g. "Id, int, 0, False, ".
    ''' </summary>
    Private Sub DebugDS()
        Dim D1 As DataRow
        For Each D1 In DS.Tables(0).Rows
            Dim X1 As Object
            For Each X1 In D1.ItemArray
                Debug.Write(Convert.ToString(X1) & ", ")
            Next
            Debug.WriteLine("")
        Next
    End Sub
End Class
