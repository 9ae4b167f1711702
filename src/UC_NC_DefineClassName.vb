' Keeps a namespace string and the class name typed into TxtClassName, and rebuilds a preview
' listing in TxtSample whenever either changes or the control loads. The public setters and the
' TextChanged handler all end in UpdateSample.
Imports System.Text

Public Class UC_NC_DefineClassName

    Private StrNamespace As String

    Public Sub SetNamespace(ByVal ns As String)
        StrNamespace = ns
        UpdateSample()
    End Sub

    Private Sub UC_NC_DefineClassName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateSample()
    End Sub

    ''' <summary>
    ''' With namespace "App" and class name "Customer", the preview declares outer class
    ''' DataCustomer inheriting DataObject, with nested class Customer. Before any namespace is set,
    ''' the imports line ends empty.
    ''' </summary>
    Private Sub UpdateSample()
        Dim sb As New StringBuilder
        sb.Append("imports " & StrNamespace & Environment.NewLine)
        sb.Append(Environment.NewLine)
        sb.Append("Public Class Data" & TxtClassName.Text & " " & Environment.NewLine)
        sb.Append("    Inherits DataObject" & Environment.NewLine)
        sb.Append(Environment.NewLine)
        sb.Append("    Public Class " & TxtClassName.Text & Environment.NewLine)
        sb.Append("        ..." & Environment.NewLine)
        sb.Append("    End Class" & Environment.NewLine)
        sb.Append("End Class")
        TxtSample.Text = sb.ToString
    End Sub

    Private Sub TxtClassName_TextChanged(sender As Object, e As EventArgs) Handles TxtClassName.TextChanged
        UpdateSample()
    End Sub

    Public Function GetClassname() As String
        Return TxtClassName.Text
    End Function

    Public Sub SetClassname(ByVal Ns As String, ByVal ClsName As String)
        StrNamespace = Ns
        ' Assigning the text raises TextChanged only if the value differs, so the explicit refresh
        ' below also covers an unchanged name with a new namespace.
        TxtClassName.Text = ClsName
        UpdateSample()
    End Sub

End Class
