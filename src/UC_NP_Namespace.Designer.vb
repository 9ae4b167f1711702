<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NP_Namespace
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButAdd As System.Windows.Forms.Button
    Friend WithEvents ButRemove As System.Windows.Forms.Button
    Friend WithEvents TxtNamespace As System.Windows.Forms.TextBox
    Friend WithEvents DG_Namespace As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColNamespace As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColDescription As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButClear As System.Windows.Forms.Button
    Friend WithEvents TxtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRootNamespace As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtRootNSDescription As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UC_NP_Namespace))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNamespace = New System.Windows.Forms.TextBox
        Me.ButAdd = New System.Windows.Forms.Button
        Me.ButRemove = New System.Windows.Forms.Button
        Me.DG_Namespace = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColNamespace = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColDescription = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtDescription = New System.Windows.Forms.TextBox
        Me.ButClear = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtRootNamespace = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtRootNSDescription = New System.Windows.Forms.TextBox
        CType(Me.DG_Namespace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(57, 340)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label2.Location = New System.Drawing.Point(345, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Namespace:"
        '
        'TxtNamespace
        '
        Me.TxtNamespace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNamespace.Location = New System.Drawing.Point(445, 78)
        Me.TxtNamespace.Name = "TxtNamespace"
        Me.TxtNamespace.Size = New System.Drawing.Size(180, 22)
        Me.TxtNamespace.TabIndex = 2
        Me.TxtNamespace.Text = ""
        '
        'ButAdd
        '
        Me.ButAdd.Location = New System.Drawing.Point(445, 258)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(180, 23)
        Me.ButAdd.TabIndex = 4
        Me.ButAdd.Text = "&Add"
        '
        'ButRemove
        '
        Me.ButRemove.Location = New System.Drawing.Point(445, 288)
        Me.ButRemove.Name = "ButRemove"
        Me.ButRemove.Size = New System.Drawing.Size(90, 23)
        Me.ButRemove.TabIndex = 5
        Me.ButRemove.Text = "&Remove"
        '
        'DG_Namespace
        '
        Me.DG_Namespace.DataMember = ""
        Me.DG_Namespace.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DG_Namespace.Location = New System.Drawing.Point(65, 10)
        Me.DG_Namespace.Name = "DG_Namespace"
        Me.DG_Namespace.Size = New System.Drawing.Size(275, 320)
        Me.DG_Namespace.TabIndex = 11
        Me.DG_Namespace.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.DataGrid = Me.DG_Namespace
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColNamespace, Me.DataGridTextBoxColDescription})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "NamespaceInfo"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'DataGridTextBoxColNamespace
        '
        Me.DataGridTextBoxColNamespace.Format = ""
        Me.DataGridTextBoxColNamespace.FormatInfo = Nothing
        Me.DataGridTextBoxColNamespace.HeaderText = "Namespace"
        Me.DataGridTextBoxColNamespace.MappingName = "Namespace"
        Me.DataGridTextBoxColNamespace.Width = 75
        '
        'DataGridTextBoxColDescription
        '
        Me.DataGridTextBoxColDescription.Format = ""
        Me.DataGridTextBoxColDescription.FormatInfo = Nothing
        Me.DataGridTextBoxColDescription.HeaderText = "Description"
        Me.DataGridTextBoxColDescription.MappingName = "Description"
        Me.DataGridTextBoxColDescription.Width = 140
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label1.Location = New System.Drawing.Point(345, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Description:"
        '
        'TxtDescription
        '
        Me.TxtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDescription.Location = New System.Drawing.Point(445, 108)
        Me.TxtDescription.Multiline = True
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDescription.Size = New System.Drawing.Size(180, 145)
        Me.TxtDescription.TabIndex = 3
        Me.TxtDescription.Text = ""
        '
        'ButClear
        '
        Me.ButClear.Location = New System.Drawing.Point(540, 288)
        Me.ButClear.Name = "ButClear"
        Me.ButClear.Size = New System.Drawing.Size(85, 23)
        Me.ButClear.TabIndex = 6
        Me.ButClear.Text = "&Clear"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label3.Location = New System.Drawing.Point(348, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 23)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Root Namespace:"
        '
        'TxtRootNamespace
        '
        Me.TxtRootNamespace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRootNamespace.Location = New System.Drawing.Point(486, 15)
        Me.TxtRootNamespace.Name = "TxtRootNamespace"
        Me.TxtRootNamespace.Size = New System.Drawing.Size(145, 22)
        Me.TxtRootNamespace.TabIndex = 1
        Me.TxtRootNamespace.Text = "Root"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label4.Location = New System.Drawing.Point(348, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 23)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Root Description:"
        '
        'TxtRootNSDescription
        '
        Me.TxtRootNSDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRootNSDescription.Location = New System.Drawing.Point(486, 42)
        Me.TxtRootNSDescription.Name = "TxtRootNSDescription"
        Me.TxtRootNSDescription.Size = New System.Drawing.Size(145, 22)
        Me.TxtRootNSDescription.TabIndex = 1
        Me.TxtRootNSDescription.Text = "Default Package"
        '
        'UC_NP_Namespace
        '
        Me.Controls.Add(Me.TxtRootNamespace)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DG_Namespace)
        Me.Controls.Add(Me.ButAdd)
        Me.Controls.Add(Me.TxtNamespace)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButRemove)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtDescription)
        Me.Controls.Add(Me.ButClear)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtRootNSDescription)
        Me.Name = "UC_NP_Namespace"
        Me.Size = New System.Drawing.Size(650, 340)
        CType(Me.DG_Namespace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
