<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UC_MAIN_Operation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents ButSaveProject As System.Windows.Forms.Button
    Friend WithEvents ButBuild As System.Windows.Forms.Button
    Friend WithEvents ButGenerateDocument As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ButSaveProject = New System.Windows.Forms.Button()
        Me.ButBuild = New System.Windows.Forms.Button()
        Me.ButGenerateDocument = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButSaveProject
        '
        Me.ButSaveProject.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButSaveProject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSaveProject.Name = "ButSaveProject"
        Me.ButSaveProject.Size = New System.Drawing.Size(225, 25)
        Me.ButSaveProject.TabIndex = 0
        Me.ButSaveProject.Text = "&Save Project"
        '
        'ButBuild
        '
        Me.ButBuild.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButBuild.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBuild.Location = New System.Drawing.Point(0, 25)
        Me.ButBuild.Name = "ButBuild"
        Me.ButBuild.Size = New System.Drawing.Size(225, 25)
        Me.ButBuild.TabIndex = 1
        Me.ButBuild.Text = "&Build Project"
        '
        'ButGenerateDocument
        '
        Me.ButGenerateDocument.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButGenerateDocument.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButGenerateDocument.Location = New System.Drawing.Point(0, 50)
        Me.ButGenerateDocument.Name = "ButGenerateDocument"
        Me.ButGenerateDocument.Size = New System.Drawing.Size(225, 25)
        Me.ButGenerateDocument.TabIndex = 2
        Me.ButGenerateDocument.Text = "&Generate Document"
        '
        'UC_MAIN_Operation
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButGenerateDocument, Me.ButBuild, Me.ButSaveProject})
        Me.Enabled = False
        Me.Name = "UC_MAIN_Operation"
        Me.Size = New System.Drawing.Size(225, 350)
        Me.ResumeLayout(False)

    End Sub
End Class
