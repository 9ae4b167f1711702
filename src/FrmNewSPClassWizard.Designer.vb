<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewSPClassWizard
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents LL_DefineNs As LinkLabel
    Friend WithEvents LL_ClassName As LinkLabel
    Friend WithEvents LL_Parameter As LinkLabel
    Friend WithEvents LL_GC As LinkLabel
    Friend WithEvents LL_ReturnType As LinkLabel

    'Windows Form 設計工具需要此項目。
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用兩個設計工具來修改它。
    '請勿使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LL_DefineNs = New System.Windows.Forms.LinkLabel()
        Me.LL_ClassName = New System.Windows.Forms.LinkLabel()
        Me.LL_Parameter = New System.Windows.Forms.LinkLabel()
        Me.LL_ReturnType = New System.Windows.Forms.LinkLabel()
        Me.LL_GC = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(180, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 360)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(697, 60)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Create New Stored Procedure Table Classes"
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
        Me.LL_DefineNs.TabIndex = 4
        Me.LL_DefineNs.TabStop = True
        Me.LL_DefineNs.Text = "Define Namespace of Obbligato"
        Me.LL_DefineNs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_ClassName
        '
        Me.LL_ClassName.BackColor = System.Drawing.Color.CadetBlue
        Me.LL_ClassName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_ClassName.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_ClassName.LinkColor = System.Drawing.Color.Black
        Me.LL_ClassName.Location = New System.Drawing.Point(0, 175)
        Me.LL_ClassName.Name = "LL_ClassName"
        Me.LL_ClassName.Size = New System.Drawing.Size(180, 30)
        Me.LL_ClassName.TabIndex = 5
        Me.LL_ClassName.TabStop = True
        Me.LL_ClassName.Text = "Define Class Name"
        Me.LL_ClassName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_Parameter
        '
        Me.LL_Parameter.BackColor = System.Drawing.Color.CadetBlue
        Me.LL_Parameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_Parameter.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_Parameter.LinkColor = System.Drawing.Color.Black
        Me.LL_Parameter.Location = New System.Drawing.Point(0, 225)
        Me.LL_Parameter.Name = "LL_Parameter"
        Me.LL_Parameter.Size = New System.Drawing.Size(180, 30)
        Me.LL_Parameter.TabIndex = 5
        Me.LL_Parameter.TabStop = True
        Me.LL_Parameter.Text = "Define Stored Procedure Parameter"
        Me.LL_Parameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_ReturnType
        '
        Me.LL_ReturnType.BackColor = System.Drawing.Color.CadetBlue
        Me.LL_ReturnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_ReturnType.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_ReturnType.LinkColor = System.Drawing.Color.Black
        Me.LL_ReturnType.Location = New System.Drawing.Point(0, 275)
        Me.LL_ReturnType.Name = "LL_ReturnType"
        Me.LL_ReturnType.Size = New System.Drawing.Size(180, 30)
        Me.LL_ReturnType.TabIndex = 6
        Me.LL_ReturnType.TabStop = True
        Me.LL_ReturnType.Text = "Define Stored Procedure Return Type"
        Me.LL_ReturnType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LL_GC
        '
        Me.LL_GC.BackColor = System.Drawing.Color.CadetBlue
        Me.LL_GC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_GC.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LL_GC.LinkColor = System.Drawing.Color.Black
        Me.LL_GC.Location = New System.Drawing.Point(0, 325)
        Me.LL_GC.Name = "LL_GC"
        Me.LL_GC.Size = New System.Drawing.Size(180, 30)
        Me.LL_GC.TabIndex = 7
        Me.LL_GC.TabStop = True
        Me.LL_GC.Text = "Generate Class Code"
        Me.LL_GC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmNewSPClassWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(697, 418)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LL_GC, Me.LL_ReturnType, Me.LL_ClassName, Me.LL_DefineNs, Me.Label1, Me.Panel1, Me.LL_Parameter})
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewSPClassWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Stored Procedure Class Wizard"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
