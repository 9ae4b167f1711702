''' <summary>
''' Keeps an editable list of named columns, each a row with Name, Type, Length and Nullable in the
''' first table of a DataSet, and shows it read-only in DataGrid1. On Load the control creates that
''' DataSet unless SetSpParameter supplied one first, then binds the grid and fills the type list;
''' GetSpParameter hands the same DataSet back to the caller. Input from the add button is checked
''' first, then AppendItem validates the length and checks the name is unique before adding a row.
''' The delete, clear-all and up handlers change rows by their grid index. The update button copies
''' the selected row into the input controls and locks the grid until cancel restores the normal
''' layout.
''' </summary>
Public Class UC_NC_SP_Parameter

#Region ""

    ''' <summary>
    ''' Holds the column list; every handler reads and writes Tables(0) of it, so it must exist
    ''' before any of them runs, which Load ensures.
    ''' </summary>
    Private DS As DataSet
    Public Function GetSpParameter() As DataSet
        Return Me.DS
    End Function

    ''' <summary>
    ''' Calling this before Load keeps the supplied DataSet, because Load only builds a new one when
    ''' this field is Nothing; the supplied one then needs a first table with the columns Name,
    ''' Type, Length and Nullable.
    ''' </summary>
    Public Sub SetSpParameter(ByVal d As DataSet)
        Me.DS = d
        DataGrid1.Refresh()
    End Sub

    ''' <summary>
    ''' These entries are also the whitelist that ButAdd_Click checks typed text against, so a type
    ''' missing here cannot be added.
    ''' </summary>
    Private Sub InitCombo()
        CboDataType.Items.Clear()
        CboDataType.Items.Add("ENUMERATION")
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
    ''' The columns are created without a data type, so they hold strings; Length and Nullable
    ''' values are stored as text such as "0" and "True".
    ''' </summary>
    Private Function GetDataSet() As DataSet
        Dim DataSet1 As New DataSet
        Dim DataTable1 As New DataTable("TableSchema")
        Dim DataColName As New DataColumn("Name")
        Dim DataColType As New DataColumn("Type")
        Dim DataColLength As New DataColumn("Length")
        Dim DataColNullable As New DataColumn("Nullable")
        DataTable1.Columns.Add(DataColName)
        DataTable1.Columns.Add(DataColType)
        DataTable1.Columns.Add(DataColLength)
        DataTable1.Columns.Add(DataColNullable)
        DataSet1.Tables.Add(DataTable1)
        Return DataSet1
    End Function

    Private Sub InitDG()

        Dim ObjGridStyle As New DataGridTableStyle
        ObjGridStyle.MappingName = "TableSchema"
        ObjGridStyle.AlternatingBackColor = Color.LightCyan

        Dim ObjColNameStyle As New DataGridTextBoxColumn
        ObjColNameStyle.MappingName = "Name"
        ObjColNameStyle.HeaderText = "Column Name"
        ObjColNameStyle.Width = 140
        ObjGridStyle.GridColumnStyles.Add(ObjColNameStyle)

        Dim ObjColTypeStyle As New DataGridTextBoxColumn
        ObjColTypeStyle.MappingName = "Type"
        ObjColTypeStyle.HeaderText = "Data Type"
        ObjColTypeStyle.Width = 90
        ObjGridStyle.GridColumnStyles.Add(ObjColTypeStyle)

        Dim ObjColLengthStyle As New DataGridTextBoxColumn
        ObjColLengthStyle.MappingName = "Length"
        ObjColLengthStyle.HeaderText = "Length"
        ObjColLengthStyle.Width = 60
        ObjGridStyle.GridColumnStyles.Add(ObjColLengthStyle)

        Dim ObjColNullableStyle As New DataGridTextBoxColumn
        ObjColNullableStyle.MappingName = "Nullable"
        ObjColNullableStyle.HeaderText = "Nullable"
        ObjColNullableStyle.Width = 70
        ObjGridStyle.GridColumnStyles.Add(ObjColNullableStyle)

        DataGrid1.TableStyles.Add(ObjGridStyle)
        ' Disabling sorting keeps the grid's row index equal to the table's row index, which the
        ' delete, up and update handlers rely on when they use CurrentRowIndex directly.
        DataGrid1.AllowNavigation = False
        DataGrid1.AllowDrop = False
        DataGrid1.AllowSorting = False
        DataGrid1.ReadOnly = True
        ' The table style only applies while the bound table is named "TableSchema", as the one
        ' GetDataSet builds is.
        DataGrid1.DataSource = DS.Tables(0)

    End Sub

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click

        If TxtColName.Text = "" Then
            InfoMsg("Column name can't be empty!")
            TxtColName.Focus()
            Exit Sub
        End If

        If CboDataType.Text = "" Then
            InfoMsg("Data type can not be empty!")
            CboDataType.Focus()
            Exit Sub
        End If

        ' The combo is editable, so the typed text is compared with each list entry and anything
        ' not in the list is rejected.
        Dim found As Boolean = False
        For Each aType As String In CboDataType.Items
            If CboDataType.Text = aType Then
                found = True
                Exit For
            End If
        Next

        If found = False Then
            ExclMsg("The data type you enter is not allowed here!")
            CboDataType.Focus()
            Exit Sub
        End If

        AppendItem(TxtColName.Text, CboDataType.Text, TxtLength.Text, ChkNullable.Checked)

    End Sub

    ''' <summary>
    ''' Only varchar and nvarchar need a parseable length; for every other type nLength stays 0, so
    ''' for example an int column is stored with Length "0" whatever was typed.
    ''' </summary>
    Private Sub AppendItem(ByVal Name As String, ByVal Type As String, ByVal Length As String, ByVal IsNullable As Boolean)

        Dim nLength As Integer
        If Type = "varchar" Or Type = "nvarchar" Then
            Try
                ' An empty box raises FormatException and a value such as "99999999999" raises
                ' OverflowException; both abort the add.
                nLength = Convert.ToInt32(Length)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                ExclMsg("Column Length is not Validate Format!")
                Exit Sub
            End Try

        End If

        ' Scans every existing row and rejects a name that is already present, so names stay
        ' unique within the table.
        For Each Row As DataRow In DS.Tables(0).Rows
            If Convert.ToString(Row("Name")) = Name Then
                ExclMsg("Column Name : [" & Name & "] is duplicate.")
                Exit Sub
            End If
        Next

        Dim NewRow As DataRow = DS.Tables(0).NewRow
        NewRow("Name") = Name
        NewRow("Type") = Type
        NewRow("Length") = nLength
        NewRow("Nullable") = IsNullable
        DS.Tables(0).Rows.Add(NewRow)
        DataGrid1.Refresh()

    End Sub

    Private Sub ButClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClearAll.Click

        DS.Tables(0).Rows.Clear()
        DataGrid1.Refresh()

    End Sub

    Private Sub ButDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click

        If DataGrid1.CurrentRowIndex = -1 Then Exit Sub
        DS.Tables(0).Rows.RemoveAt(DataGrid1.CurrentRowIndex)

    End Sub

    ''' <summary>
    ''' Moves the current row one place up: at index 2 the values are copied into a fresh row, the
    ''' old row is removed at 2 and the copy is inserted at 1. Rows 0 and -1, meaning no selection,
    ''' are left alone.
    ''' </summary>
    Private Sub ButUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not DataGrid1.CurrentRowIndex = -1 And DataGrid1.CurrentRowIndex <> 0 Then
            Dim newIndex As Integer = DataGrid1.CurrentRowIndex - 1
            Dim oldIndex As Integer = DataGrid1.CurrentRowIndex
            Dim row As DataRow = DS.Tables(0).NewRow
            row("Name") = DS.Tables(0).Rows(oldIndex).Item("Name")
            row("Type") = DS.Tables(0).Rows(oldIndex).Item("Type")
            row("Length") = DS.Tables(0).Rows(oldIndex).Item("Length")
            row("Nullable") = DS.Tables(0).Rows(oldIndex).Item("Nullable")
            DS.Tables(0).Rows.RemoveAt(oldIndex)
            DS.Tables(0).Rows.InsertAt(row, newIndex)
            DataGrid1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Writes each row's values, separated by commas, to the debug output, one line per row.
    ''' </summary>
    Private Sub DebugDS()
        For Each objRow As DataRow In DS.Tables(0).Rows 'data rows
            For Each Rowdata As Object In objRow.ItemArray
                Debug.Write(Convert.ToString(Rowdata) & ", ")
            Next
            Debug.WriteLine("") ' end of row display
        Next
    End Sub

