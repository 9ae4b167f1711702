''' <summary>
''' Lets the user replace three encrypted template files kept in a _Template folder beside the
''' executable: an SQL script, a VB source file and a C# source file. Each link handler picks a
''' source file by extension, asks for confirmation, makes sure the folder exists and deletes the
''' existing .enc target. It then passes the source file to TriDesWorkShop.TriDESLockFile with
''' ModGlobal._TemplatePassword to write the new target. UpdateLabel runs on load and after each
''' write that completes, and shows each target's last write time or a not-found message in Label1
''' to Label3.
''' </summary>
Public Class FrmTemplateManagement

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Paths are built from the executable's directory, not the working directory, so the same
        ' _Template folder is used however the program was started.
        Dim AppPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath)


        ' The filter is set on every click because all three handlers share OpenFileDialog1 and
        ' each needs its own extension.
        OpenFileDialog1.Filter = "SQL File | *.sql"

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Cancelling the dialog or answering No leaves the disk untouched, since nothing is
            ' created or deleted before this point.
            If YesNoMsg("Are you sure? This may cause disaster!!!!") = MsgBoxResult.Yes Then
                Try
                    ' The folder is created only when missing, so the target path passed to
                    ' TriDESLockFile always has a parent directory.
                    If Not System.IO.Directory.Exists(AppPath & "\_Template") Then
                        System.IO.Directory.CreateDirectory(AppPath & "\_Template")
                    End If
                    ' The old template is removed before encryption starts, so if TriDESLockFile
                    ' throws, the target stays absent and Label1 keeps its old text until
                    ' UpdateLabel next runs.
                    If System.IO.File.Exists(AppPath & "\_Template\Template_SQL.enc") Then
                        System.IO.File.Delete(AppPath & "\_Template\Template_SQL.enc")
                    End If

                    ' The same shared password is used for all three templates; the arguments are
                    ' the password, the chosen source path and the target path.
                    TriDesWorkShop.TriDESLockFile(ModGlobal._TemplatePassword, OpenFileDialog1.FileName, AppPath & "\_Template\Template_SQL.enc", False)
                    UpdateLabel()
                Catch ex As Security.Cryptography.CryptographicException
                    ErrMsg("There is something wrong with Cryptoraphy... Operation is failed." & vbNewLine + ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub FrmTemplateManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateLabel()
    End Sub

    ''' <summary>
    ''' Same steps as LinkLabel1, but writes Template_WELDETO_Base_VB.enc.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim AppPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath)


        ' Only .vb files are offered; the result becomes Template_WELDETO_Base_VB.enc, which
        ' UpdateLabel reports in Label2.
        OpenFileDialog1.Filter = "Visual Basic .NET Source File | *.vb"

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If YesNoMsg("Are you sure? This may cause disaster!!!!") = MsgBoxResult.Yes Then
                Try
                    If Not System.IO.Directory.Exists(AppPath & "\_Template") Then
                        System.IO.Directory.CreateDirectory(AppPath & "\_Template")
                    End If
                    If System.IO.File.Exists(AppPath & "\_Template\Template_WELDETO_Base_VB.enc") Then
                        System.IO.File.Delete(AppPath & "\_Template\Template_WELDETO_Base_VB.enc")
                    End If

                    TriDesWorkShop.TriDESLockFile(ModGlobal._TemplatePassword, OpenFileDialog1.FileName, AppPath & "\_Template\Template_WELDETO_Base_VB.enc", False)
                    UpdateLabel()
                Catch ex As Security.Cryptography.CryptographicException
                    ErrMsg("There is something wrong with Cryptoraphy... Operation is failed." & vbNewLine + ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' All three targets are checked on every call, so the labels also pick up files changed
    ''' outside this form. For example, if only Template_SQL.enc exists, Label1 shows its write time
    ''' in the current culture's format, while Label2 and Label3 show the not-found text.
    ''' </summary>
    Private Sub UpdateLabel()
        Dim AppPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\_Template"
        If System.IO.File.Exists(AppPath & "\Template_SQL.enc") Then
            Label1.Text = _
            "Last Update:" & System.IO.File.GetLastWriteTime(AppPath & "\Template_SQL.enc").ToString
        Else
            Label1.Text = "Last Update: (Can't find it!)"
        End If
        If System.IO.File.Exists(AppPath & "\Template_WELDETO_Base_VB.enc") Then
            Label2.Text = _
            "Last Update:" & System.IO.File.GetLastWriteTime(AppPath & "\Template_WELDETO_Base_VB.enc").ToString
        Else
            Label2.Text = "Last Update: (Can't find it!)"
        End If
        If System.IO.File.Exists(AppPath & "\Template_WELDETO_Base_CS.enc") Then
            Label3.Text = _
            "Last Update:" & System.IO.File.GetLastWriteTime(AppPath & "\Template_WELDETO_Base_CS.enc").ToString
        Else
            Label3.Text = "Last Update: (Can't find it!)"
        End If
    End Sub

    ''' <summary>
    ''' Same steps as LinkLabel1, but writes Template_WELDETO_Base_CS.enc.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim AppPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath)


        ' Only .cs files are offered; the result becomes Template_WELDETO_Base_CS.enc, which
        ' UpdateLabel reports in Label3.
        OpenFileDialog1.Filter = "Visual C# Source File | *.cs"

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If YesNoMsg("Are you sure? This may cause disaster!!!!") = MsgBoxResult.Yes Then
                Try
                    If Not System.IO.Directory.Exists(AppPath & "\_Template") Then
                        System.IO.Directory.CreateDirectory(AppPath & "\_Template")
                    End If
                    If System.IO.File.Exists(AppPath & "\_Template\Template_WELDETO_Base_CS.enc") Then
                        System.IO.File.Delete(AppPath & "\_Template\Template_WELDETO_Base_CS.enc")
                    End If

                    TriDesWorkShop.TriDESLockFile(ModGlobal._TemplatePassword, OpenFileDialog1.FileName, AppPath & "\_Template\Template_WELDETO_Base_CS.enc", False)
                    UpdateLabel()
                Catch ex As Security.Cryptography.CryptographicException
                    ErrMsg("There is something wrong with Cryptoraphy... Operation is failed." & vbNewLine + ex.Message)
                End Try
            End If
        End If
    End Sub
End Class
