<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_MAIN_NamespaceProfile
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButAddNamespace As System.Windows.Forms.Button
    Friend WithEvents ButRemoveClass As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents LL_RefreshAll As System.Windows.Forms.LinkLabel
    Friend WithEvents ButToCode_CS As System.Windows.Forms.Button
    Friend WithEvents ButRenameNamespace As System.Windows.Forms.Button
    Friend WithEvents ButToCode_API As System.Windows.Forms.Button
    Friend WithEvents ButGenJarFiles As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents butUpdate As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_MAIN_NamespaceProfile))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButToCode_API = New System.Windows.Forms.Button()
        Me.butUpdate = New System.Windows.Forms.Button()
        Me.ButToCode_CS = New System.Windows.Forms.Button()
        Me.LL_RefreshAll = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButAddNamespace = New System.Windows.Forms.Button()
        Me.ButRenameNamespace = New System.Windows.Forms.Button()
        Me.ButRemoveClass = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ButGenJarFiles = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButGenJarFiles)
        Me.Panel1.Controls.Add(Me.ButToCode_API)
        Me.Panel1.Controls.Add(Me.butUpdate)
        Me.Panel1.Controls.Add(Me.ButToCode_CS)
        Me.Panel1.Controls.Add(Me.LL_RefreshAll)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ButAddNamespace)
        Me.Panel1.Controls.Add(Me.ButRenameNamespace)
        Me.Panel1.Controls.Add(Me.ButRemoveClass)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 299)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 174)
        Me.Panel1.TabIndex = 1
        '
        'ButToCode_API
        '
        Me.ButToCode_API.Location = New System.Drawing.Point(135, 30)
        Me.ButToCode_API.Name = "ButToCode_API"
        Me.ButToCode_API.Size = New System.Drawing.Size(130, 23)
        Me.ButToCode_API.TabIndex = 8
        Me.ButToCode_API.Text = "GEN &Web API"
        '
        'butUpdate
        '
        Me.butUpdate.Location = New System.Drawing.Point(5, 79)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(130, 23)
        Me.butUpdate.TabIndex = 7
        Me.butUpdate.Text = "&Update Project"
        '
        'ButToCode_CS
        '
        Me.ButToCode_CS.Location = New System.Drawing.Point(135, 6)
        Me.ButToCode_CS.Name = "ButToCode_CS"
        Me.ButToCode_CS.Size = New System.Drawing.Size(130, 23)
        Me.ButToCode_CS.TabIndex = 6
        Me.ButToCode_CS.Text = "GEN &C# Code"
        '
        'LL_RefreshAll
        '
        Me.LL_RefreshAll.AutoSize = True
        Me.LL_RefreshAll.Location = New System.Drawing.Point(139, 110)
        Me.LL_RefreshAll.Name = "LL_RefreshAll"
        Me.LL_RefreshAll.Size = New System.Drawing.Size(55, 12)
        Me.LL_RefreshAll.TabIndex = 5
        Me.LL_RefreshAll.TabStop = True
        Me.LL_RefreshAll.Text = "Update All"
        Me.LL_RefreshAll.Visible = False
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageIndex = 5
        Me.Label1.ImageList = Me.ImageList1
        Me.Label1.Location = New System.Drawing.Point(8, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Table Class Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.ImageIndex = 3
        Me.Label2.ImageList = Me.ImageList1
        Me.Label2.Location = New System.Drawing.Point(8, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Stored Procedure Oriented Class"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButAddNamespace
        '
        Me.ButAddNamespace.Location = New System.Drawing.Point(5, 5)
        Me.ButAddNamespace.Name = "ButAddNamespace"
        Me.ButAddNamespace.Size = New System.Drawing.Size(130, 23)
        Me.ButAddNamespace.TabIndex = 1
        Me.ButAddNamespace.Text = "&Add Namespace"
        '
        'ButRenameNamespace
        '
        Me.ButRenameNamespace.Location = New System.Drawing.Point(5, 30)
        Me.ButRenameNamespace.Name = "ButRenameNamespace"
        Me.ButRenameNamespace.Size = New System.Drawing.Size(130, 23)
        Me.ButRenameNamespace.TabIndex = 1
        Me.ButRenameNamespace.Text = "&Rename Namespace"
        '
        'ButRemoveClass
        '
        Me.ButRemoveClass.Location = New System.Drawing.Point(5, 54)
        Me.ButRemoveClass.Name = "ButRemoveClass"
        Me.ButRemoveClass.Size = New System.Drawing.Size(130, 23)
        Me.ButRemoveClass.TabIndex = 1
        Me.ButRemoveClass.Text = "&Delete NS/Class"
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 1
        Me.Label4.ImageList = Me.ImageList1
        Me.Label4.Location = New System.Drawing.Point(8, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "[Namespace Name]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 296)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(285, 3)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TreeView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(285, 296)
        Me.Panel2.TabIndex = 3
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(285, 296)
        Me.TreeView1.Sorted = True
        Me.TreeView1.TabIndex = 0
        '
        'ButGenJarFiles
        '
        Me.ButGenJarFiles.Location = New System.Drawing.Point(135, 79)
        Me.ButGenJarFiles.Name = "ButGenJarFiles"
        Me.ButGenJarFiles.Size = New System.Drawing.Size(130, 23)
        Me.ButGenJarFiles.TabIndex = 9
        Me.ButGenJarFiles.Text = "GEN &JAR Lib"
        '
        'UC_MAIN_NamespaceProfile
        '
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Enabled = False
        Me.Name = "UC_MAIN_NamespaceProfile"
        Me.Size = New System.Drawing.Size(285, 473)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
