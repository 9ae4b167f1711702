Imports GALMETIA

''' <summary>The build dialog turns the project into a DLL with the compiler adapter.</summary>
Public Class BuildTests
    ''' <summary>
    ''' Opens the build dialog on the project and lets setUp change its fields before ButBuild is
    ''' pressed. The dialog is returned undisposed, so the caller can read TxtLog and must dispose
    ''' it.
    ''' </summary>
    Private Shared Function Build(ByVal project As WELDETOProject, ByVal setUp As Action(Of FrmBuildProjectForCSC)) As FrmBuildProjectForCSC
        Dim dialog As New FrmBuildProjectForCSC
        dialog.SetWELDETOProject(project)
        WithDialogs(Sub() dialog.ShowDialog(),
                    Sub(f)
                        If f Is dialog Then
                            setUp(dialog)
                            dialog.ButBuild.PerformClick()
                            ' The dialog is still open after a failed build, and ShowDialog would
                            ' not return until it closes, so Cancel is pressed only in that case.
                            If dialog.Visible Then dialog.ButCancel.PerformClick()
                        Else
                            ' Every other form shown during the build is a message box, answered
                            ' with OK.
                            Press(f, "OK")
                        End If
                    End Sub)
        Return dialog
    End Function

    <Fact>
    Public Sub BuildWritesTheLibraryKeepsABackupAndRaisesTheVersion()
        ' The project is written out before building, so the compiler has its sources.
        Dim project = TemplateTests.ProjectWithEveryKind()
        WithMessages(Sub() project.Write())
        project.ProjectInfo.CSCLocation = TemplateTests.CSharpCompiler
        Dim dll = project.ProjectInfo.DllOutputLocation
        Messages.Clear()
        Build(project, Sub(d)
                           ' With backup and auto-increment off, the first build makes just
                           ' Shop.dll and leaves the version at 1.0.0.0.
                           d.ChkBackup.Checked = False
                           d.ChkAutoInc.Checked = False
                           d.TxtAsmTitle.Text = "Shop Library"
                       End Sub).Dispose()
        Assert.Equal({"Build Success!"}, Messages)
        Assert.Equal("Shop Library", project.ProjectInfo.AsmTitle)
        Assert.True(File.Exists(dll))
        Assert.True(File.Exists(Path.ChangeExtension(dll, ".xml")))
        Assert.Equal("1.0.0.0", project.ProjectInfo.AsmVersion)
        Messages.Clear()
        ' The check runs inside setUp: a new dialog shows both boxes checked again, even though
        ' the last run unchecked them.
        Build(project, Sub(d) Assert.True(d.ChkBackup.Checked AndAlso d.ChkAutoInc.Checked)).Dispose()
        Assert.Equal({"Build Success!"}, Messages)
        Assert.Equal("1.0.0.1", project.ProjectInfo.AsmVersion)
        ' Two files: Shop.dll and the backup made beside it.
        Assert.Equal(2, Directory.GetFiles(Path.GetDirectoryName(dll), "Shop*.dll").Length)
    End Sub

    ''' <summary>A compiler that is not there, or a version that can't be raised, fails the build in the log, and no DLL is written.</summary>
    <Fact>
    Public Sub MissingCompilerIsLogged()
        Dim project = TemplateTests.ProjectWithEveryKind()
        WithMessages(Sub() project.Write())
        Dim dialog = Build(project, Sub(d) d.TxtCSCLocation.Text = "/nowhere/csc")
        Assert.Contains("build process failed", dialog.TxtLog.Text)
        dialog.Dispose()
        project.ProjectInfo.CSCLocation = TemplateTests.CSharpCompiler
        Messages.Clear()
        ' "1.0" has two parts, not four, so the version can't be raised.
        dialog = Build(project, Sub(d) d.TxtAsmVersion.Text = "1.0")
        Assert.StartsWith("You version number is not validate.", Messages.Single())
        Assert.Contains("Build process is failed.", dialog.TxtLog.Text)
        ' After the failure the dialog is enabled again.
        Assert.True(dialog.Enabled)
        Assert.Equal("1.0.0.0", project.ProjectInfo.AsmVersion)
        dialog.Dispose()
        Assert.False(File.Exists(project.ProjectInfo.DllOutputLocation))
    End Sub
End Class
