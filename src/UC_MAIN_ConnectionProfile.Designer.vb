Partial Class UC_MAIN_ConnectionProfile
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents chkSavePwd As System.Windows.Forms.CheckBox
    Friend WithEvents ButTestConnection As System.Windows.Forms.Button
    Friend WithEvents rbNT As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbSQL As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtUserId As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButUpdate As System.Windows.Forms.Button
    Friend WithEvents lstDatabase As System.Windows.Forms.ListBox
    Friend WithEvents ButRefreshDatabase As System.Windows.Forms.Button
    Friend WithEvents TxtConnStr As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkSavePwd = New System.Windows.Forms.CheckBox()
        Me.ButTestConnection = New System.Windows.Forms.Button()
        Me.rbNT = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtServerName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbSQL = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtUserId = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButUpdate = New System.Windows.Forms.Button()
        Me.lstDatabase = New System.Windows.Forms.ListBox()
        Me.ButRefreshDatabase = New System.Windows.Forms.Button()
        Me.TxtConnStr = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'chkSavePwd
        '
        Me.chkSavePwd.Checked = True
        Me.chkSavePwd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSavePwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSavePwd.Location = New System.Drawing.Point(40, 135)
        Me.chkSavePwd.Name = "chkSavePwd"
        Me.chkSavePwd.Size = New System.Drawing.Size(180, 15)
        Me.chkSavePwd.TabIndex = 20
        Me.chkSavePwd.Text = "Allow Save Password"
        '
        'ButTestConnection
        '
        Me.ButTestConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTestConnection.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ButTestConnection.Location = New System.Drawing.Point(45, 295)
        Me.ButTestConnection.Name = "ButTestConnection"
        Me.ButTestConnection.Size = New System.Drawing.Size(180, 25)
        Me.ButTestConnection.TabIndex = 23
        Me.ButTestConnection.Text = "&Test Connection"
        '
        'rbNT
        '
        Me.rbNT.Checked = True
        Me.rbNT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNT.Location = New System.Drawing.Point(20, 55)
        Me.rbNT.Name = "rbNT"
        Me.rbNT.Size = New System.Drawing.Size(200, 15)
        Me.rbNT.TabIndex = 16
        Me.rbNT.TabStop = True
        Me.rbNT.Text = "Windows NT Integrated Security."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label2.Location = New System.Drawing.Point(5, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "SQL Security Account"
        '
        'TxtServerName
        '
        Me.TxtServerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtServerName.Location = New System.Drawing.Point(80, 5)
        Me.TxtServerName.Name = "TxtServerName"
        Me.TxtServerName.Size = New System.Drawing.Size(150, 20)
        Me.TxtServerName.TabIndex = 15
        Me.TxtServerName.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label1.Location = New System.Drawing.Point(5, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Server Name:"
        '
        'rbSQL
        '
        Me.rbSQL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSQL.Location = New System.Drawing.Point(20, 70)
        Me.rbSQL.Name = "rbSQL"
        Me.rbSQL.Size = New System.Drawing.Size(275, 20)
        Me.rbSQL.TabIndex = 17
        Me.rbSQL.Text = "Use a specific account provided by SQL Server."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(40, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "User Id:"
        '
        'TxtUserId
        '
        Me.TxtUserId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUserId.Location = New System.Drawing.Point(100, 90)
        Me.TxtUserId.Name = "TxtUserId"
        Me.TxtUserId.Size = New System.Drawing.Size(130, 20)
        Me.TxtUserId.TabIndex = 18
        Me.TxtUserId.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(40, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Password:"
        '
        'TxtPassword
        '
        Me.TxtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPassword.Location = New System.Drawing.Point(100, 110)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.Size = New System.Drawing.Size(130, 20)
        Me.TxtPassword.TabIndex = 19
        Me.TxtPassword.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label5.Location = New System.Drawing.Point(5, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Select Database "
        '
        'ButUpdate
        '
        Me.ButUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButUpdate.ForeColor = System.Drawing.Color.Black
        Me.ButUpdate.Location = New System.Drawing.Point(45, 320)
        Me.ButUpdate.Name = "ButUpdate"
        Me.ButUpdate.Size = New System.Drawing.Size(180, 35)
        Me.ButUpdate.TabIndex = 23
        Me.ButUpdate.Text = "&Update Project And Reload SQL Server Object Viewer"
        '
        'lstDatabase
        '
        Me.lstDatabase.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDatabase.ItemHeight = 16
        Me.lstDatabase.Location = New System.Drawing.Point(45, 175)
        Me.lstDatabase.Name = "lstDatabase"
        Me.lstDatabase.Size = New System.Drawing.Size(180, 116)
        Me.lstDatabase.TabIndex = 28
        '
        'ButRefreshDatabase
        '
        Me.ButRefreshDatabase.Location = New System.Drawing.Point(45, 355)
        Me.ButRefreshDatabase.Name = "ButRefreshDatabase"
        Me.ButRefreshDatabase.Size = New System.Drawing.Size(180, 30)
        Me.ButRefreshDatabase.TabIndex = 29
        Me.ButRefreshDatabase.Text = "&Refresh Database"
        '
        'TxtConnStr
        '
        Me.TxtConnStr.Location = New System.Drawing.Point(45, 385)
        Me.TxtConnStr.Multiline = True
        Me.TxtConnStr.Name = "TxtConnStr"
        Me.TxtConnStr.Size = New System.Drawing.Size(180, 65)
        Me.TxtConnStr.TabIndex = 30
        Me.TxtConnStr.Text = "TextBox1"
        '
        'UC_MAIN_ConnectionProfile
        '
        Me.Controls.Add(Me.TxtConnStr)
        Me.Controls.Add(Me.ButRefreshDatabase)
        Me.Controls.Add(Me.lstDatabase)
        Me.Controls.Add(Me.chkSavePwd)
        Me.Controls.Add(Me.ButTestConnection)
        Me.Controls.Add(Me.rbNT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtServerName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbSQL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtUserId)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtPassword)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButUpdate)
        Me.Enabled = False
        Me.Name = "UC_MAIN_ConnectionProfile"
        Me.Size = New System.Drawing.Size(270, 490)
        Me.ResumeLayout(False)

    End Sub

End Class
