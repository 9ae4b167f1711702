<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewTableClassWizard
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LL_DefineNs As System.Windows.Forms.LinkLabel
    Friend WithEvents LL_ClsContent As System.Windows.Forms.LinkLabel
    Friend WithEvents LL_OI As System.Windows.Forms.LinkLabel
    Friend WithEvents LL_GC As System.Windows.Forms.LinkLabel
    Friend WithEvents LL_ClassName As System.Windows.Forms.LinkLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LL_DefineNs = New System.Windows.Forms.LinkLabel()
        Me.LL_ClsContent = New System.Windows.Forms.LinkLabel()
        Me.LL_OI = New System.Windows.Forms.LinkLabel()
        Me.LL_GC = New System.Windows.Forms.LinkLabel()
        Me.LL_ClassName = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(697, 60)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Create New Obbligato Table Classes"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(180, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(535, 380)
        Me.Panel1.TabIndex = 1
        '
        'LL_DefineNs
        '
        Me.LL_DefineNs.BackColor = System.Drawing.SystemColors.Control
        Me.LL_DefineNs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_DefineNs.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_DefineNs.LinkColor = System.Drawing.Color.Black
        Me.LL_DefineNs.Location = New System.Drawing.Point(0, 125)
        Me.LL_DefineNs.Name = "LL_DefineNs"
        Me.LL_DefineNs.Size = New System.Drawing.Size(180, 30)
        Me.LL_DefineNs.TabIndex = 2
        Me.LL_DefineNs.TabStop = True
        Me.LL_DefineNs.Text = "Define Namespace of Obbligato"
        Me.LL_DefineNs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_ClsContent
        '
        Me.LL_ClsContent.BackColor = System.Drawing.Color.Violet
        Me.LL_ClsContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_ClsContent.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_ClsContent.LinkColor = System.Drawing.Color.Black
        Me.LL_ClsContent.Location = New System.Drawing.Point(0, 225)
        Me.LL_ClsContent.Name = "LL_ClsContent"
        Me.LL_ClsContent.Size = New System.Drawing.Size(180, 30)
        Me.LL_ClsContent.TabIndex = 2
        Me.LL_ClsContent.TabStop = True
        Me.LL_ClsContent.Text = "Define Nested Class Content"
        Me.LL_ClsContent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_OI
        '
        Me.LL_OI.BackColor = System.Drawing.Color.Violet
        Me.LL_OI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_OI.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_OI.LinkColor = System.Drawing.Color.Black
        Me.LL_OI.Location = New System.Drawing.Point(0, 275)
        Me.LL_OI.Name = "LL_OI"
        Me.LL_OI.Size = New System.Drawing.Size(180, 30)
        Me.LL_OI.TabIndex = 2
        Me.LL_OI.TabStop = True
        Me.LL_OI.Text = "Define Operation Interface for Data Object Operation"
        Me.LL_OI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_GC
        '
        Me.LL_GC.BackColor = System.Drawing.Color.Violet
        Me.LL_GC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_GC.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_GC.LinkColor = System.Drawing.Color.Black
        Me.LL_GC.Location = New System.Drawing.Point(0, 325)
        Me.LL_GC.Name = "LL_GC"
        Me.LL_GC.Size = New System.Drawing.Size(180, 30)
        Me.LL_GC.TabIndex = 2
        Me.LL_GC.TabStop = True
        Me.LL_GC.Text = "Generate Class Code"
        Me.LL_GC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_ClassName
        '
        Me.LL_ClassName.BackColor = System.Drawing.Color.Violet
        Me.LL_ClassName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_ClassName.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_ClassName.LinkColor = System.Drawing.Color.Black
        Me.LL_ClassName.Location = New System.Drawing.Point(0, 175)
        Me.LL_ClassName.Name = "LL_ClassName"
        Me.LL_ClassName.Size = New System.Drawing.Size(180, 30)
        Me.LL_ClassName.TabIndex = 2
        Me.LL_ClassName.TabStop = True
        Me.LL_ClassName.Text = "Define Class Name"
        Me.LL_ClassName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmNewTableClassWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(697, 418)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LL_DefineNs, Me.Panel1, Me.Label1, Me.LL_ClsContent, Me.LL_OI, Me.LL_GC, Me.LL_ClassName})
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewTableClassWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Table Class Wizard"
        Me.ResumeLayout(False)

    End Sub

End Class
