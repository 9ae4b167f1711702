<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NC_SP_Parameter
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components) Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ButAdd As System.Windows.Forms.Button
    Friend WithEvents ChkNullable As System.Windows.Forms.CheckBox
    Friend WithEvents CboDataType As System.Windows.Forms.ComboBox
    Friend WithEvents TxtColName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TxtLength As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButClearAll As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UC_NC_SP_Parameter))
        Me.ButAdd = New System.Windows.Forms.Button
        Me.ChkNullable = New System.Windows.Forms.CheckBox
        Me.CboDataType = New System.Windows.Forms.ComboBox
        Me.TxtColName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButUpdate = New System.Windows.Forms.Button
        Me.TxtLength = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButDelete = New System.Windows.Forms.Button
        Me.ButClearAll = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButSave = New System.Windows.Forms.Button
        Me.ButCancel = New System.Windows.Forms.Button
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButAdd
        '
        Me.ButAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAdd.Location = New System.Drawing.Point(245, 315)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(120, 23)
        Me.ButAdd.TabIndex = 19
        Me.ButAdd.Text = "&Add"
        '
        'ChkNullable
        '
        Me.ChkNullable.Checked = True
        Me.ChkNullable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkNullable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNullable.Location = New System.Drawing.Point(135, 310)
        Me.ChkNullable.Name = "ChkNullable"
        Me.ChkNullable.TabIndex = 18
        Me.ChkNullable.Text = "Is Nullable"
        '
        'CboDataType
        '
        Me.CboDataType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDataType.Location = New System.Drawing.Point(125, 260)
        Me.CboDataType.Name = "CboDataType"
        Me.CboDataType.Size = New System.Drawing.Size(240, 24)
        Me.CboDataType.TabIndex = 16
        '
        'TxtColName
        '
        Me.TxtColName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtColName.Location = New System.Drawing.Point(125, 235)
        Me.TxtColName.Name = "TxtColName"
        Me.TxtColName.Size = New System.Drawing.Size(240, 22)
        Me.TxtColName.TabIndex = 14
        Me.TxtColName.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 23)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Parameter Name:"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(5, 30)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(400, 200)
        Me.DataGrid1.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 260)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Data Type:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 310)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Nullable:"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ButUpdate
        '
        Me.ButUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButUpdate.Image = CType(resources.GetObject("ButUpdate.Image"), System.Drawing.Image)
        Me.ButUpdate.ImageIndex = 4
        Me.ButUpdate.ImageList = Me.ImageList1
        Me.ButUpdate.Location = New System.Drawing.Point(410, 110)
        Me.ButUpdate.Name = "ButUpdate"
        Me.ButUpdate.Size = New System.Drawing.Size(35, 35)
        Me.ButUpdate.TabIndex = 21
        '
        'TxtLength
        '
        Me.TxtLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLength.Location = New System.Drawing.Point(125, 285)
        Me.TxtLength.Name = "TxtLength"
        Me.TxtLength.Size = New System.Drawing.Size(115, 22)
        Me.TxtLength.TabIndex = 17
        Me.TxtLength.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 285)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 23)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Type Length:"
        '
        'ButDelete
        '
        Me.ButDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDelete.Image = CType(resources.GetObject("ButDelete.Image"), System.Drawing.Image)
        Me.ButDelete.ImageIndex = 2
        Me.ButDelete.ImageList = Me.ImageList1
        Me.ButDelete.Location = New System.Drawing.Point(410, 150)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(35, 35)
        Me.ButDelete.TabIndex = 22
        '
        'ButClearAll
        '
        Me.ButClearAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClearAll.Image = CType(resources.GetObject("ButClearAll.Image"), System.Drawing.Image)
        Me.ButClearAll.ImageIndex = 3
        Me.ButClearAll.ImageList = Me.ImageList1
        Me.ButClearAll.Location = New System.Drawing.Point(410, 190)
        Me.ButClearAll.Name = "ButClearAll"
        Me.ButClearAll.Size = New System.Drawing.Size(35, 35)
        Me.ButClearAll.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(400, 23)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Define Store Procedure Parameters"
        '
        'ButSave
        '
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.Location = New System.Drawing.Point(245, 320)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(125, 23)
        Me.ButSave.TabIndex = 19
        Me.ButSave.Text = "&Save"
        '
        'ButCancel
        '
        Me.ButCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(245, 290)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(120, 23)
        Me.ButCancel.TabIndex = 19
        Me.ButCancel.Text = "&Cancel"
        '
        'UC_NC_SP_Parameter
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.ChkNullable, Me.CboDataType, Me.TxtColName, Me.Label1, Me.DataGrid1, Me.Label2, Me.Label3, Me.ButUpdate, Me.TxtLength, Me.Label4, Me.ButDelete, Me.ButClearAll, Me.ButAdd, Me.ButSave, Me.ButCancel})
        Me.Name = "UC_NC_SP_Parameter"
        Me.Size = New System.Drawing.Size(490, 345)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButUpdate As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button

End Class