#End Region

    Private Sub UC_NC_SP_Parameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If IsNothing(DS) Then DS = GetDataSet()
        InitDG()
        InitCombo()

    End Sub

    ''' <summary>
    ''' The four cells are read by position in the table style order (0 Name, 1 Type, 2 Length, 3
    ''' Nullable) and loaded into the input controls. The grid is then disabled, so the selection
    ''' cannot change while those controls are being edited.
    ''' </summary>
    Private Sub ButUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUpdate.Click

        If Me.DataGrid1.CurrentRowIndex < 0 Then Exit Sub
        Dim vName As String = Convert.ToString(DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 0))
        Dim vType As String = Convert.ToString(DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 1))
        Dim vLength As String = Convert.ToString(DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 2))
        Dim vNullable As String = Convert.ToString(DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 3))

        Label1.BackColor = Color.AliceBlue
        Label2.BackColor = Color.AliceBlue
        Label3.BackColor = Color.AliceBlue
        Label4.BackColor = Color.AliceBlue

        Me.TxtColName.Text = vName
        Me.CboDataType.Text = vType
        Me.TxtLength.Text = vLength
        ' This works because Nullable is stored as the text "True" or "False" by AppendItem.
        Me.ChkNullable.Checked = Convert.ToBoolean(vNullable)

        Me.ButAdd.Visible = False
        Me.ButCancel.Visible = True
        Me.ButSave.Visible = True
        Me.DataGrid1.Enabled = False

    End Sub

    ''' <summary>
    ''' Reverses the visual changes made by ButUpdate_Click; the input controls keep the values that
    ''' were copied into them.
    ''' </summary>
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click

        Label1.BackColor = SystemColors.Control
        Label2.BackColor = SystemColors.Control
        Label3.BackColor = SystemColors.Control
        Label4.BackColor = SystemColors.Control
        Me.ButAdd.Visible = True
        Me.ButCancel.Visible = False
        Me.ButSave.Visible = False
        Me.DataGrid1.Enabled = True

    End Sub
End Class
