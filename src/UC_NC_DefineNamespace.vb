' Lets the user type a namespace and shows a preview of a small class skeleton that imports it.
' The preview is rebuilt when the control loads, on every edit of the box, and when the namespace
' is set from code. The value handed back is the box's text exactly as typed.
Imports System.Windows.Forms
Imports System.Text
Imports System.Environment

Public Class UC_NC_DefineNamespace

    Private Sub TxtNamespace_TextChanged(sender As Object, e As System.EventArgs) Handles TxtNamespace.TextChanged
        UpdateSample(TxtNamespace.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole preview from scratch each time and inserts the namespace verbatim, so an
    ''' empty box yields a bare "imports " line. Through the System.Environment import, the
    ''' unqualified NewLine is the same value as Environment.NewLine.
    ''' </summary>
    Private Sub UpdateSample(ByVal Ns As String)
        Dim SbSample As New StringBuilder()

        SbSample.Append("imports " & Ns & Environment.NewLine)
        SbSample.Append(Environment.NewLine)
        SbSample.Append("Public Class Sample1" & NewLine)
        SbSample.Append("    Inherits DataObject" & NewLine)
        SbSample.Append(Environment.NewLine)
        SbSample.Append("    Public Sub New()" & NewLine)
        SbSample.Append("        ..." & NewLine)
        SbSample.Append("    End Sub" & NewLine)
        SbSample.Append("End Class")

        TxtSample.Text = SbSample.ToString()
    End Sub

    Private Sub UC_NC_DefineNamespace_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        UpdateSample(TxtNamespace.Text)
    End Sub

    Public Function GetNamespace() As String
        Return TxtNamespace.Text
    End Function

    Public Sub SetNamespace(ByVal n As String)
        TxtNamespace.Text = n
        UpdateSample(n)
    End Sub

End Class
