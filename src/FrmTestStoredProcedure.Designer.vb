Option Strict On 
Option Explicit On 

Partial Class FrmTestStoredProcedure
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents lblSpName As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSpName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSpInfo As System.Windows.Forms.TextBox
    Friend WithEvents ButExecute As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButClose = New System.Windows.Forms.Button
        Me.ButExecute = New System.Windows.Forms.Button
        Me.TxtSpInfo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtSpName = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblSpName = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 425)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(622, 3)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Splitter2, Me.Panel3, Me.Panel2})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(622, 200)
        Me.Panel1.TabIndex = 2
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(255, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 200)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButClose, Me.ButExecute, Me.TxtSpInfo, Me.Label1, Me.TxtSpName, Me.TextBox1, Me.lblSpName})
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(255, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(367, 200)
        Me.Panel3.TabIndex = 2
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.BurlyWood
        Me.ButClose.Location = New System.Drawing.Point(280, 115)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.TabIndex = 8
        Me.ButClose.Text = "&Close"
        '
        'ButExecute
        '
        Me.ButExecute.BackColor = System.Drawing.Color.BurlyWood
        Me.ButExecute.Location = New System.Drawing.Point(205, 115)
        Me.ButExecute.Name = "ButExecute"
        Me.ButExecute.TabIndex = 7
        Me.ButExecute.Text = "&Execute"
        '
        'TxtSpInfo
        '
        Me.TxtSpInfo.Location = New System.Drawing.Point(5, 70)
        Me.TxtSpInfo.Multiline = True
        Me.TxtSpInfo.Name = "TxtSpInfo"
        Me.TxtSpInfo.Size = New System.Drawing.Size(350, 40)
        Me.TxtSpInfo.TabIndex = 6
        Me.TxtSpInfo.Text = "Information"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Stored Procedure Description:"
        '
        'TxtSpName
        '
        Me.TxtSpName.Location = New System.Drawing.Point(5, 25)
        Me.TxtSpName.Name = "TxtSpName"
        Me.TxtSpName.Size = New System.Drawing.Size(350, 20)
        Me.TxtSpName.TabIndex = 4
        Me.TxtSpName.Text = "Information"
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBox1.Location = New System.Drawing.Point(0, 145)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(367, 55)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "Execute Information:"
        '
        'lblSpName
        '
        Me.lblSpName.AutoSize = True
        Me.lblSpName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpName.Location = New System.Drawing.Point(5, 5)
        Me.lblSpName.Name = "lblSpName"
        Me.lblSpName.Size = New System.Drawing.Size(171, 16)
        Me.lblSpName.TabIndex = 0
        Me.lblSpName.Text = "Stored Procedure Name:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(255, 200)
        Me.Panel2.TabIndex = 0
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(0, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(622, 225)
        Me.DataGrid1.TabIndex = 3
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "data source=.;initial catalog=Obbligato;integrated security=SSPI;persist security" & _
        " info=False;workstation id=devbox.example;packet size=4096"
        '
        'FrmTestStoredProcedure
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(622, 428)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGrid1, Me.Panel1, Me.Splitter1})
        Me.Name = "FrmTestStoredProcedure"
        Me.Text = "Obbligato Stored-Procedure Testing Panel."
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
