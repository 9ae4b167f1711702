''' <summary>
''' Asks whether an unsaved code window is saved on close. Yes to all and No to all set
''' ModGlobal.SaveAll and DiscardAll, so the windows closed after it are not asked again.
''' </summary>
Public Class FrmAskHowToDo
    Public Yes As Boolean = False

    Public Sub SetFilename(ByVal name As String)
        LblMessage.Text = name & " has not been saved yet. Save it?"
    End Sub

    Private Sub ButYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButYes.Click
        Yes = True
        Me.Close()
    End Sub

    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        Yes = False
        Me.Close()
    End Sub

    Private Sub ButYesToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButYesToAll.Click
        SaveAll = True
        Yes = True
        Me.Close()
    End Sub

    Private Sub ButNoToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNoToAll.Click
        DiscardAll = True
        Yes = False
        Me.Close()
    End Sub
End Class
