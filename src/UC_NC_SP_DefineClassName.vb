' Collects a stored-procedure name and a class name, and previews a class skeleton with nested P_
' and R_ classes named after the class name. The skeleton sits under an imports line for a
' namespace that is supplied only from code. Editing the procedure name copies it into the class
' name box, and that box's change event then refreshes the preview.
Imports System.Windows.Forms
Imports System.Text
Imports System.Environment

Public Class UC_NC_SP_DefineClassName
    Dim StrNamespace As String

    Public Sub SetNamespace(ByVal ns As String)
        StrNamespace = ns
        UpdateSample()
    End Sub

    ''' <summary>
    ''' Order matters here: assigning TxtSpName raises its change handler, which overwrites the
    ''' class name with sp. The next line then replaces it with cs, so the caller's class name wins.
    ''' </summary>
    Public Sub SetClassname(ByVal ns As String, ByVal sp As String, ByVal cs As String)
        StrNamespace = ns
        TxtSpName.Text = sp
        TxtClassName.Text = cs
        UpdateSample()
    End Sub

    Private Sub UpdateSample()
        Dim SbSample As New StringBuilder()

        SbSample.Append("imports " & StrNamespace & Environment.NewLine)
        SbSample.Append(Environment.NewLine)
        SbSample.Append("Public Class " & TxtClassName.Text & " " & NewLine)
        SbSample.Append("    Inherits DataObject" & NewLine)
        SbSample.Append(Environment.NewLine)
        SbSample.Append("    Public Class P_" & TxtClassName.Text & NewLine)
        SbSample.Append("        ..." & NewLine)
        SbSample.Append("    End Class" & NewLine)
        SbSample.Append("    Public Class R_" & TxtClassName.Text & NewLine)
        SbSample.Append("        ..." & NewLine)
        SbSample.Append("    End Class" & NewLine)
        SbSample.Append("End Class")

        TxtSample.Text = SbSample.ToString()
    End Sub

    Private Sub TxtClassName_TextChanged(sender As Object, e As System.EventArgs) Handles TxtClassName.TextChanged
        UpdateSample()
    End Sub

    Public Function GetClassname() As String
        Return TxtClassName.Text
    End Function

    Public Function GetSpName() As String
        Return TxtSpName.Text
    End Function

    Private Sub UC_NC_SP_DefineClassName_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        UpdateSample()
    End Sub

    ''' <summary>
    ''' Every keystroke in the procedure name replaces the class name, discarding any earlier manual
    ''' edit of it.
    ''' </summary>
    Private Sub TxtSpName_TextChanged(sender As Object, e As System.EventArgs) Handles TxtSpName.TextChanged
        TxtClassName.Text = TxtSpName.Text
    End Sub
End Class
