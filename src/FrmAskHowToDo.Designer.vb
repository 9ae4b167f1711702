<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAskHowToDo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents ButYes As System.Windows.Forms.Button
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButYesToAll As System.Windows.Forms.Button
    Friend WithEvents ButNoToAll As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblMessage = New System.Windows.Forms.Label()
        Me.ButYes = New System.Windows.Forms.Button()
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButYesToAll = New System.Windows.Forms.Button()
        Me.ButNoToAll = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblMessage
        '
        Me.LblMessage.Location = New System.Drawing.Point(10, 10)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(380, 40)
        Me.LblMessage.TabIndex = 0
        '
        'ButYes
        '
        Me.ButYes.Location = New System.Drawing.Point(10, 60)
        Me.ButYes.Name = "ButYes"
        Me.ButYes.Size = New System.Drawing.Size(90, 23)
        Me.ButYes.TabIndex = 1
        Me.ButYes.Text = "&Yes"
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(105, 60)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(90, 23)
        Me.ButNo.TabIndex = 2
        Me.ButNo.Text = "&No"
        '
        'ButYesToAll
        '
        Me.ButYesToAll.Location = New System.Drawing.Point(200, 60)
        Me.ButYesToAll.Name = "ButYesToAll"
        Me.ButYesToAll.Size = New System.Drawing.Size(90, 23)
        Me.ButYesToAll.TabIndex = 3
        Me.ButYesToAll.Text = "Yes to &all"
        '
        'ButNoToAll
        '
        Me.ButNoToAll.Location = New System.Drawing.Point(295, 60)
        Me.ButNoToAll.Name = "ButNoToAll"
        Me.ButNoToAll.Size = New System.Drawing.Size(90, 23)
        Me.ButNoToAll.TabIndex = 4
        Me.ButNoToAll.Text = "N&o to all"
        '
        'FrmAskHowToDo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 95)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblMessage, Me.ButYes, Me.ButNo, Me.ButYesToAll, Me.ButNoToAll})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmAskHowToDo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Class File"
        Me.ResumeLayout(False)

    End Sub

End Class
