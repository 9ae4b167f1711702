''' <summary>
''' Produces a complete C# source file for a project. It writes a fixed set of using directives and
''' a commented-out assembly attribute block, then appends the recursive output of
''' GenerateCode_CS_ForNamespace, starting at the project's root namespace with indent 0. The
''' constructor only stores its arguments, and all text is built when ToCode runs.
''' </summary>
Public Class GenerateCode_CS_ForAll

    Private m_objProject As WELDETOProject
    Private m_Indent As Integer = 0
    Private m_TabSize As Integer = 4
    Private m_Code As System.Text.StringBuilder

    Sub New(ByVal o As WELDETOProject, ByVal TabSize As Integer)
        m_TabSize = TabSize
        m_objProject = o
    End Sub

    Function ToCode() As String
        ' A new builder for each call keeps repeated ToCode calls from accumulating earlier
        ' output.
        m_Code = New System.Text.StringBuilder(4096)
        AddHeader()

        Dim codeGen As New GenerateCode_CS_ForNamespace(m_objProject, m_objProject.NamespaceProfile.RootNamespace, m_TabSize, 0)
        m_Code.Append(codeGen.ToCode())

        Return m_Code.ToString
    End Function

    Private Sub AddHeader()
        AddLine("using System;")
        AddLine("using System.Collections;")
        AddLine("using System.Data;")
        AddLine("using System.Data.SqlClient;")
        AddLine("using System.Reflection;")
        AddLine()
        ' The assembly attributes sit inside a block comment, so they appear in the generated file
        ' only as text. The description line also embeds the current local date and time from Now.
        AddLine("/*")
        AddLine("[assembly: AssemblyVersion(""" & m_objProject.ProjectInfo.AsmVersion & """)] ")
        AddLine("[assembly: AssemblyTitle(""" & m_objProject.ProjectInfo.AsmTitle & """)] ")
        AddLine("[assembly: AssemblyDescription(""" & m_objProject.ProjectInfo.AsmDescription & " Build Date:" & Now & """)] ")
        AddLine("[assembly: AssemblyCompany(""" & m_objProject.ProjectInfo.AsmCompany & """)] ")
        AddLine("[assembly: AssemblyProduct(""" & m_objProject.ProjectInfo.AsmProduct & """)] ")
        AddLine("[assembly: AssemblyCopyright(""" & m_objProject.ProjectInfo.AsmCopyright & """)] ")
        AddLine("[assembly: AssemblyTrademark(""" & m_objProject.ProjectInfo.AsmTradeMark & """)] ")
        AddLine("*/")
        AddLine()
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
