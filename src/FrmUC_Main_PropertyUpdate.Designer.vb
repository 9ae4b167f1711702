<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUC_Main_PropertyUpdate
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblOriSetting As System.Windows.Forms.Label
    Friend WithEvents TxtOriSetting As System.Windows.Forms.TextBox
    Friend WithEvents LblNewSetting As System.Windows.Forms.Label
    Friend WithEvents TxtNewSetting As System.Windows.Forms.TextBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButBrowse As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblOriSetting = New System.Windows.Forms.Label()
        Me.TxtOriSetting = New System.Windows.Forms.TextBox()
        Me.LblNewSetting = New System.Windows.Forms.Label()
        Me.TxtNewSetting = New System.Windows.Forms.TextBox()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.ButBrowse = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current Setting "
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "New Setting "
        '
        'LblOriSetting
        '
        Me.LblOriSetting.Location = New System.Drawing.Point(20, 30)
        Me.LblOriSetting.Name = "LblOriSetting"
        Me.LblOriSetting.Size = New System.Drawing.Size(215, 20)
        Me.LblOriSetting.TabIndex = 1
        Me.LblOriSetting.Text = "Label3"
        '
        'TxtOriSetting
        '
        Me.TxtOriSetting.Location = New System.Drawing.Point(235, 25)
        Me.TxtOriSetting.Name = "TxtOriSetting"
        Me.TxtOriSetting.ReadOnly = True
        Me.TxtOriSetting.Size = New System.Drawing.Size(335, 20)
        Me.TxtOriSetting.TabIndex = 2
        Me.TxtOriSetting.Text = ""
        '
        'LblNewSetting
        '
        Me.LblNewSetting.Location = New System.Drawing.Point(20, 85)
        Me.LblNewSetting.Name = "LblNewSetting"
        Me.LblNewSetting.Size = New System.Drawing.Size(215, 20)
        Me.LblNewSetting.TabIndex = 1
        Me.LblNewSetting.Text = "Label3"
        '
        'TxtNewSetting
        '
        Me.TxtNewSetting.Location = New System.Drawing.Point(235, 80)
        Me.TxtNewSetting.Name = "TxtNewSetting"
        Me.TxtNewSetting.Size = New System.Drawing.Size(305, 20)
        Me.TxtNewSetting.TabIndex = 2
        Me.TxtNewSetting.Text = ""
        '
        'ButCancel
        '
        Me.ButCancel.Location = New System.Drawing.Point(495, 120)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.TabIndex = 3
        Me.ButCancel.Text = "&Cancel"
        '
        'ButSave
        '
        Me.ButSave.Location = New System.Drawing.Point(420, 120)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.TabIndex = 3
        Me.ButSave.Text = "&Save"
        '
        'ButBrowse
        '
        Me.ButBrowse.Location = New System.Drawing.Point(545, 80)
        Me.ButBrowse.Name = "ButBrowse"
        Me.ButBrowse.Size = New System.Drawing.Size(25, 23)
        Me.ButBrowse.TabIndex = 3
        Me.ButBrowse.Text = "..."
        Me.ButBrowse.Visible = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'FrmUC_Main_PropertyUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(579, 150)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButCancel, Me.TxtOriSetting, Me.LblOriSetting, Me.Label1, Me.Label2, Me.LblNewSetting, Me.TxtNewSetting, Me.ButSave, Me.ButBrowse})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmUC_Main_PropertyUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Project Setting"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
