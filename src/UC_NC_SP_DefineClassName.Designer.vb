<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NC_SP_DefineClassName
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

    Friend WithEvents TxtSample As System.Windows.Forms.TextBox
    Friend WithEvents TxtClassName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSpName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtSample = New System.Windows.Forms.TextBox()
        Me.TxtClassName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSpName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TxtSample
        '
        Me.TxtSample.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSample.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtSample.Location = New System.Drawing.Point(5, 150)
        Me.TxtSample.Multiline = True
        Me.TxtSample.Name = "TxtSample"
        Me.TxtSample.ReadOnly = True
        Me.TxtSample.Size = New System.Drawing.Size(500, 165)
        Me.TxtSample.TabIndex = 10
        Me.TxtSample.Text = "TextBox1"
        '
        'TxtClassName
        '
        Me.TxtClassName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClassName.Location = New System.Drawing.Point(5, 80)
        Me.TxtClassName.Name = "TxtClassName"
        Me.TxtClassName.Size = New System.Drawing.Size(485, 26)
        Me.TxtClassName.TabIndex = 9
        Me.TxtClassName.Text = "Sp_Sp"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label1.Location = New System.Drawing.Point(5, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(490, 30)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Enter The Class Name"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(490, 30)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "The Sample Result Of Code"
        '
        'TxtSpName
        '
        Me.TxtSpName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSpName.Location = New System.Drawing.Point(5, 30)
        Me.TxtSpName.Name = "TxtSpName"
        Me.TxtSpName.Size = New System.Drawing.Size(485, 26)
        Me.TxtSpName.TabIndex = 9
        Me.TxtSpName.Text = "Sp"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Label3.Location = New System.Drawing.Point(5, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(490, 30)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Enter The Stored Procedure Name"
        '
        'UC_NC_SP_DefineClassName
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TxtSample, Me.TxtClassName, Me.Label1, Me.Label2, Me.TxtSpName, Me.Label3})
        Me.Name = "UC_NC_SP_DefineClassName"
        Me.Size = New System.Drawing.Size(510, 330)
        Me.ResumeLayout(False)

    End Sub

End Class
