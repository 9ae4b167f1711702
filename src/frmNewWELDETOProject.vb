''' <summary>
''' A three-step wizard that collects project settings, SQL Server connection details and namespace
''' settings on three user controls, showing one at a time in Panel1. SwitchPanel swaps the visible
''' control and sets the button states. Next and Previous work out the current step by checking
''' which control sits at index 0 of Panel1. On Finish, ButNext_Click checks the fields in step
''' order, builds the three profiles into a WELDETOProject, calls Write, closes the form and exposes
''' the saved path through ProjectFileLocation.
''' </summary>
Public Class FrmNewWELDETOProject
    ''' <summary>
    ''' The three step controls are created once with the form and reused, so input typed on one
    ''' step survives moving to another step and back. This is also why the Finish handler can read
    ''' all three steps at once.
    ''' </summary>
    Private NP_Project As New UC_NP_ProjectSetting
    Private NP_SQL As New UC_NP_SQLConnection
    Private NP_Namespace As New UC_NP_Namespace

    ''' <summary>
    ''' Assigned only after a successful Finish. It stays Nothing when the user cancels or Write
    ''' throws.
    ''' </summary>
    Public ProjectFileLocation As String
    ''' <summary>
    ''' Only ButClose sets this; closing the window any other way leaves it False, so a caller that
    ''' needs to tell success from cancel can also check ProjectFileLocation.
    ''' </summary>
    Public UserCancel As Boolean = False
    Private Enum NpPanel
        PROJECT_SETTING
        SQL_CONNECTION
        NAMESPACES
    End Enum

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        UserCancel = True
        Me.Close()
    End Sub

    Private Sub FrmNewWELDETOProject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SwitchPanel(NpPanel.PROJECT_SETTING)
    End Sub

    ''' <summary>
    ''' Clearing Panel1 first keeps exactly one control in it, which the Next and Previous handlers
    ''' rely on when they read Controls(0). The Next button's text also carries state: "&amp;Finish"
    ''' appears only on the namespace step, and ButNext_Click checks that text before building the
    ''' project.
    ''' </summary>
    Private Sub SwitchPanel(ByVal i As NpPanel)
        Panel1.Controls.Clear()
        Select Case i
            Case NpPanel.PROJECT_SETTING
                ButNext.Enabled = True
                ButPrevious.Enabled = False
                ButNext.Text = "&Next"
                Panel1.Controls.Add(NP_Project)
            Case NpPanel.SQL_CONNECTION
                ButNext.Enabled = True
                ButPrevious.Enabled = True
                ButNext.Text = "&Next"
                Panel1.Controls.Add(NP_SQL)
            Case NpPanel.NAMESPACES
                ButNext.Enabled = True
                ButPrevious.Enabled = True
                ButNext.Text = "&Finish"
                Panel1.Controls.Add(NP_Namespace)
        End Select
    End Sub

    ''' <summary>
    ''' The Else branch is reached only while the namespace step is showing, so in practice the
    ''' "&amp;Finish" test inside it always holds.
    ''' </summary>
    Private Sub ButNext_Click(sender As Object, e As EventArgs) Handles ButNext.Click
        If Panel1.Controls(0) Is NP_Project Then
            SwitchPanel(NpPanel.SQL_CONNECTION)
        ElseIf Panel1.Controls(0) Is NP_SQL Then
            SwitchPanel(NpPanel.NAMESPACES)
        Else
            If ButNext.Text.Equals("&Finish") Then

                Dim Project As New WELDETOProject
                Dim ProjectInfo As New WELDETOProjectInfo
                Dim ConnectionInfo As WELDETOConnectionProfile
                Dim NamespaceProfile As WELDETONamespaceProfile

                'Build project info
                If NP_Project.TxtProjectName.Text = "" Then
                    ExclMsg("The project name can not be empty!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtProjectName.Focus()
                    Exit Sub
                Else
                    ProjectInfo.ProjectName = NP_Project.TxtProjectName.Text
                End If

                If NP_Project.TxtProjectLocation.Text = "" Then
                    ExclMsg("The project location can not be empty!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtProjectLocation.Focus()
                    Exit Sub
                Else
                    ProjectInfo.ProjectFileLocation = NP_Project.TxtProjectLocation.Text
                End If

                If NP_Project.TxtDllLocation.Text = "" Then
                    ExclMsg("The Dll output location can not be empty!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtDllLocation.Focus()
                    Exit Sub
                Else
                    ProjectInfo.DllOutputLocation = NP_Project.TxtDllLocation.Text
                End If

                If NP_Project.TxtDOCLocation.Text = "" Then
                    ExclMsg("The document location can not be empty!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtDOCLocation.Focus()
                    Exit Sub
                Else
                    ProjectInfo.DocumentLocation = NP_Project.TxtDOCLocation.Text
                End If

                If NP_Project.TxtVBCLocation.Text = "" Then
                    ExclMsg("The VB.Net compiler location must be assigned, or Obbligato Class Generator can not work!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtVBCLocation.Focus()
                    Exit Sub
                Else
                    ProjectInfo.VBCLocation = NP_Project.TxtVBCLocation.Text
                End If

                If NP_Project.TxtCSCLocation.Text = "" Then
                    ExclMsg("The C# compiler location must be assigned, or Obbligato Class Generator can not work!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtCSCLocation.Focus()
                    Exit Sub
                Else
                    ProjectInfo.CSCLocation = NP_Project.TxtCSCLocation.Text
                End If

                ' Only presence is checked here; the title itself is copied into ProjectInfo
                ' further down with the other assembly fields.
                If NP_Project.TxtAsmTitle.Text = "" Then
                    ExclMsg("You should apply a assembly title to this project!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtAsmTitle.Focus()
                    Exit Sub
                End If

                If NP_Project.TxtAsmVersion.Text = "" Then
                    ExclMsg("You should enter a assembly version to this project!")
                    SwitchPanel(NpPanel.PROJECT_SETTING)
                    NP_Project.TxtAsmVersion.Focus()
                    Exit Sub
                Else
                    Dim VersionDigit() As String = NP_Project.TxtAsmVersion.Text.Split(".".ToCharArray())

                    ' Exactly four non-empty parts are required, so "2.0.1", "2.0.1.3.4" and
                    ' "2..1.3" are all rejected.
                    If Not VersionDigit.Length = 4 OrElse Array.IndexOf(VersionDigit, "") >= 0 Then
                        ExclMsg("You version number is not validate. Your shuld enter a validate version number such as ""2.0.1.3"" !")
                        SwitchPanel(NpPanel.PROJECT_SETTING)
                        NP_Project.TxtAsmVersion.Focus()
                        Exit Sub
                    Else

                        ' Each part must consist only of digits, so "2.0.a.3" and "2.0.-1.3" are
                        ' rejected. There is no numeric range check, so "2.0.1.99999" is accepted.
                        ' Char.IsDigit also accepts Unicode decimal digits from other scripts, not
                        ' just 0 to 9.
                        For Each TmpStr As String In VersionDigit
                            For Each TmpStrc As Char In TmpStr
                                If Not Char.IsDigit(TmpStrc) Then
                                    ExclMsg("You version number is not validate. Your shuld enter a validate version number such as ""2.0.1.3"" !")
                                    SwitchPanel(NpPanel.PROJECT_SETTING)
                                    NP_Project.TxtAsmVersion.Focus()
                                    Exit Sub
                                End If
                            Next
                        Next

                    End If

                End If

                ' The prefix texts are copied whether or not their checkboxes are ticked. The Add
                ' flags are stored alongside them separately.
                ProjectInfo.AddTbPrefix = NP_Project.chkAddTbPrefix.Checked
                ProjectInfo.AddSpPrefix = NP_Project.chkAddSpPrefix.Checked
                ProjectInfo.TbPrefix = NP_Project.TxtTbPrefix.Text
                ProjectInfo.SpPrefix = NP_Project.TxtSpPrefix.Text
                ProjectInfo.AsmTitle = NP_Project.TxtAsmTitle.Text
                ProjectInfo.AsmVersion = NP_Project.TxtAsmVersion.Text
                ProjectInfo.AsmDescription = NP_Project.TxtAsmDescription.Text
                ' The user-facing checks above run before this point, so IsValidate failing here
                ' is raised as an exception rather than shown as a message to the user.
                If Not ProjectInfo.IsValidate Then Throw New Exception("Project Profile is not validate.(This can not be happend!)")

                'Build SQL connect info
                ConnectionInfo = New WELDETOConnectionProfile
                If NP_SQL.TxtServerName.Text = "" Then
                    ExclMsg("The server name must be assgined!")
                    SwitchPanel(NpPanel.SQL_CONNECTION)
                    NP_SQL.TxtServerName.Focus()
                    Exit Sub
                Else
                    ConnectionInfo.DataSource = NP_SQL.TxtServerName.Text
                End If

                ' With Windows authentication (rbNT checked) no user name is required. Otherwise a
                ' user name must be entered, while an empty password is still accepted.
                If Not NP_SQL.rbNT.Checked Then
                    If NP_SQL.TxtUserId.Text = "" Then
                        ExclMsg("The username field can not be empty!")
                        SwitchPanel(NpPanel.SQL_CONNECTION)
                        NP_SQL.TxtUserId.Focus()
                        Exit Sub
                    End If
                End If

                ' A database must be picked in lstDatabase; the selected item is turned into the
                ' initial catalog name through Convert.ToString below.
                If IsNothing(NP_SQL.lstDatabase.SelectedItem) Then
                    ExclMsg("You have to select a database.")
                    SwitchPanel(NpPanel.SQL_CONNECTION)
                    NP_SQL.lstDatabase.Focus()
                    Exit Sub
                End If

                ConnectionInfo.DataSource = NP_SQL.TxtServerName.Text
                ConnectionInfo.IntegratedSecurity = NP_SQL.rbNT.Checked
                ConnectionInfo.PersistSecurityInfo = NP_SQL.chkSavePwd.Checked
                ' The user id and password are copied even under integrated security, so they keep
                ' whatever text the SQL step holds.
                ConnectionInfo.UserId = NP_SQL.TxtUserId.Text
                ConnectionInfo.Password = NP_SQL.TxtPassword.Text


                ' SystemInformation.ComputerName supplies the local machine's NetBIOS name as the
                ' workstation id.
                ConnectionInfo.WorkstationId = SystemInformation.ComputerName
                ConnectionInfo.InitialCatalog = Convert.ToString(NP_SQL.lstDatabase.SelectedItem)
                If Not ConnectionInfo.IsValidate Then Throw New Exception("Connection Profile is not validate.(This can not be happend!)")

                'Build namespace info
                NamespaceProfile = NP_Namespace.GetNamespacesProfile
                If NamespaceProfile.RootNamespaceName.Length = 0 Then
                    ExclMsg("The root namespace name is required.")
                    SwitchPanel(NpPanel.NAMESPACES)
                    NP_Namespace.TxtRootNamespace.Focus()
                    Exit Sub
                End If
                If Not NamespaceProfile.IsValidate Then Throw New Exception("Namespace Profile is not validate.(This can not be happend!)")

                'Set project
                Project.ProjectInfo = ProjectInfo
                Project.ConnectionProfile = ConnectionInfo
                Project.NamespaceProfile = NamespaceProfile

                'Write
                Project.Write()

                'Return
                Me.Close()
                ' Me.Close does not end this handler, so the path is still assigned and the caller
                ' can read it once the form has closed. If Write throws, neither the close nor
                ' this assignment happens.
                ProjectFileLocation = Project.ProjectInfo.ProjectFileLocation

            End If

        End If
    End Sub

    ''' <summary>
    ''' Previous mirrors Next. It is disabled on the first step, and the If has no branch for that
    ''' step.
    ''' </summary>
    Private Sub ButPrevious_Click(sender As Object, e As EventArgs) Handles ButPrevious.Click
        If Panel1.Controls(0) Is NP_Namespace Then
            SwitchPanel(NpPanel.SQL_CONNECTION)
        ElseIf Panel1.Controls(0) Is NP_SQL Then
            SwitchPanel(NpPanel.PROJECT_SETTING)
        End If

    End Sub
End Class
