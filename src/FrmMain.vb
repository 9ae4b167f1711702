Option Strict Off
Option Explicit On
Public Class FrmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Holds the open child windows; entry i here always belongs to entry i of MiCodeWnd, because
    ''' NewSpTestWindow and NewCodeWindow add to both lists together and the close-all handler
    ''' clears both. MenuHandler relies on this pairing.
    ''' </summary>
    Private CodeWnd As New ArrayList
    ''' <summary>
    ''' Holds the Windows-menu items for the child windows, in the same order as CodeWnd.
    ''' UpdateMenuWindow copies them into the menu after its three fixed items.
    ''' </summary>
    Private MiCodeWnd As New ArrayList
    ''' <summary>
    ''' Holds the project that is open, or Nothing when none is open. UpdateCaption,
    ''' CloseWELDETOProject and the toolbar state all test this field.
    ''' </summary>
    Private objProject As WELDETOProject
    Private CurrentNamespace As WELDETONamespace

    ''' <summary>
    ''' Drives two things: the trailing "*" in the caption and the save prompt in
    ''' CloseWELDETOProject. It is cleared after a save, after a close, and after opening a file
    ''' whose stored location matches the path it was opened from.
    ''' </summary>
    Private IsProjectModified As Boolean = False
    ''' <summary>
    ''' Holds the path the last project was opened from. OpenWELDETOProject compares it with the
    ''' location stored inside the file to tell whether the file has been moved.
    ''' </summary>
    Private ProjectFileLocation As String = ""

    ''' <summary>
    ''' Once a login succeeds, this flag stays True for the life of the form. Later
    ''' template-management requests then skip the login dialog.
    ''' </summary>
    Public Cyleno_Login As Boolean = False

    ''' <summary>
    ''' The setter refreshes the caption, so callers outside this form get the "*" marker shown or
    ''' removed at once. Setting the field directly would leave the caption stale.
    ''' </summary>
    Public Property WELDETOProjectModified() As Boolean
        Set(ByVal bm As Boolean)
            IsProjectModified = bm
            UpdateCaption()
        End Set
        Get
            Return IsProjectModified
        End Get
    End Property

    ''' <summary>
    ''' Needs an open project, because the connection string comes from objProject. The menu text is
    ''' numbered from the current count; with two windows already listed, the new entry reads "3. "
    ''' followed by the procedure name.
    ''' </summary>
    Public Sub NewSpTestWindow(ByVal spName As String)

        Dim CodeFrm As FrmTestStoredProcedure
        Dim MiCode As MenuItem

        CodeFrm = New FrmTestStoredProcedure

        MiCode = New MenuItem(CStr(MiCodeWnd.Count + 1) & ". " & spName)

        CodeFrm.MdiParent = Me
        CodeFrm.Show()
        ' The connection string is given to the form before SetStoredProcedure is called with the
        ' procedure name.
        CodeFrm.m_ConnStr = objProject.ConnectionProfile.GetConnectionString()
        CodeFrm.SetStoredProcedure(spName)

        ' All window entries share MenuHandler, which finds the matching form by the item's
        ' position in MiCodeWnd.
        AddHandler MiCode.Click, AddressOf MenuHandler

        CodeWnd.Add(CodeFrm)
        MiCodeWnd.Add(MiCode)
        UpdateMenuWindow()

    End Sub

    ''' <summary>
    ''' Shows generated code in a new child window and registers it in CodeWnd and MiCodeWnd, the
    ''' same way NewSpTestWindow does.
    ''' </summary>
    Public Sub NewCodeWindow(ByVal clsName As String, ByVal code As String)
        Dim CodeFrm As FrmClsResult
        Dim MiCode As MenuItem

        CodeFrm = New FrmClsResult
        MiCode = New MenuItem(CStr(MiCodeWnd.Count + 1) & ". " & clsName)

        CodeFrm.SetClassName(clsName)
        CodeFrm.RichTextBox1.Text = code
        ' Selecting all the text first makes the Verdana 10 font apply to the whole text, not just
        ' to a caret position.
        CodeFrm.RichTextBox1.SelectAll()
        CodeFrm.RichTextBox1.SelectionFont = New Font("Verdana", 10)

        CodeFrm.MdiParent = Me
        CodeFrm.Show()

        AddHandler MiCode.Click, AddressOf MenuHandler

        CodeWnd.Add(CodeFrm)
        MiCodeWnd.Add(MiCode)
        UpdateMenuWindow()
    End Sub

    Public Sub UpdateMenuWindow()
        ' The Windows menu keeps its own three items and lists an entry per code window after them.
        Do While MenuItemWindows.MenuItems.Count > 3
            MenuItemWindows.MenuItems.RemoveAt(3)
        Loop
        For Each MiCode As MenuItem In MiCodeWnd
            MenuItemWindows.MenuItems.Add(MiCode)
        Next
    End Sub

    ''' <summary>
    ''' Builds the caption in one of three forms: with no project, only the name and version. With a
    ''' project, the file location is added. When the project is modified, a "*" follows the
    ''' location, as in "... - Version 1.2.3 - C:\p\x.opx*".
    ''' </summary>
    Private Sub UpdateCaption()
        If IsNothing(objProject) Then
            Me.Text = _ProjectName & " - Version " & _
                _MajorVersion & "." & _
                _MinorVersion & "." & _
                _RevVersion
        Else
            If IsProjectModified Then
                Me.Text = _ProjectName & " - Version " & _
                    _MajorVersion & "." & _
                    _MinorVersion & "." & _
                    _RevVersion & " - " & _
                    objProject.ProjectInfo.ProjectFileLocation & "*"
            Else
                Me.Text = _ProjectName & " - Version " & _
                         _MajorVersion & "." & _
                         _MinorVersion & "." & _
                         _RevVersion & " - " & _
                         objProject.ProjectInfo.ProjectFileLocation
            End If
        End If
    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The welcome dialog is modeless and owned by this form, so loading goes on while it is
        ' open.
        Dim welcomeDlg As FrmWelcomeV7 = New FrmWelcomeV7
        welcomeDlg.Owner = Me
        welcomeDlg.Show()

        UpdateCaption()
        ' Starts the status-bar panels with empty values and the namespace label cleared, the same
        ' state CloseWELDETOProject leaves.
        UpdateCurrentProjectName("")
        UpdateCurrentSQL("")
        SetCurrentNamespace(Nothing)
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Walks MiCodeWnd while counting positions. When the clicked item is found, the form at the
    ''' same index in CodeWnd gets focus and is restored from minimized. An item that is not found
    ''' does nothing.
    ''' </summary>
    Private Sub MenuHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim miCaller As MenuItem
        Dim i As Integer = 0

        miCaller = CType(sender, MenuItem)

        Dim MiFrm As MenuItem
        Dim CodeFrm As Form


        For Each MiFrm In MiCodeWnd
            If MiFrm Is miCaller Then
                CodeFrm = CType(CodeWnd.Item(i), Form)
                CodeFrm.Focus()
                CodeFrm.WindowState = FormWindowState.Normal
                Exit For
            End If
            i += 1
        Next
    End Sub


    ''' <summary>
    ''' Closing the project first gives the user the save prompt before the application ends.
    ''' </summary>
    Private Sub ExitApp()
        If Not IsNothing(objProject) Then
            CloseWELDETOProject()
        End If
        Application.Exit()
    End Sub

    Private Sub MenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExit.Click
        ExitApp()
    End Sub


    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing the main window ends the program; Application.Exit here would raise Closing again.
        CloseWELDETOProject()
    End Sub

    Private Sub MenuItemNewTableClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim wizard As FrmNewTableClassWizard
        wizard = New FrmNewTableClassWizard
        wizard.SetParent(Me)
        wizard.ShowDialog()
        wizard.Dispose()

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        ' Dispatches on the button's Tag. Option Strict Off lets the Object tag be compared with
        ' the string cases.
        Select Case e.Button.Tag
            Case "NewProject"

                Dim ProjectDlg As FrmNewWELDETOProject
                ProjectDlg = New FrmNewWELDETOProject
                ProjectDlg.ShowDialog()

                ' The dialog reports a cancel through UserCancel. Otherwise the project file at
                ' the location it reports is opened, which also closes any project already open.
                If ProjectDlg.UserCancel Then
                Else
                    OpenWELDETOProject(ProjectDlg.ProjectFileLocation)
                End If
                ProjectDlg.Dispose()

            Case "OpenProject"
                OpenWELDETOProject()
            Case "SaveProject"
                ' FileMode.Create replaces an existing file. This branch is reachable only while a
                ' project is open, because the Save button is enabled by UpdateWELDETOProject and
                ' disabled by CloseWELDETOProject. Only IO errors are caught and reported.
                Try
                    Using objIO As System.IO.FileStream = System.IO.File.Open(objProject.ProjectInfo.ProjectFileLocation, IO.FileMode.Create, IO.FileAccess.Write)
                        Dim binFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
                        binFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                        binFormatter.Serialize(objIO, objProject)
                    End Using
                    InfoMsg("Project saved!")

                    ' The modified flag is cleared only after the stream is written and closed, so
                    ' a failed save keeps the "*" and the close prompt.
                    IsProjectModified = False
                    UpdateCaption()

                Catch ex As IO.IOException
                    ErrMsg("Error on save project!" & vbCrLf & ex.Message)
                End Try
            Case "CloseProject"
                CloseWELDETOProject()
            Case "NewTableClass"
                Dim tableClassWizard As FrmNewTableClassWizard
                tableClassWizard = New FrmNewTableClassWizard
                tableClassWizard.SetParent(Me)
                tableClassWizard.ShowDialog()
                tableClassWizard.Dispose()
            Case "NewSpClass"
                Dim spClassWizard As FrmNewSPClassWizard
                spClassWizard = New FrmNewSPClassWizard
                spClassWizard.SetParent(Me)
                spClassWizard.ShowDialog()
                spClassWizard.Dispose()
            Case "OpenProfile"
                OpenWELDETOClassProfile()
            Case "BuildProjectCSC"
                Dim buildDlg As New FrmBuildProjectForCSC
                buildDlg.SetWELDETOProject(objProject)
                buildDlg.ShowDialog()
                ' A build has written the DLL location and the raised version into the project.
                If buildDlg.ACTION = FrmBuildProjectForCSC.User_Action.BUILD Then
                    WELDETOProjectModified = True
                    ' Refreshes the project-info panel so it shows the values the build wrote into
                    ' the project.
                    UC_MAIN_ProjectInfo1.SetWELDETOProject(objProject, Me)
                End If
                buildDlg.Dispose()

            Case Else
        End Select
    End Sub

    Private Sub MenuItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
        Dim AboutDlg As FrmAbout
        AboutDlg = New FrmAbout
        AboutDlg.ShowDialog()
        AboutDlg.Dispose()
    End Sub

    Private Sub MenuItemVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemVersion.Click
        Dim _historyDlg As FrmHistory
        _historyDlg = New FrmHistory
        _historyDlg.ShowDialog()
        _historyDlg.Dispose()
    End Sub

    Private Sub MenuItemGenerateWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemGenerateWindow.Click

        NewCodeWindow("AS", "asdfkasjdklfjasdkfjsadklfjasl;dfjkl asdf ")

    End Sub

    Private Sub MenuItemCloseAllDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCloseAllDocument.Click
        Dim CodeFrm As Form

        ' Each form is closed, then both parallel lists are cleared together and the menu is
        ' rebuilt down to its three fixed items.
        For Each CodeFrm In CodeWnd
            CodeFrm.Close()
        Next
        CodeWnd.Clear()
        MiCodeWnd.Clear()
        UpdateMenuWindow()

        '---- 20030228 Add

        DiscardAll = False
        ' Both of these flags are set to False each time all documents are closed.
        SaveAll = False

    End Sub

    Private Sub MenuItemMinimizeAllDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemMinimizeAllDocument.Click
        Dim CodeFrm As Form

        For Each CodeFrm In CodeWnd
            CodeFrm.WindowState = FormWindowState.Minimized
        Next

    End Sub

    Private Sub MenuItemShowAllDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShowAllDocument.Click
        Dim CodeFrm As Form

        For Each CodeFrm In CodeWnd
            CodeFrm.WindowState = FormWindowState.Normal
        Next

    End Sub

    Private Sub MenuItemNewSpClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim wizard As FrmNewSPClassWizard
        wizard = New FrmNewSPClassWizard

        wizard.SetParent(Me)
        wizard.ShowDialog()
        wizard.Dispose()
    End Sub

    ''' <summary>
    ''' Loads a saved class profile and reopens it in the wizard that matches its type: table or
    ''' stored procedure. Each wizard is given the profile before SetParent and before it is shown
    ''' modally.
    ''' </summary>
    Private Sub OpenWELDETOClassProfile()

        OpenFileDialog1.Filter = "Obbligato Class Profile | *.OCP"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Title = "Open saved profile from Obbligato class profiles"

        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            Try

                Dim classProfile As WELDETOClassProfile
                Using objIO As New System.IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open)
                    Dim binFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    binFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    ' Deserialization goes through WELDETOSerializationBinder.
                    binFormatter.Binder = New WELDETOSerializationBinder

                    classProfile = CType(binFormatter.Deserialize(objIO), WELDETOClassProfile)

                End Using

                ' Any profile type other than TABLE or STORED_PROCEDURE ends in the internal-error
                ' message, and no wizard opens.
                If classProfile.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.TABLE Then
                    Dim wizard As FrmNewTableClassWizard
                    wizard = New FrmNewTableClassWizard
                    wizard.OpenFromFile(classProfile)
                    wizard.SetParent(Me)
                    wizard.ShowDialog()
                    wizard.Dispose()
                ElseIf classProfile.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.STORED_PROCEDURE Then
                    Dim wizard As FrmNewSPClassWizard
                    wizard = New FrmNewSPClassWizard

                    wizard.OpenFromFile(classProfile)
                    wizard.SetParent(Me)
                    wizard.ShowDialog()
                    wizard.Dispose()
                Else
                    ErrMsg("Internal Error!")
                End If

            Catch ex As System.Runtime.Serialization.SerializationException
                ErrMsg("The file format of Obbligato class profile may not correct! Open file fail.")

            Catch ex As System.IO.IOException
                ErrMsg("The IO operation is failed. ")

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Asks for a project file. The overload that takes a file name does all the loading; a
    ''' cancelled dialog changes nothing.
    ''' </summary>
    Private Sub OpenWELDETOProject()


        OpenFileDialog1.Filter = "Obbligato Project | *.opx"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True

        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            OpenWELDETOProject(OpenFileDialog1.FileName)
        End If


    End Sub

    Private Sub OpenWELDETOProject(ByVal filename As String)
        ' A project already open is closed first, which asks to save it when it is modified.
        CloseWELDETOProject()
        Try
            ' The path is recorded before loading, so the comparison after deserializing can use
            ' it.
            ProjectFileLocation = filename
            Using objIO As System.IO.FileStream = System.IO.File.Open(filename, IO.FileMode.Open, IO.FileAccess.Read)
                Dim binFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
                binFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                binFormatter.Binder = New WELDETOSerializationBinder
                objProject = CType(binFormatter.Deserialize(objIO), WELDETOProject)

            End Using

            ' String.Equals compares case by case. If the file sits where it was saved, the
            ' project loads unmodified. Otherwise the file has moved: its location is updated, and
            ' the output paths are rebuilt beside it. For example, opening D:\w\Sales.opx gives
            ' D:\w\bin\Sales.dll and D:\w\doc\Sales.xml.
            If objProject.ProjectInfo.ProjectFileLocation.Equals(ProjectFileLocation) Then
                IsProjectModified = False
            Else
                Dim filePath As String = System.IO.Path.GetDirectoryName(ProjectFileLocation)
                Dim fileNameNoEx As String = System.IO.Path.GetFileNameWithoutExtension(ProjectFileLocation)

                objProject.ProjectInfo.ProjectFileLocation = ProjectFileLocation
                objProject.ProjectInfo.DllOutputLocation = filePath & "\bin\" & fileNameNoEx & ".dll"
                objProject.ProjectInfo.DocumentLocation = filePath & "\doc\" & fileNameNoEx & ".xml"


                ' Marking the project modified means the moved paths are offered for saving when
                ' it closes.
                IsProjectModified = True
            End If

            ' Runs only after a successful load. If loading fails, the project closed above stays
            ' closed and the toolbar stays disabled.
            UpdateWELDETOProject()

        Catch ex As IO.IOException
            ErrMsg("Open Obbligato Project Fail.. " & vbCrLf & ex.Message)
        Catch ex As System.Runtime.Serialization.SerializationException
            ErrMsg("Open Obbligato Project Fail, the project file is not validate." & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Installs helper SQL objects from the template file in the _Template folder next to the
    ''' executable. If that file is missing, nothing happens. The template is unlocked to a
    ''' temporary file, read fully, and the temporary file is deleted. Its text is then run batch by
    ''' batch on one connection from the project's connection profile.
    ''' </summary>
    Private Sub EnsureWELDETOHelperStoredProcedure()

        Dim templatePath As String
        Dim fileContent As String

        templatePath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\_Template"

        If System.IO.File.Exists(templatePath & "\Template_SQL.enc") Then
            Try
                Dim unlockedFilePath As String = System.IO.Path.GetTempFileName()
                '20020305.不再使用明文压缩，请使用密码保护
                TriDesWorkShop.TriDESUnlockFile(_TemplatePassword, templatePath & "\Template_SQL.enc", unlockedFilePath, False)

                Dim fsSrc As System.IO.FileStream
                Dim objReader As System.IO.StreamReader

                fsSrc = System.IO.File.Open(unlockedFilePath, IO.FileMode.Open, System.IO.FileAccess.Read)
                objReader = New System.IO.StreamReader(fsSrc)

                fileContent = objReader.ReadToEnd

                objReader.Close()
                fsSrc.Close()

                ' The unlocked copy exists only between the unlock call and this delete.
                System.IO.File.Delete(unlockedFilePath)

                Dim objConn As SqlClient.SqlConnection = Nothing
                Try

                    Dim sqlStmts() As String
                    ' Split cuts the text at every occurrence of "GO", matched case-sensitively.
                    ' Each piece is run as its own command.
                    sqlStmts = Split(fileContent, "GO")

                    Dim objCmd As SqlClient.SqlCommand
                    Dim SQLStmt As String

                    objConn = objProject.ConnectionProfile.GetConnectionObj()
                    objCmd = New SqlClient.SqlCommand

                    objCmd.Connection = objConn
                    objCmd.CommandType = CommandType.Text

                    objConn.Open()

                    For Each SQLStmt In sqlStmts
                        objCmd.CommandText = SQLStmt
                        ' Empty pieces, such as the one after a final "GO", are skipped.
                        If SQLStmt.Length > 0 Then
                            objCmd.ExecuteNonQuery()
                        End If

                    Next

                    objConn.Close()
                Catch ex As SqlClient.SqlException
                    ' A SQL error stops the remaining batches. The message is shown, and the
                    ' Finally block closes the connection.
                    ErrMsg(ex.Message)
                Finally
                    If Not IsNothing(objConn) Then objConn.Close()
                End Try

            Catch ex As System.Security.Cryptography.CryptographicException
                ErrMsg(ex.Message)
            End Try


        End If


    End Sub

    ''' <summary>
    ''' Needs objProject to be set; it is called after a project loads. It prepares the helper SQL
    ''' first, then enables the project toolbar buttons and refreshes the status bar and caption.
    ''' Finally it hands the project to each of the five panels.
    ''' </summary>
    Public Sub UpdateWELDETOProject()

        EnsureWELDETOHelperStoredProcedure()


        ToolBarButtonCloseProject.Enabled = True
        ToolBarButtonSaveProject.Enabled = True
        ToolBarButtonBuildProjectVBC.Enabled = True
        ToolBarButtonBuildProjectCSC.Enabled = True


        UpdateCurrentProjectName(objProject.ProjectInfo.ProjectName)
        UpdateCurrentSQL(objProject.ConnectionProfile.DataSource)
        ' The namespace selection is cleared on every load, so no namespace from a previous
        ' project stays selected.
        SetCurrentNamespace(Nothing)
        UpdateCaption()

        UC_MAIN_ProjectInfo1.SetWELDETOProject(objProject, Me)
        UC_MAIN_ConnectionProfile1.SetWELDETOProject(objProject, Me)
        UC_MAIN_NamespaceProfile1.SetWELDETOProject(objProject, Me)
        UC_MAIN_StoredProecdureView1.SetWELDETOProject(objProject, Me)
        UC_MAIN_Operation1.SetWELDETOProject(objProject, Me)

    End Sub

    ''' <summary>
    ''' Does nothing when no project is open. Only a modified project triggers the prompt: Yes
    ''' overwrites the project file, and any other answer drops the changes. Either way the state is
    ''' reset, the toolbar disabled, and each panel told to close.
    ''' </summary>
    Private Sub CloseWELDETOProject()
        If IsNothing(objProject) Then
            Exit Sub
        End If
        Dim objIO As System.IO.FileStream

        If IsProjectModified Then
            Select Case YesNoMsg(objProject.ProjectInfo.ProjectName & " has been changed! Save it?")
                Case MsgBoxResult.Yes
                    objIO = System.IO.File.Open(objProject.ProjectInfo.ProjectFileLocation, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim binFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    binFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    binFormatter.Serialize(objIO, objProject)
                    objIO.Close()
            End Select
        End If

        ' The flag is cleared before the caption update, so the caption shows no "*".
        IsProjectModified = False
        objProject = Nothing

        SetCurrentNamespace(Nothing)
        UpdateCaption()

        ToolBarButtonCloseProject.Enabled = False
        ToolBarButtonSaveProject.Enabled = False
        ToolBarButtonBuildProjectVBC.Enabled = False
        ToolBarButtonBuildProjectCSC.Enabled = False


        UC_MAIN_ProjectInfo1.CloseWELDETOProject()
        UC_MAIN_ConnectionProfile1.CloseWELDETOProject()
        UC_MAIN_NamespaceProfile1.CloseWELDETOProject()
        UC_MAIN_StoredProecdureView1.CloseWELDETOProject()
        UC_MAIN_Operation1.CloseWELDETOProject()

    End Sub

    Public Sub UpdateCurrentProjectName(ByVal Value As String)
        SBP_Project.Text = "Project: " & Value
    End Sub

    Public Sub UpdateCurrentSQL(ByVal Value As String)
        SBP_SQL.Text = "SQL Server: " & Value
    End Sub

    Public Function GetCurrentNamespace() As WELDETONamespace
        Return CurrentNamespace
    End Function

    ''' <summary>
    ''' Nothing is allowed and leaves the label as "Namespace: " with no name.
    ''' </summary>
    Public Sub SetCurrentNamespace(ByVal ns As WELDETONamespace)
        CurrentNamespace = ns

        If IsNothing(CurrentNamespace) Then
            SBP_Namespace.Text = "Namespace: "
        Else
            SBP_Namespace.Text = "Namespace: " & CurrentNamespace.NamespaceName

        End If
    End Sub

    ''' <summary>
    ''' Marks the project modified and shows the "*" before the namespace panel adds the profile.
    ''' </summary>
    Public Sub AddClassProfile(ByRef ns As WELDETONamespace, ByVal classProfile As WELDETOClassProfile)
        IsProjectModified = True
        UpdateCaption()
        UC_MAIN_NamespaceProfile1.AddClassProfile(ns, classProfile)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        OpenWELDETOProject()

    End Sub

    Private Sub MenuItemNewWELDETOProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemNewWELDETOProject.Click
        Dim ProjectDlg As FrmNewWELDETOProject
        ProjectDlg = New FrmNewWELDETOProject
        ProjectDlg.ShowDialog()

        If ProjectDlg.UserCancel Then
        Else
            OpenWELDETOProject(ProjectDlg.ProjectFileLocation)
        End If
        ProjectDlg.Dispose()
    End Sub

    Private Sub MenuItemOpenWELDETOProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOpenWELDETOProject.Click
        OpenWELDETOProject()
    End Sub

    Private Sub MenuItemSaveWELDETOProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSaveWELDETOProject.Click
        ' Reuses the toolbar's save branch. The Save button's enabled state stands in for "a
        ' project is open".
        If ToolBarButtonSaveProject.Enabled Then ToolBar1_ButtonClick(ToolBar1, New ToolBarButtonClickEventArgs(ToolBarButtonSaveProject))
    End Sub

    Private Sub MenuItemCloseWELDETOProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCloseWELDETOProject.Click
        CloseWELDETOProject()
    End Sub

    Private Sub MenuItemRefreshTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemRefreshTemplate.Click

        ' The login dialog appears only until the first successful verification. A cancel returns
        ' without opening template management. A failed verification shows a warning and does not
        ' open it.
        If Not Cyleno_Login Then
            Using loginDlg As New FrmCylenoLogin
                loginDlg.ShowDialog()

                If loginDlg.ACTION = FrmCylenoLogin.USER_ACTION.CANCEL Then
                    Exit Sub
                End If

                If loginDlg.VERIFIED Then
                    Cyleno_Login = True

                    Dim tempDlg As FrmTemplateManagement
                    tempDlg = New FrmTemplateManagement
                    tempDlg.ShowDialog()
                    tempDlg.Dispose()
                Else
                    ExclMsg("Don't try to guess it...")

                End If
            End Using
        Else

            Dim tempDlg As FrmTemplateManagement
            tempDlg = New FrmTemplateManagement
            tempDlg.ShowDialog()
            tempDlg.Dispose()


        End If
    End Sub
End Class
