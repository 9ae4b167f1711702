<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUC_Main_PropertyUpdateForTBSPPrefix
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
    Friend WithEvents ChkOriPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents TxtOriSetting As System.Windows.Forms.TextBox
    Friend WithEvents LblNewSetting As System.Windows.Forms.Label
    Friend WithEvents ChkNewPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents TxtNewSetting As System.Windows.Forms.TextBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblOriSetting = New System.Windows.Forms.Label()
        Me.ChkOriPrefix = New System.Windows.Forms.CheckBox()
        Me.TxtOriSetting = New System.Windows.Forms.TextBox()
        Me.LblNewSetting = New System.Windows.Forms.Label()
        Me.ChkNewPrefix = New System.Windows.Forms.CheckBox()
        Me.TxtNewSetting = New System.Windows.Forms.TextBox()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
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
        Me.LblOriSetting.Size = New System.Drawing.Size(150, 20)
        Me.LblOriSetting.TabIndex = 1
        '
        'ChkOriPrefix
        '
        Me.ChkOriPrefix.Enabled = False
        Me.ChkOriPrefix.Location = New System.Drawing.Point(170, 25)
        Me.ChkOriPrefix.Name = "ChkOriPrefix"
        Me.ChkOriPrefix.Size = New System.Drawing.Size(90, 20)
        Me.ChkOriPrefix.TabIndex = 2
        Me.ChkOriPrefix.Text = "Add Prefix"
        '
        'TxtOriSetting
        '
        Me.TxtOriSetting.Location = New System.Drawing.Point(265, 25)
        Me.TxtOriSetting.Name = "TxtOriSetting"
        Me.TxtOriSetting.ReadOnly = True
        Me.TxtOriSetting.Size = New System.Drawing.Size(200, 20)
        Me.TxtOriSetting.TabIndex = 3
        '
        'LblNewSetting
        '
        Me.LblNewSetting.Location = New System.Drawing.Point(20, 85)
        Me.LblNewSetting.Name = "LblNewSetting"
        Me.LblNewSetting.Size = New System.Drawing.Size(150, 20)
        Me.LblNewSetting.TabIndex = 4
        '
        'ChkNewPrefix
        '
        Me.ChkNewPrefix.Location = New System.Drawing.Point(170, 80)
        Me.ChkNewPrefix.Name = "ChkNewPrefix"
        Me.ChkNewPrefix.Size = New System.Drawing.Size(90, 20)
        Me.ChkNewPrefix.TabIndex = 5
        Me.ChkNewPrefix.Text = "Add Prefix"
        '
        'TxtNewSetting
        '
        Me.TxtNewSetting.Location = New System.Drawing.Point(265, 80)
        Me.TxtNewSetting.Name = "TxtNewSetting"
        Me.TxtNewSetting.Size = New System.Drawing.Size(200, 20)
        Me.TxtNewSetting.TabIndex = 6
        '
        'ButCancel
        '
        Me.ButCancel.Location = New System.Drawing.Point(390, 120)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.TabIndex = 8
        Me.ButCancel.Text = "&Cancel"
        '
        'ButSave
        '
        Me.ButSave.Location = New System.Drawing.Point(315, 120)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.TabIndex = 7
        Me.ButSave.Text = "&Save"
        '
        'FrmUC_Main_PropertyUpdateForTBSPPrefix
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(475, 150)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.LblOriSetting, Me.ChkOriPrefix, Me.TxtOriSetting, Me.LblNewSetting, Me.ChkNewPrefix, Me.TxtNewSetting, Me.ButSave, Me.ButCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmUC_Main_PropertyUpdateForTBSPPrefix"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Project Setting"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
