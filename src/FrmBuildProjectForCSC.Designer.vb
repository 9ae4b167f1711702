<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBuildProjectForCSC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ButBuild As System.Windows.Forms.Button
    Friend WithEvents ChkAutoInc As System.Windows.Forms.CheckBox
    Friend WithEvents ButBrowse As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TxtLog As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtDllLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAsmTitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtAsmVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAsmDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChkBackup As System.Windows.Forms.CheckBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents TxtCSCLocation As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmBuildProjectForCSC))
        Me.ButBuild = New System.Windows.Forms.Button()
        Me.ChkAutoInc = New System.Windows.Forms.CheckBox()
        Me.ButBrowse = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.TxtLog = New System.Windows.Forms.TextBox()
        Me.TxtCSCLocation = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TxtDllLocation = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAsmTitle = New System.Windows.Forms.TextBox()
        Me.TxtAsmVersion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtAsmDescription = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkBackup = New System.Windows.Forms.CheckBox()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButBuild
        '
        Me.ButBuild.Image = CType(resources.GetObject("ButBuild.Image"), System.Drawing.Image)
        Me.ButBuild.Location = New System.Drawing.Point(330, 245)
        Me.ButBuild.Name = "ButBuild"
        Me.ButBuild.Size = New System.Drawing.Size(110, 45)
        Me.ButBuild.TabIndex = 40
        '
        'ChkAutoInc
        '
        Me.ChkAutoInc.Checked = True
        Me.ChkAutoInc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAutoInc.Location = New System.Drawing.Point(430, 155)
        Me.ChkAutoInc.Name = "ChkAutoInc"
        Me.ChkAutoInc.Size = New System.Drawing.Size(125, 24)
        Me.ChkAutoInc.TabIndex = 38
        Me.ChkAutoInc.Text = "&Auto Incremental"
        '
        'ButBrowse
        '
        Me.ButBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBrowse.Location = New System.Drawing.Point(480, 95)
        Me.ButBrowse.Name = "ButBrowse"
        Me.ButBrowse.Size = New System.Drawing.Size(65, 23)
        Me.ButBrowse.TabIndex = 36
        Me.ButBrowse.Text = "Browse"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 295)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(557, 3)
        Me.Splitter1.TabIndex = 35
        Me.Splitter1.TabStop = False
        '
        'TxtLog
        '
        Me.TxtLog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLog.Location = New System.Drawing.Point(0, 298)
        Me.TxtLog.Multiline = True
        Me.TxtLog.Name = "TxtLog"
        Me.TxtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtLog.Size = New System.Drawing.Size(557, 115)
        Me.TxtLog.TabIndex = 34
        Me.TxtLog.Text = "Compiler Information"
        '
        'TxtCSCLocation
        '
        Me.TxtCSCLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCSCLocation.Location = New System.Drawing.Point(170, 65)
        Me.TxtCSCLocation.Name = "TxtCSCLocation"
        Me.TxtCSCLocation.ReadOnly = True
        Me.TxtCSCLocation.Size = New System.Drawing.Size(375, 23)
        Me.TxtCSCLocation.TabIndex = 33
        Me.TxtCSCLocation.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(5, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 18)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "$ Compiler Location:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(557, 60)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'TxtDllLocation
        '
        Me.TxtDllLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDllLocation.Location = New System.Drawing.Point(170, 95)
        Me.TxtDllLocation.Name = "TxtDllLocation"
        Me.TxtDllLocation.ReadOnly = True
        Me.TxtDllLocation.Size = New System.Drawing.Size(300, 23)
        Me.TxtDllLocation.TabIndex = 32
        Me.TxtDllLocation.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(5, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 18)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Dll Ouput Location:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(5, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 18)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Assembly Title:"
        '
        'TxtAsmTitle
        '
        Me.TxtAsmTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsmTitle.Location = New System.Drawing.Point(170, 125)
        Me.TxtAsmTitle.Name = "TxtAsmTitle"
        Me.TxtAsmTitle.Size = New System.Drawing.Size(375, 23)
        Me.TxtAsmTitle.TabIndex = 29
        Me.TxtAsmTitle.Text = ""
        '
        'TxtAsmVersion
        '
        Me.TxtAsmVersion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsmVersion.Location = New System.Drawing.Point(170, 155)
        Me.TxtAsmVersion.Name = "TxtAsmVersion"
        Me.TxtAsmVersion.Size = New System.Drawing.Size(255, 23)
        Me.TxtAsmVersion.TabIndex = 30
        Me.TxtAsmVersion.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(5, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 18)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Assembly Version:"
        '
        'TxtAsmDescription
        '
        Me.TxtAsmDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsmDescription.Location = New System.Drawing.Point(170, 185)
        Me.TxtAsmDescription.Name = "TxtAsmDescription"
        Me.TxtAsmDescription.Size = New System.Drawing.Size(375, 23)
        Me.TxtAsmDescription.TabIndex = 31
        Me.TxtAsmDescription.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkRed
        Me.Label5.Location = New System.Drawing.Point(5, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 18)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Assembly Description"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label6.ForeColor = System.Drawing.Color.DarkRed
        Me.Label6.Location = New System.Drawing.Point(5, 215)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 18)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Backup Old Library:"
        '
        'ChkBackup
        '
        Me.ChkBackup.Checked = True
        Me.ChkBackup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBackup.Location = New System.Drawing.Point(170, 210)
        Me.ChkBackup.Name = "ChkBackup"
        Me.ChkBackup.Size = New System.Drawing.Size(305, 24)
        Me.ChkBackup.TabIndex = 37
        Me.ChkBackup.Text = "Backup Old Library"
        '
        'ButCancel
        '
        Me.ButCancel.Image = CType(resources.GetObject("ButCancel.Image"), System.Drawing.Image)
        Me.ButCancel.Location = New System.Drawing.Point(440, 245)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(110, 45)
        Me.ButCancel.TabIndex = 39
        '
        'FrmBuildProjectForCSC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(557, 413)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButBuild, Me.ChkAutoInc, Me.ButBrowse, Me.Splitter1, Me.TxtLog, Me.TxtCSCLocation, Me.Label1, Me.PictureBox1, Me.TxtDllLocation, Me.Label2, Me.Label3, Me.TxtAsmTitle, Me.TxtAsmVersion, Me.Label4, Me.TxtAsmDescription, Me.Label5, Me.Label6, Me.ChkBackup, Me.ButCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmBuildProjectForCSC"
        Me.Text = "Build Obbligato Project to Class Library for Visual C# "
        Me.ResumeLayout(False)

    End Sub

End Class
