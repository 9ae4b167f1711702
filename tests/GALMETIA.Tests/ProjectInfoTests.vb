Imports GALMETIA

''' <summary>The Project Info tab, whose Update edits the selected row in its dialog.</summary>
Public Class ProjectInfoTests
    ''' <summary>Selects a row of a shown main window's Project Info tab and presses Update.</summary>
    Private Shared Function UpdateRow(ByVal row As Integer, ByVal project As WELDETOProject, ByVal answer As Action(Of Form)) As FrmMain
        Dim main As New FrmMain
        main.Show()
        main.UC_MAIN_ProjectInfo1.SetWELDETOProject(project, main)
        main.UC_MAIN_ProjectInfo1.DataGrid1.CurrentRowIndex = row
        Messages.Clear()
        WithDialogs(Sub() main.UC_MAIN_ProjectInfo1.ButUpdate.PerformClick(),
                    Sub(f) If IsMessageBox(f) Then Press(f, "OK") Else answer(f))
        Return main
    End Function

    ''' <summary>The SP Class Prefix row goes through the prefix dialog into the project.</summary>
    <Fact>
    Public Sub PrefixRowIsUpdatedThroughItsDialog()
        Dim project = NewProject(TempFolder())
        Dim main = UpdateRow(7, project, Sub(f)
                                             Dim d = CType(f, FrmUC_Main_PropertyUpdateForTBSPPrefix)
                                             Assert.True(d.ChkNewPrefix.Checked)
                                             Assert.Equal("Sp", d.TxtNewSetting.Text)
                                             d.TxtNewSetting.Text = "Proc"
                                             Press(d, "Save")
                                         End Sub)
        Assert.True(project.ProjectInfo.AddSpPrefix)
        Assert.Equal("Proc", project.ProjectInfo.SpPrefix)
        Assert.True(main.WELDETOProjectModified)
        main.Dispose()
    End Sub

    ''' <summary>Turning a prefix off stores the "(none)" marker, and an empty prefix that stays on is refused.</summary>
    <Fact>
    Public Sub PrefixTurnedOffOrLeftEmpty()
        Dim project = NewProject(TempFolder())
        Dim main = UpdateRow(7, project, Sub(f)
                                             Dim d = CType(f, FrmUC_Main_PropertyUpdateForTBSPPrefix)
                                             d.TxtNewSetting.Text = ""
                                             Press(d, "Save")
                                             Assert.True(d.Visible)
                                             d.ChkNewPrefix.Checked = False
                                             Press(d, "Save")
                                         End Sub)
        Assert.Equal("The value of new setting can not be empty!", Messages.Single())
        Assert.False(project.ProjectInfo.AddSpPrefix)
        Assert.Equal("", project.ProjectInfo.SpPrefix)
        main.Dispose()
    End Sub

    ''' <summary>A plain setting: the assembly version needs four numeric parts.</summary>
    <Fact>
    Public Sub AssemblyVersionNeedsFourParts()
        Dim project = NewProject(TempFolder())
        Dim main = UpdateRow(9, project, Sub(f)
                                             Dim d = CType(f, FrmUC_Main_PropertyUpdate)
                                             d.TxtNewSetting.Text = "1.2.3"
                                             Press(d, "Save")
                                             Assert.True(d.Visible)
                                             d.TxtNewSetting.Text = "1.2.3.4"
                                             Press(d, "Save")
                                         End Sub)
        Assert.StartsWith("You version number is not validate.", Messages.Single())
        Assert.Equal("1.2.3.4", project.ProjectInfo.AsmVersion)
        Assert.True(main.WELDETOProjectModified)
        main.Dispose()
    End Sub
End Class
