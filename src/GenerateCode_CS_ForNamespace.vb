''' <summary>
''' Writes one C# namespace block and everything inside it. The block starts with a banner comment
''' built from the description, then holds either the inlined base library (root namespace only) or
''' a using directive for the root. Each child namespace follows, generated recursively one indent
''' deeper, and each stored-procedure class comes last. Child namespaces are therefore nested
''' textually inside their parent's braces.
''' </summary>
Public Class GenerateCode_CS_ForNamespace

    Private m_Project As WELDETOProject
    Private m_Namespace As WELDETONamespace

    Private m_TabSize As Integer = 4
    Private m_Indent As Integer = 0
    Private m_Code As System.Text.StringBuilder

    Sub New(ByRef Prj As WELDETOProject, ByRef Ns As WELDETONamespace, ByVal tabSize As Integer, ByVal indentLevel As Integer)
        m_Project = Prj
        m_Namespace = Ns
        m_TabSize = tabSize
        m_Indent = indentLevel
        m_Code = New System.Text.StringBuilder
    End Sub


    Function ToCode() As String
        GenerateIt()
        Return m_Code.ToString
    End Function

    Private Sub GenerateIt()

        AddLine()
        AddLine("/**********************************************************************************************************************")
        ' Line breaks in the description become spaces so the text stays on the banner's single
        ' comment line.
        AddLine(" *" & m_Namespace.Description.Replace(vbCrLf, " "))
        AddLine("**********************************************************************************************************************/")
        AddLine("namespace " & m_Namespace.NamespaceName)
        AddLine("{")

        If Object.ReferenceEquals(m_Namespace, m_Project.NamespaceProfile.RootNamespace) Then
            ' The root is detected by reference, not by name. Backslashes in the connection string
            ' are doubled before insertion, so Server=.\SQLEXPRESS becomes Server=.\\SQLEXPRESS.
            AddLine(GenerateCode_CS_ForBaseLibrary.ToCode(m_Project.ConnectionProfile.GetConnectionString.Replace("\", "\\"), m_Project.NamespaceProfile.RootNamespaceName))
        Else
            AddLine("using " & m_Project.NamespaceProfile.RootNamespace.NamespaceName & ";" & vbCrLf)
        End If


        For Each objNamespace As WELDETONamespace In m_Namespace.ChildNamespace
            Dim codeGen As New GenerateCode_CS_ForNamespace(m_Project, objNamespace, m_TabSize, m_Indent + 1)
            m_Code.Append(codeGen.ToCode)
        Next

        For Each objClass As WELDETOStoredProcedureClassProfile In m_Namespace.ProfileMember
            ' Each class generator gets a literal tab size of 4 rather than m_TabSize, and this
            ' namespace's indent plus one.
            Dim codeGen As New GenerateCode_CS_ForStoredProcedure(objClass, 4, m_Indent + 1)
            m_Code.Append(codeGen.ToCodeString)
        Next
        AddLine("}" & vbCrLf & vbCrLf)

    End Sub

    Private Sub Add(ByVal str As String)
        m_Code.Append(str)
    End Sub

    Private Sub AddLine()
        m_Code.Append(TB(m_Indent) & vbCrLf)
    End Sub

    Private Sub AddLine(ByVal str As String)
        m_Code.Append(TB(m_Indent) & str & vbCrLf)
    End Sub

    Private Function TB(ByVal Tabs As Integer) As String
        Return Space(Tabs * m_TabSize)
    End Function


End Class
