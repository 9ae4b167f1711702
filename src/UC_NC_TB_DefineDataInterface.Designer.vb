<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NC_TB_DefineDataInterface
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
        Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
        Friend WithEvents ButDelete As System.Windows.Forms.Button
        Friend WithEvents ButClearAll As System.Windows.Forms.Button
        Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents ButAdd As System.Windows.Forms.Button
        Friend WithEvents rdoFunction As System.Windows.Forms.RadioButton
        Friend WithEvents rdoSub As System.Windows.Forms.RadioButton
        Friend WithEvents txtInterfaceName As System.Windows.Forms.TextBox
        Friend WithEvents txtReturnType As System.Windows.Forms.TextBox
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents TxtParam As System.Windows.Forms.TextBox
        Friend WithEvents TxtSample As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UC_NC_TB_DefineDataInterface))
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.ButDelete = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButClearAll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdoFunction = New System.Windows.Forms.RadioButton()
        Me.rdoSub = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInterfaceName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtReturnType = New System.Windows.Forms.TextBox()
        Me.TxtSample = New System.Windows.Forms.TextBox()
        Me.ButAdd = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtParam = New System.Windows.Forms.TextBox()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(5, 5)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(470, 170)
        Me.DataGrid1.TabIndex = 10
        '
        'ButDelete
        '
        Me.ButDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDelete.Image = CType(resources.GetObject("ButDelete.Image"), System.Drawing.Image)
        Me.ButDelete.ImageIndex = 2
        Me.ButDelete.ImageList = Me.ImageList1
        Me.ButDelete.Location = New System.Drawing.Point(480, 105)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(35, 30)
        Me.ButDelete.TabIndex = 11
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ButClearAll
        '
        Me.ButClearAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClearAll.Image = CType(resources.GetObject("ButClearAll.Image"), System.Drawing.Image)
        Me.ButClearAll.ImageIndex = 3
        Me.ButClearAll.ImageList = Me.ImageList1
        Me.ButClearAll.Location = New System.Drawing.Point(480, 145)
        Me.ButClearAll.Name = "ButClearAll"
        Me.ButClearAll.Size = New System.Drawing.Size(35, 30)
        Me.ButClearAll.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Interface Type:"
        '
        'rdoFunction
        '
        Me.rdoFunction.Checked = True
        Me.rdoFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFunction.Location = New System.Drawing.Point(120, 180)
        Me.rdoFunction.Name = "rdoFunction"
        Me.rdoFunction.TabIndex = 14
        Me.rdoFunction.TabStop = True
        Me.rdoFunction.Text = "Function"
        '
        'rdoSub
        '
        Me.rdoSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoSub.Location = New System.Drawing.Point(225, 180)
        Me.rdoSub.Name = "rdoSub"
        Me.rdoSub.TabIndex = 14
        Me.rdoSub.Text = "Sub"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Interface Name:"
        '
        'txtInterfaceName
        '
        Me.txtInterfaceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterfaceName.Location = New System.Drawing.Point(115, 205)
        Me.txtInterfaceName.Name = "txtInterfaceName"
        Me.txtInterfaceName.Size = New System.Drawing.Size(215, 22)
        Me.txtInterfaceName.TabIndex = 15
        Me.txtInterfaceName.Text = "InsertSometing"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 255)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Return Type:"
        '
        'txtReturnType
        '
        Me.txtReturnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturnType.Location = New System.Drawing.Point(115, 255)
        Me.txtReturnType.Name = "txtReturnType"
        Me.txtReturnType.Size = New System.Drawing.Size(215, 22)
        Me.txtReturnType.TabIndex = 15
        Me.txtReturnType.Text = "Object"
        '
        'TxtSample
        '
        Me.TxtSample.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSample.Location = New System.Drawing.Point(5, 280)
        Me.TxtSample.Multiline = True
        Me.TxtSample.Name = "TxtSample"
        Me.TxtSample.ReadOnly = True
        Me.TxtSample.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtSample.Size = New System.Drawing.Size(515, 75)
        Me.TxtSample.TabIndex = 16
        Me.TxtSample.Text = "Sample."
        Me.TxtSample.WordWrap = False
        '
        'ButAdd
        '
        Me.ButAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAdd.Location = New System.Drawing.Point(335, 255)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(70, 23)
        Me.ButAdd.TabIndex = 17
        Me.ButAdd.Text = "&Add"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 23)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Param. Object:"
        '
        'TxtParam
        '
        Me.TxtParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtParam.Location = New System.Drawing.Point(115, 230)
        Me.TxtParam.Name = "TxtParam"
        Me.TxtParam.Size = New System.Drawing.Size(215, 22)
        Me.TxtParam.TabIndex = 15
        Me.TxtParam.Text = "Person"
        '
        'UC_NC_TB_DefineDataInterface
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButAdd, Me.TxtSample, Me.txtInterfaceName, Me.rdoFunction, Me.Label1, Me.DataGrid1, Me.ButDelete, Me.ButClearAll, Me.rdoSub, Me.Label2, Me.Label3, Me.txtReturnType, Me.Label4, Me.TxtParam})
        Me.Name = "UC_NC_TB_DefineDataInterface"
        Me.Size = New System.Drawing.Size(525, 365)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
