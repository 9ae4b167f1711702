<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NC_DefineNamespace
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNamespace As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSample As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNamespace = New System.Windows.Forms.TextBox()
        Me.TxtSample = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(490, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter The Namespace That All Obbligato Classes Should Imports"
        '
        'TxtNamespace
        '
        Me.TxtNamespace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNamespace.Location = New System.Drawing.Point(5, 35)
        Me.TxtNamespace.Name = "TxtNamespace"
        Me.TxtNamespace.Size = New System.Drawing.Size(485, 26)
        Me.TxtNamespace.TabIndex = 1
        Me.TxtNamespace.Text = "Obbligato"
        '
        'TxtSample
        '
        Me.TxtSample.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSample.Location = New System.Drawing.Point(5, 115)
        Me.TxtSample.Multiline = True
        Me.TxtSample.Name = "TxtSample"
        Me.TxtSample.ReadOnly = True
        Me.TxtSample.Size = New System.Drawing.Size(500, 200)
        Me.TxtSample.TabIndex = 2
        Me.TxtSample.Text = "TextBox1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(490, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "The Sample Result Of Code"
        '
        'UC_NC_DefineNamespace
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TxtSample, Me.TxtNamespace, Me.Label1, Me.Label2})
        Me.Name = "UC_NC_DefineNamespace"
        Me.Size = New System.Drawing.Size(515, 325)
        Me.ResumeLayout(False)

    End Sub

End Class
