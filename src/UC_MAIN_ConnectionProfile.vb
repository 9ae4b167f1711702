' A user control that edits a project's SQL Server connection settings and applies them only after
' a test connection succeeds. SetWELDETOProject stores the project and main form, copies the
' project's saved profile into the fields, lists the server's databases and selects the saved
' catalog. The refresh, test and update handlers each copy the current fields into the shared
' working profile, build a connection string from it and open a connection. SetWELDETOProject has
' to run before Update is clicked, because Update writes to the stored project and main form.
' Switching between Windows and SQL authentication empties the database list.
#Region "Imports"

Imports System.Data.Sql
Imports System.Data.SqlClient

#End Region

Public Class UC_MAIN_ConnectionProfile

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Working profile that the handlers refill from the fields before each connection attempt.
    ''' Update hands this object to the project and then replaces it.
    ''' </summary>
    Dim ConnectionProfile As New WELDETOConnectionProfile
    ''' <summary>
    ''' Project whose profile Update replaces. It is set only by SetWELDETOProject.
    ''' </summary>
    Dim oProject As WELDETOProject
    ''' <summary>
    ''' Main form that is marked as modified and told to reload stored procedures after a successful
    ''' update.
    ''' </summary>
    Dim frmParent As FrmMain


    ''' <summary>
    ''' Leaves the control disabled until SetWELDETOProject is called again.
    ''' </summary>
    Sub CloseWELDETOProject()
        Me.Enabled = False
        TxtServerName.Text = ""
        TxtUserId.Text = ""
        TxtPassword.Text = ""
        rbNT.Checked = True

        Me.lstDatabase.Items.Clear()

    End Sub

    ''' <summary>
    ''' Setting a radio button fires its CheckedChanged handler, which clears the list. GetDatabase
    ''' therefore has to run after the fields are filled so that the list is rebuilt before the
    ''' saved catalog is searched for.
    ''' </summary>
    Sub SetWELDETOProject(ByVal o As WELDETOProject, ByVal f As FrmMain)
        Dim DB As String
        Dim I As Integer = -1
        frmParent = f
        oProject = o
        TxtServerName.Text = o.ConnectionProfile.DataSource
        If o.ConnectionProfile.IntegratedSecurity Then
            rbNT.Checked = True
            TxtUserId.Text = ""
            TxtPassword.Text = ""
        Else
            rbSQL.Checked = True
            TxtUserId.Text = o.ConnectionProfile.UserId
            TxtPassword.Text = o.ConnectionProfile.Password

        End If

        GetDatabase()

        ' GetDatabase reads the catalog from the list it has just cleared, so its own selection
        ' step finds nothing here. This loop selects the catalog saved in the project. The match
        ' is exact and case-sensitive, and if no entry matches, nothing is selected.
        For Each DB In lstDatabase.Items
            I = I + 1
            If DB.Equals(o.ConnectionProfile.InitialCatalog) Then
                lstDatabase.SelectedIndex = I
                Exit For
            End If

        Next

        Me.Enabled = True


    End Sub

    ''' <summary>
    ''' Both radio handlers run the same logic based on rbNT. The user ID and password boxes are
    ''' enabled only for SQL authentication. The list is cleared because it was filled using the
    ''' previous credentials.
    ''' </summary>
    Private Sub rbNT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNT.CheckedChanged
        lstDatabase.Items.Clear()
        If rbNT.Checked Then
            TxtUserId.Enabled = False
            TxtPassword.Enabled = False
        Else
            TxtUserId.Enabled = True
            TxtPassword.Enabled = True
        End If

    End Sub

    Private Sub rbSQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSQL.CheckedChanged

        lstDatabase.Items.Clear()
        If rbNT.Checked Then
            TxtUserId.Enabled = False
            TxtPassword.Enabled = False
        Else
            TxtUserId.Enabled = True
            TxtPassword.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Fills the list with every database name the server reports, using the credentials currently
    ''' in the fields. The connection string is also shown in TxtConnStr.
    ''' </summary>
    Private Sub GetDatabase()

        If TxtServerName.Text = "" Then
            ExclMsg("Server can not be empty!")
            TxtServerName.Focus()
            lstDatabase.Items.Clear()
            Exit Sub
        End If

        Dim Strcn As SqlConnection
        Dim CMD As SqlCommand
        Dim DTRD As SqlDataReader
        Dim I As Integer
        ConnectionProfile.DataSource = TxtServerName.Text
        ConnectionProfile.IntegratedSecurity = rbNT.Checked
        ConnectionProfile.PersistSecurityInfo = chkSavePwd.Checked
        ConnectionProfile.UserId = TxtUserId.Text
        ConnectionProfile.Password = TxtPassword.Text
        ConnectionProfile.WorkstationId = System.Windows.Forms.SystemInformation.ComputerName
        ' The catalog is taken from the current list selection, so it is kept when the list is
        ' refreshed for the same server.
        ConnectionProfile.InitialCatalog = lstDatabase.Text
        TxtConnStr.Text = ConnectionProfile.GetConnectionString()

        Strcn = New SqlConnection(ConnectionProfile.GetConnectionString)

        CMD = New SqlCommand
        Try
            CMD.CommandText = "select [name] from master.dbo.sysdatabases"
            CMD.Connection = Strcn
            CMD.CommandType = CommandType.Text

            Strcn.Open()
            Me.Enabled = False
            ' CloseConnection makes DTRD.Close also close Strcn.
            DTRD = CMD.ExecuteReader(CommandBehavior.CloseConnection)
            lstDatabase.Items.Clear()

            While DTRD.Read()
                lstDatabase.Items.Add(DTRD.Item(0))

            End While
            DTRD.Close()
            Me.Enabled = True
            I = lstDatabase.Items.IndexOf(ConnectionProfile.InitialCatalog)
            If I >= 0 And I < lstDatabase.Items.Count Then
                lstDatabase.SetSelected(I, True)
            End If
        Catch EX As SqlException
            ErrMsg(EX.Message)
            lstDatabase.Items.Clear()
            Me.Enabled = True

        End Try

    End Sub


    ''' <summary>
    ''' Only opens and closes a connection. The project's profile is not changed.
    ''' </summary>
    Private Sub ButTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTestConnection.Click

        If TxtServerName.Text = "" Then
            ExclMsg("Server can not be empty!")
            TxtServerName.Focus()
            lstDatabase.Items.Clear()
            Exit Sub
        End If

        Dim Strcn As SqlConnection
        Me.Enabled = False

        ConnectionProfile.DataSource = TxtServerName.Text
        ConnectionProfile.IntegratedSecurity = rbNT.Checked
        ConnectionProfile.PersistSecurityInfo = chkSavePwd.Checked
        ConnectionProfile.UserId = TxtUserId.Text
        ConnectionProfile.Password = TxtPassword.Text
        ConnectionProfile.WorkstationId = System.Windows.Forms.SystemInformation.ComputerName
        ConnectionProfile.InitialCatalog = lstDatabase.Text

        Strcn = New SqlConnection(ConnectionProfile.GetConnectionString)
        Try
            Strcn.Open()
            Strcn.Close()
            Me.Enabled = True
            InfoMsg("Connection is success.")
        Catch Ex As SqlException
            lstDatabase.Items.Clear()
            Me.Enabled = True
            ErrMsg(Ex.Message)
        End Try

    End Sub

    Private Sub cboDatabase_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Refills the list the same way the refresh button does.
    ''' </summary>
    Private Sub cboDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetDatabase()
    End Sub

    Private Sub ButUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUpdate.Click
        If TxtServerName.Text = "" Then
            ExclMsg("Server can not be empty!")
            TxtServerName.Focus()
            lstDatabase.Items.Clear()
            Exit Sub
        End If
        Me.Enabled = False
        Dim DB As String
        Dim I As Integer
        Dim Strcn As SqlConnection
        ConnectionProfile.DataSource = TxtServerName.Text
        ConnectionProfile.IntegratedSecurity = rbNT.Checked
        ConnectionProfile.PersistSecurityInfo = chkSavePwd.Checked
        ConnectionProfile.UserId = TxtUserId.Text
        ConnectionProfile.Password = TxtPassword.Text
        ConnectionProfile.WorkstationId = System.Windows.Forms.SystemInformation.ComputerName
        ConnectionProfile.InitialCatalog = lstDatabase.Text

        ' ConnectionProfile.InitialCatalog has already taken the user's selection, so the list
        ' keeps showing the catalog that gets applied.
        I = -1
        For Each DB In lstDatabase.Items
            I = I + 1
            If DB.Equals(ConnectionProfile.InitialCatalog) Then
                lstDatabase.SelectedIndex = I
                Exit For
            End If

        Next

        ' A trial open checks the settings first. If it fails, the project keeps its old profile.
        Strcn = New SqlConnection(ConnectionProfile.GetConnectionString)
        Try
            Strcn.Open()
            Strcn.Close()
            Me.Enabled = True
            oProject.ConnectionProfile = ConnectionProfile
            ' The project keeps the applied profile; later lists and tests fill a new one.
            ConnectionProfile = New WELDETOConnectionProfile
            ' Marks the project as changed and has the stored procedure view reload using the new
            ' profile.
            frmParent.WELDETOProjectModified = True
            frmParent.UC_MAIN_StoredProecdureView1.GetStoredProcedureFromWELDETOProject()
            InfoMsg("Connection Profile is updated.. ")


        Catch Ex As SqlException
            lstDatabase.Items.Clear()
            Me.Enabled = True
            ErrMsg(Ex.Message)
            ' This follows the SQL error text, telling the user that nothing was applied.
            ExclMsg("The new setting can not be applied! Because of connection failure.")
        End Try
    End Sub

    Private Sub UC_MAIN_ConnectionProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButRefreshDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRefreshDatabase.Click
        GetDatabase()
    End Sub
End Class
