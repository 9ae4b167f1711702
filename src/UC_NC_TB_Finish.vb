' Final wizard page: it saves the profile in WELDETOClassProfile to a user-chosen .OCP file by
' binary serialization, and it closes the wizard form given to SetParent.
Imports System.IO
Imports System.Windows.Forms
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Public Class UC_NC_TB_Finish
    ''' <summary>
    ''' Must be set before ButSave is clicked, because its ClassName seeds the default file name.
    ''' </summary>
    Public WELDETOClassProfile As WELDETOTableClassProfile
    Dim FrmParent As FrmNewTableClassWizard

    Sub SetParent(ByVal objFrm As FrmNewTableClassWizard)
        ' Must be called before ButClose is clicked, because that handler calls FrmParent.Close.
        FrmParent = objFrm
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles ButClose.Click
        FrmParent.Close()
    End Sub

    Private Sub UC_NC_Finish_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButSave_Click(sender As System.Object, e As System.EventArgs) Handles ButSave.Click
        SaveFileDialog1.FileName = WELDETOClassProfile.ClassName

        SaveFileDialog1.Title = "Select target file to Save Obbligato Class Profile."

        SaveFileDialog1.Filter = "Obbligato Class Profile|*.OCP"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            ' FileMode.Create overwrites any existing file, and Using closes the stream even if
            ' Serialize throws.
            Using fs As New FileStream(SaveFileDialog1.FileName, FileMode.Create)

                Dim formatter As New BinaryFormatter()
                formatter.Serialize(fs, WELDETOClassProfile)

            End Using

            ' Shown only after the dialog returns OK and serialization completes without throwing.
            InfoMsg("Save Successful!")
        End If
    End Sub

    Private Sub ButGenerateClass_Click(sender As Object, e As EventArgs) Handles ButGenerateClass.Click

    End Sub
End Class
