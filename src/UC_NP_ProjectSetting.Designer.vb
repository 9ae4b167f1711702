<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NP_ProjectSetting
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents TxtDllLocation As System.Windows.Forms.TextBox
    Friend WithEvents TxtVBCLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButChangeVBCLocation As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDOCLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButBrowseProjectFile As System.Windows.Forms.Button
    Friend WithEvents TxtProjectLocation As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkAddTbPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddSpPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTbPrefix As System.Windows.Forms.TextBox
    Friend WithEvents TxtSpPrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtAsmVersion As System.Windows.Forms.TextBox
    Friend WithEvents TxtAsmTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtAsmDescription As System.Windows.Forms.TextBox
    Friend WithEvents ButChangeCSCLocation As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtCSCLocation As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UC_NP_ProjectSetting))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtProjectName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtDllLocation = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtVBCLocation = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButChangeVBCLocation = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtDOCLocation = New System.Windows.Forms.TextBox
        Me.TxtProjectLocation = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButBrowseProjectFile = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkAddTbPrefix = New System.Windows.Forms.CheckBox
        Me.chkAddSpPrefix = New System.Windows.Forms.CheckBox
        Me.TxtTbPrefix = New System.Windows.Forms.TextBox
        Me.TxtSpPrefix = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtAsmVersion = New System.Windows.Forms.TextBox
        Me.TxtAsmTitle = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtAsmDescription = New System.Windows.Forms.TextBox
        Me.TxtCSCLocation = New System.Windows.Forms.TextBox
        Me.ButChangeCSCLocation = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TxtProjectName
        '
        Me.TxtProjectName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProjectName.Location = New System.Drawing.Point(250, 10)
        Me.TxtProjectName.Name = "TxtProjectName"
        Me.TxtProjectName.Size = New System.Drawing.Size(320, 23)
        Me.TxtProjectName.TabIndex = 14
        Me.TxtProjectName.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label1.Location = New System.Drawing.Point(65, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "$ Project Name:"
        '
        'TxtDllLocation
        '
        Me.TxtDllLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDllLocation.Location = New System.Drawing.Point(250, 70)
        Me.TxtDllLocation.Name = "TxtDllLocation"
        Me.TxtDllLocation.ReadOnly = True
        Me.TxtDllLocation.Size = New System.Drawing.Size(320, 23)
        Me.TxtDllLocation.TabIndex = 14
        Me.TxtDllLocation.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label2.Location = New System.Drawing.Point(65, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(159, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "$ Dll output location:"
        '
        'TxtVBCLocation
        '
        Me.TxtVBCLocation.Enabled = False
        Me.TxtVBCLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVBCLocation.Location = New System.Drawing.Point(250, 130)
        Me.TxtVBCLocation.Name = "TxtVBCLocation"
        Me.TxtVBCLocation.Size = New System.Drawing.Size(320, 23)
        Me.TxtVBCLocation.TabIndex = 14
        Me.TxtVBCLocation.Text = "C:\WINDOWS\Microsoft.NET\Framework\v1.0.3705\vbc.exe"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label3.Location = New System.Drawing.Point(65, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "$ VB.NET Compiler:"
        '
        'ButChangeVBCLocation
        '
        Me.ButChangeVBCLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ButChangeVBCLocation.Location = New System.Drawing.Point(575, 130)
        Me.ButChangeVBCLocation.Name = "ButChangeVBCLocation"
        Me.ButChangeVBCLocation.Size = New System.Drawing.Size(65, 23)
        Me.ButChangeVBCLocation.TabIndex = 15
        Me.ButChangeVBCLocation.Text = "Change"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label4.Location = New System.Drawing.Point(65, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(166, 23)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "$ Document Location:"
        '
        'TxtDOCLocation
        '
        Me.TxtDOCLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDOCLocation.Location = New System.Drawing.Point(250, 100)
        Me.TxtDOCLocation.Name = "TxtDOCLocation"
        Me.TxtDOCLocation.ReadOnly = True
        Me.TxtDOCLocation.Size = New System.Drawing.Size(320, 23)
        Me.TxtDOCLocation.TabIndex = 14
        Me.TxtDOCLocation.Text = ""
        '
        'TxtProjectLocation
        '
        Me.TxtProjectLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProjectLocation.Location = New System.Drawing.Point(250, 40)
        Me.TxtProjectLocation.Name = "TxtProjectLocation"
        Me.TxtProjectLocation.Size = New System.Drawing.Size(320, 23)
        Me.TxtProjectLocation.TabIndex = 17
        Me.TxtProjectLocation.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label5.Location = New System.Drawing.Point(65, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 23)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "$ Project File Location:"
        '
        'ButBrowseProjectFile
        '
        Me.ButBrowseProjectFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ButBrowseProjectFile.Location = New System.Drawing.Point(575, 40)
        Me.ButBrowseProjectFile.Name = "ButBrowseProjectFile"
        Me.ButBrowseProjectFile.Size = New System.Drawing.Size(65, 23)
        Me.ButBrowseProjectFile.TabIndex = 15
        Me.ButBrowseProjectFile.Text = "Browse"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label6.Location = New System.Drawing.Point(65, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(228, 23)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "$ Add Prefix  for Table Class : "
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label7.Location = New System.Drawing.Point(65, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(206, 23)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "$ Add Prefix  for SP Class : "
        '
        'chkAddTbPrefix
        '
        Me.chkAddTbPrefix.Checked = True
        Me.chkAddTbPrefix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddTbPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddTbPrefix.Location = New System.Drawing.Point(300, 195)
        Me.chkAddTbPrefix.Name = "chkAddTbPrefix"
        Me.chkAddTbPrefix.Size = New System.Drawing.Size(75, 24)
        Me.chkAddTbPrefix.TabIndex = 18
        Me.chkAddTbPrefix.Text = "Add It."
        Me.chkAddTbPrefix.Visible = False
        '
        'chkAddSpPrefix
        '
        Me.chkAddSpPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddSpPrefix.Location = New System.Drawing.Point(300, 220)
        Me.chkAddSpPrefix.Name = "chkAddSpPrefix"
        Me.chkAddSpPrefix.Size = New System.Drawing.Size(75, 24)
        Me.chkAddSpPrefix.TabIndex = 18
        Me.chkAddSpPrefix.Text = "Add It."
        '
        'TxtTbPrefix
        '
        Me.TxtTbPrefix.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTbPrefix.Location = New System.Drawing.Point(375, 190)
        Me.TxtTbPrefix.Name = "TxtTbPrefix"
        Me.TxtTbPrefix.Size = New System.Drawing.Size(195, 23)
        Me.TxtTbPrefix.TabIndex = 19
        Me.TxtTbPrefix.Text = "TB_"
        Me.TxtTbPrefix.Visible = False
        '
        'TxtSpPrefix
        '
        Me.TxtSpPrefix.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSpPrefix.Location = New System.Drawing.Point(375, 220)
        Me.TxtSpPrefix.Name = "TxtSpPrefix"
        Me.TxtSpPrefix.Size = New System.Drawing.Size(195, 23)
        Me.TxtSpPrefix.TabIndex = 19
        Me.TxtSpPrefix.Text = "SP_"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label8.Location = New System.Drawing.Point(65, 255)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(148, 23)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "$Assembly Version:"
        '
        'TxtAsmVersion
        '
        Me.TxtAsmVersion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsmVersion.Location = New System.Drawing.Point(250, 250)
        Me.TxtAsmVersion.Name = "TxtAsmVersion"
        Me.TxtAsmVersion.Size = New System.Drawing.Size(320, 23)
        Me.TxtAsmVersion.TabIndex = 14
        Me.TxtAsmVersion.Text = ""
        '
        'TxtAsmTitle
        '
        Me.TxtAsmTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsmTitle.Location = New System.Drawing.Point(250, 280)
        Me.TxtAsmTitle.Name = "TxtAsmTitle"
        Me.TxtAsmTitle.Size = New System.Drawing.Size(320, 23)
        Me.TxtAsmTitle.TabIndex = 14
        Me.TxtAsmTitle.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label9.Location = New System.Drawing.Point(65, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 23)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "$Assembly Title:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label10.Location = New System.Drawing.Point(65, 315)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(175, 23)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "$Assembly Description:"
        '
        'TxtAsmDescription
        '
        Me.TxtAsmDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsmDescription.Location = New System.Drawing.Point(250, 310)
        Me.TxtAsmDescription.Name = "TxtAsmDescription"
        Me.TxtAsmDescription.Size = New System.Drawing.Size(320, 23)
        Me.TxtAsmDescription.TabIndex = 14
        Me.TxtAsmDescription.Text = ""
        '
        'TxtCSCLocation
        '
        Me.TxtCSCLocation.Enabled = False
        Me.TxtCSCLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCSCLocation.Location = New System.Drawing.Point(250, 165)
        Me.TxtCSCLocation.Name = "TxtCSCLocation"
        Me.TxtCSCLocation.Size = New System.Drawing.Size(320, 23)
        Me.TxtCSCLocation.TabIndex = 14
        Me.TxtCSCLocation.Text = "C:\WINDOWS\Microsoft.NET\Framework\v1.0.3705\csc.exe"
        '
        'ButChangeCSCLocation
        '
        Me.ButChangeCSCLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ButChangeCSCLocation.Location = New System.Drawing.Point(575, 165)
        Me.ButChangeCSCLocation.Name = "ButChangeCSCLocation"
        Me.ButChangeCSCLocation.Size = New System.Drawing.Size(65, 23)
        Me.ButChangeCSCLocation.TabIndex = 15
        Me.ButChangeCSCLocation.Text = "Change"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label11.Location = New System.Drawing.Point(65, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 23)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "$ C# Compiler:"
        '
        'UC_NP_ProjectSetting
        '
        Me.Controls.Add(Me.TxtTbPrefix)
        Me.Controls.Add(Me.chkAddTbPrefix)
        Me.Controls.Add(Me.TxtProjectLocation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtProjectName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtDllLocation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtVBCLocation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButChangeVBCLocation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtDOCLocation)
        Me.Controls.Add(Me.ButBrowseProjectFile)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkAddSpPrefix)
        Me.Controls.Add(Me.TxtSpPrefix)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtAsmVersion)
        Me.Controls.Add(Me.TxtAsmTitle)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtAsmDescription)
        Me.Controls.Add(Me.TxtCSCLocation)
        Me.Controls.Add(Me.ButChangeCSCLocation)
        Me.Controls.Add(Me.Label11)
        Me.Name = "UC_NP_ProjectSetting"
        Me.Size = New System.Drawing.Size(650, 340)
        Me.ResumeLayout(False)

    End Sub

End Class
