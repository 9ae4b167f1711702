''' <summary>
''' Project action panel that keeps the current project and main form from SetWELDETOProject, which
''' enables it, until CloseWELDETOProject disables it and drops both. Saving writes the project with
''' BinaryFormatter and clears the main form's modified flag; building runs a modal dialog and, on
''' BUILD, flags changes and reloads the info panel.
''' </summary>
Public Class UC_MAIN_Operation

    Dim oProject As WELDETOProject
    Dim frmParent As FrmMain

    Public Sub SetWELDETOProject(o As WELDETOProject, f As FrmMain)

        oProject = o
        Me.Enabled = True
        frmParent = f

    End Sub
    Public Sub CloseWELDETOProject()

        Me.Enabled = False
        oProject = Nothing
        frmParent = Nothing

    End Sub

    ''' <summary>
    ''' Reached only while a project is set, because the panel starts disabled and only
    ''' SetWELDETOProject enables it.
    ''' </summary>
    Private Sub ButSaveProject_Click(sender As Object, e As EventArgs) Handles ButSaveProject.Click

        Try

            ' FileMode.Create replaces any existing file at this path, and only IOException is
            ' caught, so other failures propagate.
            Using newfileStream As IO.FileStream = IO.File.Open(oProject.ProjectInfo.ProjectFileLocation, IO.FileMode.Create, IO.FileAccess.Write)
                Dim oSerializer As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                oSerializer.Serialize(newfileStream, oProject)
            End Using
            ' The flag is cleared only after the stream has closed without error.
            frmParent.WELDETOProjectModified = False

            InfoMsg("Project saved!")

        Catch ex As IO.IOException

            ErrMsg("Error on save project!" & vbCrLf & ex.Message)

        End Try

    End Sub

    Private Sub ButBuild_Click(sender As Object, e As EventArgs) Handles ButBuild.Click
        Dim buildDlg As New FrmBuildProjectForCSC
        buildDlg.SetWELDETOProject(oProject)
        buildDlg.ShowDialog()
        ' Any result other than BUILD leaves the modified flag and the info panel untouched.
        If buildDlg.ACTION = FrmBuildProjectForCSC.User_Action.BUILD Then
            frmParent.WELDETOProjectModified = True
            frmParent.UC_MAIN_ProjectInfo1.SetWELDETOProject(oProject, frmParent)
        End If
        buildDlg.Dispose()
    End Sub

End Class
