' Builds a new project's settings from two fields, a folder and a project name, which
' UpdateProjectInfo turns into the text boxes' values. It runs on load, after a browse, and on
' each edit of the name box. Prefix checkboxes enable their boxes, and the compiler buttons reuse
' the one save dialog to pick a compiler path.
Imports System.IO
Public Class UC_NP_ProjectSetting

    ' Where there are no drive letters, the projects folder is in the user's home.
    Private DefaultLocation As String = If(Path.DirectorySeparatorChar = "\"c, "C:\WELDETO_Projects", Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "WELDETO_Projects"))
    Private DefaultProjectName As String = "MyProject"

    Private Sub ButBrowseProjectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBrowseProjectFile.Click

        SaveFileDialog1.Filter = "Obbligato Project | *.opx"
        ' With path checking off, the user may name a folder that does not exist yet.
        SaveFileDialog1.CheckPathExists = False
        SaveFileDialog1.FileName = DefaultProjectName
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen file is split so the folder and the extension-free name are stored
            ' separately, and the derived paths are rebuilt from them.
            DefaultLocation = Path.GetDirectoryName(SaveFileDialog1.FileName)
            DefaultProjectName = Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
            UpdateProjectInfo()
        End If

    End Sub


    Private Sub UC_NP_ProjectSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateProjectInfo()
    End Sub
    ''' <summary>
    ''' Example: name Foo in C:\P gives C:\P\Foo.opx, C:\P\bin\Foo.dll and C:\P\doc\Foo.xml. Title,
    ''' version and description are reset on every call, so any edits to them are lost when the name
    ''' changes.
    ''' </summary>
    Private Sub UpdateProjectInfo()
        TxtProjectName.Text = DefaultProjectName
        TxtProjectLocation.Text = Path.Combine(DefaultLocation, DefaultProjectName & ".opx")
        TxtDllLocation.Text = Path.Combine(DefaultLocation, "bin", DefaultProjectName & ".dll")
        TxtDOCLocation.Text = Path.Combine(DefaultLocation, "doc", DefaultProjectName & ".xml")

        TxtAsmTitle.Text = DefaultProjectName
        TxtAsmVersion.Text = "1.0.0.1"
        TxtAsmDescription.Text = DefaultProjectName
    End Sub

    Private Sub TxtProjectName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProjectName.TextChanged
        ' Only the name is taken from the box; the folder stays as last browsed.
        DefaultProjectName = TxtProjectName.Text
        UpdateProjectInfo()
    End Sub

    Private Sub chkAddTbPrefix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddTbPrefix.CheckedChanged
        ' The prefix box can be edited only while its checkbox is ticked.
        TxtTbPrefix.Enabled = chkAddTbPrefix.Checked
    End Sub

    Private Sub chkAddSpPrefix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddSpPrefix.CheckedChanged
        TxtSpPrefix.Enabled = chkAddSpPrefix.Checked
    End Sub


    Private Sub ButChangeVBCLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButChangeVBCLocation.Click
        SaveFileDialog1.Filter = "Visual Basic .NET Compiler | *.exe"
        SaveFileDialog1.CheckPathExists = False
        ' The dialog is seeded with the current path, and the box changes only when the user
        ' confirms with OK.
        SaveFileDialog1.FileName = TxtVBCLocation.Text
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TxtVBCLocation.Text = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub ButChangeCSCLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButChangeCSCLocation.Click
        SaveFileDialog1.Filter = "Visual C# Compiler | *.exe"
        SaveFileDialog1.CheckPathExists = False
        ' Same flow as the other compiler button, for the C# compiler path.
        SaveFileDialog1.FileName = TxtCSCLocation.Text
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TxtCSCLocation.Text = SaveFileDialog1.FileName
        End If
    End Sub
End Class
