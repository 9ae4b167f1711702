<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewWELDETOProject
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ButClose As Button
    Friend WithEvents ButNext As Button
    Friend WithEvents ButPrevious As Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ButNext = New System.Windows.Forms.Button()
        Me.ButPrevious = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(657, 398)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Controls.Add(Me.ButClose)
        Me.Panel2.Controls.Add(Me.ButNext)
        Me.Panel2.Controls.Add(Me.ButPrevious)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 331)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(657, 52)
        Me.Panel2.TabIndex = 2
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.SystemColors.Control
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClose.Location = New System.Drawing.Point(10, 17)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(75, 27)
        Me.ButClose.TabIndex = 0
        Me.ButClose.Text = "&Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'ButNext
        '
        Me.ButNext.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ButNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButNext.Location = New System.Drawing.Point(575, 17)
        Me.ButNext.Name = "ButNext"
        Me.ButNext.Size = New System.Drawing.Size(75, 27)
        Me.ButNext.TabIndex = 0
        Me.ButNext.Text = "&Next"
        Me.ButNext.UseVisualStyleBackColor = False
        '
        'ButPrevious
        '
        Me.ButPrevious.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ButPrevious.Enabled = False
        Me.ButPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrevious.Location = New System.Drawing.Point(500, 17)
        Me.ButPrevious.Name = "ButPrevious"
        Me.ButPrevious.Size = New System.Drawing.Size(75, 27)
        Me.ButPrevious.TabIndex = 0
        Me.ButPrevious.Text = "&Previous"
        Me.ButPrevious.UseVisualStyleBackColor = False
        '
        'FrmNewWELDETOProject
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(657, 383)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmNewWELDETOProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Project Profile"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
