''' <summary>
''' When loaded, fills the product label with _ProjectFullName; the OK button closes the form.
''' </summary>
Public Class FrmAbout
    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblProduct.Text = _ProjectFullName
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub
End Class
