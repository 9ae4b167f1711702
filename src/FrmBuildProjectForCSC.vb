' Shows a project's assembly settings in a dialog and, on Build, compiles generated code into a
' DLL through an external adapter program. SetWELDETOProject must be called first: it stores the
' project and fills the text boxes, and Build writes the edited values back into that same
' project. The build checks the paths, optionally backs up the old DLL and writes the generated
' code to a temp file. It then runs the adapter and blocks until it exits, and treats an empty
' error file as success. Every step is logged with a timestamp, and ACTION tells the caller how
' the form ended.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms.Application
Imports Microsoft.Win32


Public Class FrmBuildProjectForCSC

    ''' <summary>
    ''' ACTION starts as CANCEL, so closing the form any way other than a successful build reports
    ''' CANCEL.
    ''' </summary>
    Enum User_Action
        BUILD
        CANCEL
    End Enum

    Private objProject As WELDETOProject
    ''' <summary>
    ''' Every LogIt call rewrites TxtLog with the whole buffer.
    ''' </summary>
    Private m_Log As New Text.StringBuilder

    Public ACTION As User_Action = User_Action.CANCEL

    Public Sub SetWELDETOProject(ByVal o As WELDETOProject)
        objProject = o

        TxtAsmTitle.Text = o.ProjectInfo.AsmTitle
        TxtAsmVersion.Text = o.ProjectInfo.AsmVersion
        TxtAsmDescription.Text = o.ProjectInfo.AsmDescription
        TxtDllLocation.Text = o.ProjectInfo.DllOutputLocation
        TxtCSCLocation.Text = o.ProjectInfo.CSCLocation

        LogIt(objProject.ProjectInfo.ProjectName & " is loaded.")

    End Sub
    Private Sub LogIt(ByVal msg As String)
        ' Each entry is the current time, a tab, the message and a newline.
        m_Log.Append(Now & ControlChars.Tab + msg + ControlChars.NewLine)
        TxtLog.Text = m_Log.ToString
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ACTION = User_Action.CANCEL
        Me.Close()
    End Sub

    Private Sub ButBuild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBuild.Click
        ' A fresh buffer means the log shows only this attempt from the next LogIt call on.
        m_Log = New StringBuilder

        ' A missing DLL is only logged and does not stop the build.
        If ChkBackup.Checked Then
            If File.Exists(TxtDllLocation.Text) Then
                LogIt("Start to backup " & TxtDllLocation.Text)
                ' Each time part has its full width, so two times never give the same name.
                Dim backupFilePath As String = Path.GetDirectoryName(TxtDllLocation.Text) & "\" & Path.GetFileNameWithoutExtension(TxtDllLocation.Text) & "_" & Now.ToString("yyyyMMddHHmmssfff") & ".dll"

                File.Copy(TxtDllLocation.Text, backupFilePath)

                LogIt("The " & TxtDllLocation.Text & " has been backuped to " & backupFilePath)
            Else
                LogIt("Can't find " & TxtDllLocation.Text & " , backup failed!")
            End If
        End If

        ' This exit comes before any temp files or project changes exist, so there is nothing to
        ' undo.
        If File.Exists(TxtCSCLocation.Text) Then
            LogIt("VBC.exe is located.")
        Else
            LogIt("Can't find VBC.exe, build process failed.")
            Exit Sub
        End If


        LogIt("Preparing to build code, please wait......")
        ' Every later exit path turns the form back on before leaving.
        Me.Enabled = False
        Dim SrcFile = Path.GetTempFileName()
        Dim ErrFile = Path.GetTempFileName()

        Dim strAdapterPath As String = Path.GetDirectoryName(Application.ExecutablePath)


        ' Every argument is quoted so paths with spaces survive, and the XML file sits beside the
        ' DLL with the same base name. For example, C:\out\Foo.dll gives C:\out\Foo.xml.
        Dim cmd As String = """" & strAdapterPath & "\_Template\Obbligato_CSC_Adapter.exe"" """ & TxtCSCLocation.Text & """ """ & SrcFile & """ """ & TxtDllLocation.Text & """ """ _
                            & Path.GetDirectoryName(TxtDllLocation.Text) & "\" & Path.GetFileNameWithoutExtension(TxtDllLocation.Text) & ".xml"" """ & ErrFile & """"

        ' The temp files already exist at this point, so they are deleted before returning.
        If Not File.Exists(strAdapterPath & "\_Template\Obbligato_CSC_Adapter.exe") Then
            ModGlobal.ErrMsg("Missing Obbligato_CSC_Adapter.exe, the build process is abort.")
            LogIt("Build process is failed.")
            File.Delete(SrcFile)
            File.Delete(ErrFile)
            Me.Enabled = True
            Exit Sub
        End If


        ' These fields stay updated in the project even if the version check below stops the
        ' build.
        objProject.ProjectInfo.DllOutputLocation = TxtDllLocation.Text
        objProject.ProjectInfo.AsmTitle = TxtAsmTitle.Text
        objProject.ProjectInfo.AsmDescription = TxtAsmDescription.Text

        If ChkAutoInc.Checked Then
            Dim tmpAry() As String = TxtAsmVersion.Text.Split(".".ToCharArray)
            Dim lastPart As Integer

            If tmpAry.Length <> 4 OrElse Not Integer.TryParse(tmpAry(3), lastPart) Then
                ModGlobal.ExclMsg("You version number is not validate. Your shuld enter a validate version number such as ""2.0.1.3"" !")
                LogIt("Build process is failed.")
                File.Delete(SrcFile)
                File.Delete(ErrFile)
                Me.Enabled = True
                Exit Sub
            End If
            tmpAry(3) = Convert.ToString(lastPart + 1)
            objProject.ProjectInfo.AsmVersion = tmpAry(0) & "." & tmpAry(1) & "." & tmpAry(2) & "." & tmpAry(3)
            TxtAsmVersion.Text = objProject.ProjectInfo.AsmVersion
        Else
            objProject.ProjectInfo.AsmVersion = TxtAsmVersion.Text
        End If


        Dim objCodeGen As GenerateCode_CS_ForAll
        objCodeGen = New GenerateCode_CS_ForAll(objProject, 4)

        ' FileMode.Create truncates the empty file made by GetTempFileName.
        Dim SrcStream As FileStream = File.Open(SrcFile, FileMode.Create, FileAccess.Write)
        Dim srcWriter As New StreamWriter(SrcStream)
        srcWriter.Write(objCodeGen.ToCode)
        srcWriter.Close()
        SrcStream.Close()

        ' With Wait set to True, Shell blocks until the adapter exits, and the value it returns
        ' goes into the log. The loop then pumps pending window messages.
        LogIt(CStr(Shell(cmd, AppWinStyle.Hide, True)))
        Dim i As Integer
        For i = 1 To 3000
            Application.DoEvents()
        Next


        Dim ErrStream As FileStream = File.Open(ErrFile, FileMode.Open, FileAccess.Read)
        Dim errReader As StreamReader = New StreamReader(ErrStream)
        Dim Stream As String = errReader.ReadToEnd()
        errReader.Close()
        ErrStream.Close()

        ' An empty error file counts as success, and any text in it counts as failure.
        If Stream.Length <= 0 Then
            LogIt("Build successful..")
        Else

            ' The temp source path is replaced with "Source Code " in the messages.
            Stream = Stream.Replace(SrcFile.Trim, "Source Code ")

            ' The compiler output is appended as is, without a timestamp.
            m_Log.Append(Stream)
            TxtLog.Text = m_Log.ToString

            LogIt("Build was failed.")

            File.Delete(SrcFile)
            File.Delete(ErrFile)
            ModGlobal.ExclMsg("Build Failure!")
            Me.Enabled = True
            Exit Sub
        End If

        Me.Enabled = True
        ModGlobal.InfoMsg("Build Success!")
        Me.Close()
        ACTION = User_Action.BUILD

        ' On the success path, an IOException while deleting the temp files is ignored.
        Try
            File.Delete(SrcFile)
            File.Delete(ErrFile)
        Catch ioEx As IO.IOException

        End Try

    End Sub
End Class
