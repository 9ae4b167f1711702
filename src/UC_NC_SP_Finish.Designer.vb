<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NC_SP_Finish
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButGenerateClass As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ButGenerateClass = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButSave
        '
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.ForeColor = System.Drawing.Color.Blue
        Me.ButSave.Location = New System.Drawing.Point(5, 65)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(475, 35)
        Me.ButSave.TabIndex = 19
        Me.ButSave.Text = "Save Obbligato Class Profile"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(510, 55)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Let's Finish it. ... "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'ButGenerateClass
        '
        Me.ButGenerateClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButGenerateClass.ForeColor = System.Drawing.Color.Blue
        Me.ButGenerateClass.Location = New System.Drawing.Point(5, 110)
        Me.ButGenerateClass.Name = "ButGenerateClass"
        Me.ButGenerateClass.Size = New System.Drawing.Size(475, 35)
        Me.ButGenerateClass.TabIndex = 18
        Me.ButGenerateClass.Text = "Generate Class"
        '
        'ButClose
        '
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClose.ForeColor = System.Drawing.Color.Blue
        Me.ButClose.Location = New System.Drawing.Point(5, 155)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(475, 35)
        Me.ButClose.TabIndex = 17
        Me.ButClose.Text = "Close"
        '
        'UC_NC_SP_Finish
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.ButGenerateClass, Me.ButClose, Me.ButSave})
        Me.Name = "UC_NC_SP_Finish"
        Me.Size = New System.Drawing.Size(510, 350)
        Me.ResumeLayout(False)

    End Sub

End Class
