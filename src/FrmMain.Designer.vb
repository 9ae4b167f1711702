Partial Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItemFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemWindows As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemTools As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCopy As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPaste As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemDelete As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButtonNewTableClass As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonNewSpClass As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItemAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemVersion As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemDebug As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemGenerateWindow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCloseAllDocument As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemMinimizeAllDocument As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemShowAllDocument As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolBarButtonOpenProfile As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageProjectInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSQLInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabPageNamespaceInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageStoredProcedure As System.Windows.Forms.TabPage
    Friend WithEvents SBP_Project As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SBP_SQL As System.Windows.Forms.StatusBarPanel
    Friend WithEvents TabPageOperation As System.Windows.Forms.TabPage
    Friend WithEvents ToolBarButtonOpenProject As System.Windows.Forms.ToolBarButton
    Friend WithEvents UC_MAIN_ConnectionProfile1 As UC_MAIN_ConnectionProfile
    Friend WithEvents SBP_Namespace As System.Windows.Forms.StatusBarPanel
    Friend WithEvents UC_MAIN_StoredProecdureView1 As UC_MAIN_StoredProecdureView
    Friend WithEvents ToolBarButtonCloseProject As System.Windows.Forms.ToolBarButton
    Friend WithEvents UC_MAIN_ProjectInfo1 As UC_MAIN_ProjectInfo
    Friend WithEvents UC_MAIN_NamespaceProfile1 As UC_MAIN_NamespaceProfile
    Friend WithEvents UC_MAIN_Operation1 As UC_MAIN_Operation
    Friend WithEvents ToolBarButtonNewProject As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonSaveProject As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItemNewWELDETOProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemOpenWELDETOProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCloseWELDETOProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSaveWELDETOProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemRefreshTemplate As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButtonBuildProjectVBC As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonBuildProjectCSC As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItemFile = New System.Windows.Forms.MenuItem
        Me.MenuItemNewWELDETOProject = New System.Windows.Forms.MenuItem
        Me.MenuItemOpenWELDETOProject = New System.Windows.Forms.MenuItem
        Me.MenuItemSaveWELDETOProject = New System.Windows.Forms.MenuItem
        Me.MenuItemCloseWELDETOProject = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItemExit = New System.Windows.Forms.MenuItem
        Me.MenuItemEdit = New System.Windows.Forms.MenuItem
        Me.MenuItemCut = New System.Windows.Forms.MenuItem
        Me.MenuItemCopy = New System.Windows.Forms.MenuItem
        Me.MenuItemPaste = New System.Windows.Forms.MenuItem
        Me.MenuItemDelete = New System.Windows.Forms.MenuItem
        Me.MenuItemWindows = New System.Windows.Forms.MenuItem
        Me.MenuItemShowAllDocument = New System.Windows.Forms.MenuItem
        Me.MenuItemMinimizeAllDocument = New System.Windows.Forms.MenuItem
        Me.MenuItemCloseAllDocument = New System.Windows.Forms.MenuItem
        Me.MenuItemTools = New System.Windows.Forms.MenuItem
        Me.MenuItemRefreshTemplate = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItemHelp = New System.Windows.Forms.MenuItem
        Me.MenuItemVersion = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItemAbout = New System.Windows.Forms.MenuItem
        Me.MenuItemDebug = New System.Windows.Forms.MenuItem
        Me.MenuItemGenerateWindow = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButtonNewProject = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonOpenProject = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonSaveProject = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonCloseProject = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonOpenProfile = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonNewTableClass = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonNewSpClass = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonBuildProjectVBC = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonBuildProjectCSC = New System.Windows.Forms.ToolBarButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPageStoredProcedure = New System.Windows.Forms.TabPage
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageProjectInfo = New System.Windows.Forms.TabPage
        Me.TabPageSQLInfo = New System.Windows.Forms.TabPage
        Me.TabPageNamespaceInfo = New System.Windows.Forms.TabPage
        Me.TabPageOperation = New System.Windows.Forms.TabPage
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.SBP_Project = New System.Windows.Forms.StatusBarPanel
        Me.SBP_SQL = New System.Windows.Forms.StatusBarPanel
        Me.SBP_Namespace = New System.Windows.Forms.StatusBarPanel
        Me.UC_MAIN_ProjectInfo1 = New UC_MAIN_ProjectInfo
        Me.UC_MAIN_ConnectionProfile1 = New UC_MAIN_ConnectionProfile
        Me.UC_MAIN_NamespaceProfile1 = New UC_MAIN_NamespaceProfile
        Me.UC_MAIN_Operation1 = New UC_MAIN_Operation
        Me.UC_MAIN_StoredProecdureView1 = New UC_MAIN_StoredProecdureView
        Me.Panel2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageStoredProcedure.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageProjectInfo.SuspendLayout()
        Me.TabPageSQLInfo.SuspendLayout()
        Me.TabPageNamespaceInfo.SuspendLayout()
        Me.TabPageOperation.SuspendLayout()
        CType(Me.SBP_Project, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_SQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Namespace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemFile, Me.MenuItemEdit, Me.MenuItemWindows, Me.MenuItemTools, Me.MenuItemHelp, Me.MenuItemDebug})
        '
        'MenuItemFile
        '
        Me.MenuItemFile.Index = 0
        Me.MenuItemFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemNewWELDETOProject, Me.MenuItemOpenWELDETOProject, Me.MenuItemSaveWELDETOProject, Me.MenuItemCloseWELDETOProject, Me.MenuItem1, Me.MenuItemExit})
        Me.MenuItemFile.Text = "&File"
        '
        'MenuItemNewWELDETOProject
        '
        Me.MenuItemNewWELDETOProject.Index = 0
        Me.MenuItemNewWELDETOProject.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MenuItemNewWELDETOProject.Text = "&New Project"
        '
        'MenuItemOpenWELDETOProject
        '
        Me.MenuItemOpenWELDETOProject.Index = 1
        Me.MenuItemOpenWELDETOProject.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItemOpenWELDETOProject.Text = "&Open Project"
        '
        'MenuItemSaveWELDETOProject
        '
        Me.MenuItemSaveWELDETOProject.Index = 2
        Me.MenuItemSaveWELDETOProject.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItemSaveWELDETOProject.Text = "&Save Project"
        '
        'MenuItemCloseWELDETOProject
        '
        Me.MenuItemCloseWELDETOProject.Index = 3
        Me.MenuItemCloseWELDETOProject.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        Me.MenuItemCloseWELDETOProject.Text = "&Close Project"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'MenuItemExit
        '
        Me.MenuItemExit.Index = 5
        Me.MenuItemExit.Text = "E&xit"
        '
        'MenuItemEdit
        '
        Me.MenuItemEdit.Index = 1
        Me.MenuItemEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemCut, Me.MenuItemCopy, Me.MenuItemPaste, Me.MenuItemDelete})
        Me.MenuItemEdit.Text = "&Edit"
        '
        'MenuItemCut
        '
        Me.MenuItemCut.Index = 0
        Me.MenuItemCut.Text = "Cut"
        '
        'MenuItemCopy
        '
        Me.MenuItemCopy.Index = 1
        Me.MenuItemCopy.Text = "Copy"
        '
        'MenuItemPaste
        '
        Me.MenuItemPaste.Index = 2
        Me.MenuItemPaste.Text = "Paste"
        '
        'MenuItemDelete
        '
        Me.MenuItemDelete.Index = 3
        Me.MenuItemDelete.Text = "Delete"
        '
        'MenuItemWindows
        '
        Me.MenuItemWindows.Index = 2
        Me.MenuItemWindows.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemShowAllDocument, Me.MenuItemMinimizeAllDocument, Me.MenuItemCloseAllDocument})
        Me.MenuItemWindows.Text = "&Windows"
        '
        'MenuItemShowAllDocument
        '
        Me.MenuItemShowAllDocument.Index = 0
        Me.MenuItemShowAllDocument.Text = "&Show All Documents"
        '
        'MenuItemMinimizeAllDocument
        '
        Me.MenuItemMinimizeAllDocument.Index = 1
        Me.MenuItemMinimizeAllDocument.Text = "&Minimize All Documents"
        '
        'MenuItemCloseAllDocument
        '
        Me.MenuItemCloseAllDocument.Index = 2
        Me.MenuItemCloseAllDocument.Text = "C&lose All Documents"
        '
        'MenuItemTools
        '
        Me.MenuItemTools.Index = 3
        Me.MenuItemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemRefreshTemplate, Me.MenuItem2, Me.MenuItem3})
        Me.MenuItemTools.Text = "&Tools"
        '
        'MenuItemRefreshTemplate
        '
        Me.MenuItemRefreshTemplate.Index = 0
        Me.MenuItemRefreshTemplate.Text = "Refresh &Template"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "&Options"
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.Index = 4
        Me.MenuItemHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemVersion, Me.MenuItem5, Me.MenuItemAbout})
        Me.MenuItemHelp.Text = "&Help"
        '
        'MenuItemVersion
        '
        Me.MenuItemVersion.Index = 0
        Me.MenuItemVersion.Text = "Version History"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Index = 2
        Me.MenuItemAbout.Text = "&About"
        '
        'MenuItemDebug
        '
        Me.MenuItemDebug.Index = 5
        Me.MenuItemDebug.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemGenerateWindow})
        Me.MenuItemDebug.Text = "Debug"
        Me.MenuItemDebug.Visible = False
        '
        'MenuItemGenerateWindow
        '
        Me.MenuItemGenerateWindow.Index = 0
        Me.MenuItemGenerateWindow.Text = "Generate Window"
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
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "")
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonNewProject, Me.ToolBarButtonOpenProject, Me.ToolBarButtonSaveProject, Me.ToolBarButtonCloseProject, Me.ToolBarButtonOpenProfile, Me.ToolBarButtonNewTableClass, Me.ToolBarButtonNewSpClass, Me.ToolBarButtonBuildProjectVBC, Me.ToolBarButtonBuildProjectCSC})
        Me.ToolBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(822, 57)
        Me.ToolBar1.TabIndex = 1
        '
        'ToolBarButtonNewProject
        '
        Me.ToolBarButtonNewProject.ImageIndex = 8
        Me.ToolBarButtonNewProject.Name = "ToolBarButtonNewProject"
        Me.ToolBarButtonNewProject.Tag = "NewProject"
        Me.ToolBarButtonNewProject.Text = "New Project"
        '
        'ToolBarButtonOpenProject
        '
        Me.ToolBarButtonOpenProject.ImageIndex = 6
        Me.ToolBarButtonOpenProject.Name = "ToolBarButtonOpenProject"
        Me.ToolBarButtonOpenProject.Tag = "OpenProject"
        Me.ToolBarButtonOpenProject.Text = "Open Project"
        '
        'ToolBarButtonSaveProject
        '
        Me.ToolBarButtonSaveProject.Enabled = False
        Me.ToolBarButtonSaveProject.ImageIndex = 12
        Me.ToolBarButtonSaveProject.Name = "ToolBarButtonSaveProject"
        Me.ToolBarButtonSaveProject.Tag = "SaveProject"
        Me.ToolBarButtonSaveProject.Text = "Save Project"
        '
        'ToolBarButtonCloseProject
        '
        Me.ToolBarButtonCloseProject.Enabled = False
        Me.ToolBarButtonCloseProject.ImageIndex = 7
        Me.ToolBarButtonCloseProject.Name = "ToolBarButtonCloseProject"
        Me.ToolBarButtonCloseProject.Tag = "CloseProject"
        Me.ToolBarButtonCloseProject.Text = "Close Project"
        '
        'ToolBarButtonOpenProfile
        '
        Me.ToolBarButtonOpenProfile.ImageIndex = 4
        Me.ToolBarButtonOpenProfile.Name = "ToolBarButtonOpenProfile"
        Me.ToolBarButtonOpenProfile.Tag = "OpenProfile"
        Me.ToolBarButtonOpenProfile.Text = "Open Class Profile"
        Me.ToolBarButtonOpenProfile.ToolTipText = "Open a saved Obbligato class profile from saved file."
        Me.ToolBarButtonOpenProfile.Visible = False
        '
        'ToolBarButtonNewTableClass
        '
        Me.ToolBarButtonNewTableClass.ImageIndex = 1
        Me.ToolBarButtonNewTableClass.Name = "ToolBarButtonNewTableClass"
        Me.ToolBarButtonNewTableClass.Tag = "NewTableClass"
        Me.ToolBarButtonNewTableClass.Text = "New Table Class"
        Me.ToolBarButtonNewTableClass.ToolTipText = "Generate New Class For Table"
        Me.ToolBarButtonNewTableClass.Visible = False
        '
        'ToolBarButtonNewSpClass
        '
        Me.ToolBarButtonNewSpClass.ImageIndex = 2
        Me.ToolBarButtonNewSpClass.Name = "ToolBarButtonNewSpClass"
        Me.ToolBarButtonNewSpClass.Tag = "NewSpClass"
        Me.ToolBarButtonNewSpClass.Text = "New SP Class"
        Me.ToolBarButtonNewSpClass.ToolTipText = "Generate New Class For Store Procedure"
        Me.ToolBarButtonNewSpClass.Visible = False
        '
        'ToolBarButtonBuildProjectVBC
        '
        Me.ToolBarButtonBuildProjectVBC.Enabled = False
        Me.ToolBarButtonBuildProjectVBC.ImageIndex = 11
        Me.ToolBarButtonBuildProjectVBC.Name = "ToolBarButtonBuildProjectVBC"
        Me.ToolBarButtonBuildProjectVBC.Tag = "BuildProjectVBC"
        Me.ToolBarButtonBuildProjectVBC.Text = "Build. VB"
        Me.ToolBarButtonBuildProjectVBC.Visible = False
        '
        'ToolBarButtonBuildProjectCSC
        '
        Me.ToolBarButtonBuildProjectCSC.Enabled = False
        Me.ToolBarButtonBuildProjectCSC.ImageIndex = 11
        Me.ToolBarButtonBuildProjectCSC.Name = "ToolBarButtonBuildProjectCSC"
        Me.ToolBarButtonBuildProjectCSC.Tag = "BuildProjectCSC"
        Me.ToolBarButtonBuildProjectCSC.Text = "Build. C#"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(622, 57)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 236)
        Me.Panel2.TabIndex = 4
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPageStoredProcedure)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(200, 236)
        Me.TabControl2.TabIndex = 0
        '
        'TabPageStoredProcedure
        '
        Me.TabPageStoredProcedure.BackColor = System.Drawing.Color.Honeydew
        Me.TabPageStoredProcedure.Controls.Add(Me.UC_MAIN_StoredProecdureView1)
        Me.TabPageStoredProcedure.Location = New System.Drawing.Point(4, 22)
        Me.TabPageStoredProcedure.Name = "TabPageStoredProcedure"
        Me.TabPageStoredProcedure.Size = New System.Drawing.Size(192, 210)
        Me.TabPageStoredProcedure.TabIndex = 1
        Me.TabPageStoredProcedure.Text = "S.Procedure"
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(619, 57)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 236)
        Me.Splitter2.TabIndex = 5
        Me.Splitter2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 236)
        Me.Panel1.TabIndex = 6
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageProjectInfo)
        Me.TabControl1.Controls.Add(Me.TabPageSQLInfo)
        Me.TabControl1.Controls.Add(Me.TabPageNamespaceInfo)
        Me.TabControl1.Controls.Add(Me.TabPageOperation)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(285, 236)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageProjectInfo
        '
        Me.TabPageProjectInfo.BackColor = System.Drawing.Color.MistyRose
        Me.TabPageProjectInfo.Controls.Add(Me.UC_MAIN_ProjectInfo1)
        Me.TabPageProjectInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProjectInfo.Name = "TabPageProjectInfo"
        Me.TabPageProjectInfo.Size = New System.Drawing.Size(277, 210)
        Me.TabPageProjectInfo.TabIndex = 0
        Me.TabPageProjectInfo.Text = "Project Info"
        '
        'TabPageSQLInfo
        '
        Me.TabPageSQLInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageSQLInfo.Controls.Add(Me.UC_MAIN_ConnectionProfile1)
        Me.TabPageSQLInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSQLInfo.Name = "TabPageSQLInfo"
        Me.TabPageSQLInfo.Size = New System.Drawing.Size(277, 231)
        Me.TabPageSQLInfo.TabIndex = 1
        Me.TabPageSQLInfo.Text = "SQL Server"
        '
        'TabPageNamespaceInfo
        '
        Me.TabPageNamespaceInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageNamespaceInfo.Controls.Add(Me.UC_MAIN_NamespaceProfile1)
        Me.TabPageNamespaceInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNamespaceInfo.Name = "TabPageNamespaceInfo"
        Me.TabPageNamespaceInfo.Size = New System.Drawing.Size(277, 231)
        Me.TabPageNamespaceInfo.TabIndex = 2
        Me.TabPageNamespaceInfo.Text = "Namespace"
        '
        'TabPageOperation
        '
        Me.TabPageOperation.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageOperation.Controls.Add(Me.UC_MAIN_Operation1)
        Me.TabPageOperation.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOperation.Name = "TabPageOperation"
        Me.TabPageOperation.Size = New System.Drawing.Size(277, 231)
        Me.TabPageOperation.TabIndex = 3
        Me.TabPageOperation.Text = "Operation"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.DodgerBlue
        Me.Splitter1.Location = New System.Drawing.Point(285, 57)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 236)
        Me.Splitter1.TabIndex = 7
        Me.Splitter1.TabStop = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(288, 268)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.SBP_Project, Me.SBP_SQL, Me.SBP_Namespace})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(331, 25)
        Me.StatusBar1.TabIndex = 8
        Me.StatusBar1.Text = "StatusBar1"
        '
        'SBP_Project
        '
        Me.SBP_Project.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBP_Project.Name = "SBP_Project"
        Me.SBP_Project.Text = "MyProject"
        Me.SBP_Project.Width = 64
        '
        'SBP_SQL
        '
        Me.SBP_SQL.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBP_SQL.Name = "SBP_SQL"
        Me.SBP_SQL.Text = "SQL:DbHost01"
        Me.SBP_SQL.Width = 84
        '
        'SBP_Namespace
        '
        Me.SBP_Namespace.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBP_Namespace.Name = "SBP_Namespace"
        Me.SBP_Namespace.Text = "Namespace: Accounting"
        Me.SBP_Namespace.Width = 129
        '
        'UC_MAIN_ProjectInfo1
        '
        Me.UC_MAIN_ProjectInfo1.BackColor = System.Drawing.SystemColors.Control
        Me.UC_MAIN_ProjectInfo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_MAIN_ProjectInfo1.Enabled = False
        Me.UC_MAIN_ProjectInfo1.Location = New System.Drawing.Point(0, 0)
        Me.UC_MAIN_ProjectInfo1.Name = "UC_MAIN_ProjectInfo1"
        Me.UC_MAIN_ProjectInfo1.Size = New System.Drawing.Size(277, 210)
        Me.UC_MAIN_ProjectInfo1.TabIndex = 0
        '
        'UC_MAIN_ConnectionProfile1
        '
        Me.UC_MAIN_ConnectionProfile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_MAIN_ConnectionProfile1.Enabled = False
        Me.UC_MAIN_ConnectionProfile1.Location = New System.Drawing.Point(0, 0)
        Me.UC_MAIN_ConnectionProfile1.Name = "UC_MAIN_ConnectionProfile1"
        Me.UC_MAIN_ConnectionProfile1.Size = New System.Drawing.Size(277, 231)
        Me.UC_MAIN_ConnectionProfile1.TabIndex = 0
        '
        'UC_MAIN_NamespaceProfile1
        '
        Me.UC_MAIN_NamespaceProfile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_MAIN_NamespaceProfile1.Enabled = False
        Me.UC_MAIN_NamespaceProfile1.Location = New System.Drawing.Point(0, 0)
        Me.UC_MAIN_NamespaceProfile1.Name = "UC_MAIN_NamespaceProfile1"
        Me.UC_MAIN_NamespaceProfile1.Size = New System.Drawing.Size(277, 231)
        Me.UC_MAIN_NamespaceProfile1.TabIndex = 0
        '
        'UC_MAIN_Operation1
        '
        Me.UC_MAIN_Operation1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_MAIN_Operation1.Enabled = False
        Me.UC_MAIN_Operation1.Location = New System.Drawing.Point(0, 0)
        Me.UC_MAIN_Operation1.Name = "UC_MAIN_Operation1"
        Me.UC_MAIN_Operation1.Size = New System.Drawing.Size(277, 231)
        Me.UC_MAIN_Operation1.TabIndex = 0
        '
        'UC_MAIN_StoredProecdureView1
        '
        Me.UC_MAIN_StoredProecdureView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_MAIN_StoredProecdureView1.Enabled = False
        Me.UC_MAIN_StoredProecdureView1.Location = New System.Drawing.Point(0, 0)
        Me.UC_MAIN_StoredProecdureView1.Name = "UC_MAIN_StoredProecdureView1"
        Me.UC_MAIN_StoredProecdureView1.Size = New System.Drawing.Size(192, 210)
        Me.UC_MAIN_StoredProecdureView1.TabIndex = 0
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(822, 293)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Obbligato Classes Generator, Build 2003.03.20 Cyleno"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageStoredProcedure.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageProjectInfo.ResumeLayout(False)
        Me.TabPageSQLInfo.ResumeLayout(False)
        Me.TabPageNamespaceInfo.ResumeLayout(False)
        Me.TabPageOperation.ResumeLayout(False)
        CType(Me.SBP_Project, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SBP_SQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SBP_Namespace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
