' Gathers a user name, a password and a third answer, and checks them when the verify button is
' clicked or Enter is pressed in the last field. The result is stored in two public fields, and
' then the form closes.
Imports GALMETIA.ModGlobal

Public Class FrmCylenoLogin

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Enum USER_ACTION As Integer
        OK = 0
        CANCEL = 1
    End Enum

    Public VERIFIED As Boolean = False
    ''' <summary>
    ''' Starts as CANCEL, so closing the window any other way reads as a cancel.
    ''' </summary>
    Public ACTION As USER_ACTION = USER_ACTION.CANCEL
    Private Sub ButVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButVerify.Click
        ' Each input is trimmed and lowercased, so the match ignores case and surrounding spaces.
        ' Using And evaluates all three checks.
        VERIFIED = TxtWho.Text.Trim.ToLower.Equals("cyleno") And _
                      TxtPassword.Text.Trim.ToLower.Equals(_TemplatePassword.Trim.ToLower) And _
                      TxtCarol.Text.Trim.ToLower.Equals("juniper")
        ' Set to OK even when verification fails, so VERIFIED must be checked separately.
        ACTION = USER_ACTION.OK
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ACTION = USER_ACTION.CANCEL
        Me.Close()
    End Sub

    Private Sub TxtCarol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCarol.KeyPress
        ' Enter in the last field runs the same check as the verify button.
        If Convert.ToInt16(e.KeyChar) = Keys.Return Then
            ButVerify_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub FrmCylenoLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtWho.Focus()
    End Sub

    Private Sub TxtCarol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCarol.TextChanged

    End Sub

    Private Sub FrmCylenoLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus returns to the first field on every activation, not only on load.
        TxtWho.Focus()
    End Sub
End Class
