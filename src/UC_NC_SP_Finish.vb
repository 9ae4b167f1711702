' Final wizard page that holds the class profile and lets the user save it or close the owning
' wizard form. Saving serializes the whole profile object with BinaryFormatter into a file the
' user picks, which defaults to the profile's class name. SetParent must be called before Close is
' clicked, because closing goes through the stored form reference.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public Class UC_NC_SP_Finish
    Public WELDETOClassProfile As New WELDETOStoredProcedureClassProfile
    Dim FrmParent As FrmNewSPClassWizard

    Public Sub SetParent(ByVal o As FrmNewSPClassWizard)
        FrmParent = o
    End Sub

    Private Sub ButGenerateClass_Click(sender As Object, e As System.EventArgs) Handles ButGenerateClass.Click
    End Sub

    Private Sub ButClose_Click(sender As Object, e As System.EventArgs) Handles ButClose.Click
        FrmParent.Close()
    End Sub

    Private Sub ButSave_Click(sender As Object, e As System.EventArgs) Handles ButSave.Click
        Me.SaveFileDialog1.FileName = WELDETOClassProfile.ClassName
        Me.SaveFileDialog1.Title = "Select target file to Save Obbligato Class Profile."
        Me.SaveFileDialog1.Filter = "Obbligato Class Profile|*.OCP"
        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' FileMode.Create replaces any existing file of the same name.
            Dim Str As New System.IO.FileStream(SaveFileDialog1.FileName, System.IO.FileMode.Create)
            Dim Bf As New BinaryFormatter
            Bf.Serialize(Str, WELDETOClassProfile)
            Str.Close()

            InfoMsg("Save Successful!")
        End If
    End Sub
End Class
