<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NC_SP_Return
    Inherits System.Windows.Forms.UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UC_NC_SP_Return))
        Me.Label5 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.rbVoid = New System.Windows.Forms.RadioButton
        Me.rbScalar = New System.Windows.Forms.RadioButton
        Me.GB_Recordset = New System.Windows.Forms.GroupBox
        Me.ChkNullable = New System.Windows.Forms.CheckBox
        Me.CboDataType = New System.Windows.Forms.ComboBox
        Me.TxtColName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtLength = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButDelete = New System.Windows.Forms.Button
        Me.ButClearAll = New System.Windows.Forms.Button
        Me.ButAdd = New System.Windows.Forms.Button
        Me.rbRecordset = New System.Windows.Forms.RadioButton
        Me.GB_Recordset.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(400, 23)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Define Store Procedure Return Type"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'rbVoid
        '
        Me.rbVoid.Checked = True
        Me.rbVoid.Location = New System.Drawing.Point(5, 40)
        Me.rbVoid.Name = "rbVoid"
        Me.rbVoid.Size = New System.Drawing.Size(95, 24)
        Me.rbVoid.TabIndex = 40
        Me.rbVoid.TabStop = True
        Me.rbVoid.Text = "&No Return"
        '
        'rbScalar
        '
        Me.rbScalar.Location = New System.Drawing.Point(105, 40)
        Me.rbScalar.Name = "rbScalar"
        Me.rbScalar.Size = New System.Drawing.Size(120, 24)
        Me.rbScalar.TabIndex = 40
        Me.rbScalar.Text = "&Scalar (String)"
        '
        'GB_Recordset
        '
        Me.GB_Recordset.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkNullable, Me.CboDataType, Me.TxtColName, Me.Label1, Me.DataGrid1, Me.Label2, Me.Label3, Me.TxtLength, Me.Label4, Me.ButDelete, Me.ButClearAll, Me.ButAdd})
        Me.GB_Recordset.Location = New System.Drawing.Point(5, 70)
        Me.GB_Recordset.Name = "GB_Recordset"
        Me.GB_Recordset.Size = New System.Drawing.Size(475, 260)
        Me.GB_Recordset.TabIndex = 41
        Me.GB_Recordset.TabStop = False
        Me.GB_Recordset.Text = "RecordSet"
        '
        'ChkNullable
        '
        Me.ChkNullable.Checked = True
        Me.ChkNullable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkNullable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNullable.Location = New System.Drawing.Point(130, 225)
        Me.ChkNullable.Name = "ChkNullable"
        Me.ChkNullable.TabIndex = 47
        Me.ChkNullable.Text = "Is Nullable"
        '
        'CboDataType
        '
        Me.CboDataType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDataType.Location = New System.Drawing.Point(130, 175)
        Me.CboDataType.Name = "CboDataType"
        Me.CboDataType.Size = New System.Drawing.Size(240, 24)
        Me.CboDataType.TabIndex = 45
        '
        'TxtColName
        '
        Me.TxtColName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtColName.Location = New System.Drawing.Point(130, 150)
        Me.TxtColName.Name = "TxtColName"
        Me.TxtColName.Size = New System.Drawing.Size(240, 22)
        Me.TxtColName.TabIndex = 43
        Me.TxtColName.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 23)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Parameter Name:"
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(10, 20)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(400, 120)
        Me.DataGrid1.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 23)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Data Type:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 225)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 23)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Nullable:"
        '
        'TxtLength
        '
        Me.TxtLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLength.Location = New System.Drawing.Point(130, 200)
        Me.TxtLength.Name = "TxtLength"
        Me.TxtLength.Size = New System.Drawing.Size(115, 22)
        Me.TxtLength.TabIndex = 46
        Me.TxtLength.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 23)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Type Length:"
        '
        'ButDelete
        '
        Me.ButDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDelete.Image = CType(resources.GetObject("ButDelete.Image"), System.Drawing.Bitmap)
        Me.ButDelete.ImageIndex = 2
        Me.ButDelete.ImageList = Me.ImageList1
        Me.ButDelete.Location = New System.Drawing.Point(415, 65)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(35, 35)
        Me.ButDelete.TabIndex = 49
        '
        'ButClearAll
        '
        Me.ButClearAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClearAll.Image = CType(resources.GetObject("ButClearAll.Image"), System.Drawing.Bitmap)
        Me.ButClearAll.ImageIndex = 3
        Me.ButClearAll.ImageList = Me.ImageList1
        Me.ButClearAll.Location = New System.Drawing.Point(415, 105)
        Me.ButClearAll.Name = "ButClearAll"
        Me.ButClearAll.Size = New System.Drawing.Size(35, 35)
        Me.ButClearAll.TabIndex = 50
        '
        'ButAdd
        '
        Me.ButAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAdd.Location = New System.Drawing.Point(245, 225)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(125, 23)
        Me.ButAdd.TabIndex = 48
        Me.ButAdd.Text = "&Add"
        '
        'rbRecordset
        '
        Me.rbRecordset.Location = New System.Drawing.Point(230, 40)
        Me.rbRecordset.Name = "rbRecordset"
        Me.rbRecordset.Size = New System.Drawing.Size(140, 24)
        Me.rbRecordset.TabIndex = 40
        Me.rbRecordset.Text = "&Record Set"
        '
        'UC_NC_SP_Return
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GB_Recordset, Me.rbVoid, Me.Label5, Me.rbScalar, Me.rbRecordset})
        Me.Name = "UC_NC_SP_Return"
        Me.Size = New System.Drawing.Size(510, 350)
        Me.GB_Recordset.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ChkNullable As System.Windows.Forms.CheckBox
    Friend WithEvents CboDataType As System.Windows.Forms.ComboBox
    Friend WithEvents TxtColName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtLength As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButClearAll As System.Windows.Forms.Button
    Friend WithEvents ButAdd As System.Windows.Forms.Button
    Friend WithEvents GB_Recordset As System.Windows.Forms.GroupBox
    Friend WithEvents rbVoid As System.Windows.Forms.RadioButton
    Friend WithEvents rbScalar As System.Windows.Forms.RadioButton
    Friend WithEvents rbRecordset As System.Windows.Forms.RadioButton

End Class
