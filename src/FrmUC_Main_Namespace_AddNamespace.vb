' Dialog that asks for a namespace name. Save accepts a non-empty name made only of letters and
' digits, sets SaveFlag and closes; Cancel clears SaveFlag and closes.
Option Strict On
Option Explicit On 

Public Class FrmUC_Main_Namespace_AddNamespace

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Becomes True only after a name passes the check in ButSave_Click.
    ''' </summary>
    Public SaveFlag As Boolean = False

    Private Sub FrmUC_Main_Namespace_AddNamespace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Sub setTitle(ByVal name As String)
        Me.Text = name
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        If (Me.TxtNamespace.Text.Length > 0) Then
            Dim aChar As Char
            For Each aChar In Me.TxtNamespace.Text.ToCharArray
                ' Char.IsLetterOrDigit rejects dots, underscores and spaces, so "My.App" or
                ' "my_ns" fails, while any Unicode letter is accepted.
                If Not Char.IsLetterOrDigit(aChar) Then
                    ExclMsg("The name of namespace is not validate!")
                    TxtNamespace.Focus()
                    Exit Sub
                End If
            Next
            SaveFlag = True
            Me.Close()
        Else
            InfoMsg("The name of naemspace can not be empty!")
            Me.TxtNamespace.Focus()
        End If
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        SaveFlag = False
        Me.Close()
    End Sub
End Class
