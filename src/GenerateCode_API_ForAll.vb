' Builds the text of a C# source file for the project's API: a fixed block of using directives,
' then the code generated for the project's root namespace. ToCode creates a new StringBuilder on
' each call, and the private helpers append to it, so they can only run during a call to ToCode.
Imports System.Text

Public Class GenerateCode_API_ForAll

    Private m_objProject As WELDETOProject

    Private m_Indent As Integer = 0
    Private m_TabSize As Integer = 4
    Private m_Code As StringBuilder

    Public Sub New(o As WELDETOProject, TabSize As Integer)
        m_TabSize = TabSize
        m_objProject = o
    End Sub

    Public Function ToCode() As String

        m_Code = New StringBuilder(4096)

        ' --------------------------------------------------------------------------------
        ' Code Cheminée de la page
        ' --------------------------------------------------------------------------------

        AddHeader()

        ' --------------------------------------------------------------------------------
        ' Parcours du namespace racine
        ' --------------------------------------------------------------------------------

        Dim oNamespaceCodeGeneration As New GenerateCode_API_ForNamespace(m_objProject, m_objProject.NamespaceProfile.RootNamespace, m_TabSize, 0)
        ' The root namespace is generated at indent level 0 with the same tab size, and its text
        ' is appended after the header.
        m_Code.Append(oNamespaceCodeGeneration.ToCode())


        Return m_Code.ToString
    End Function

    Private Sub AddHeader()

        AddLine("using Microsoft.AspNetCore.Mvc;")
        AddLine("using System.Collections.Generic;")
        AddLine("using System.Net;")
        AddLine("using System;")
        AddLine()

    End Sub

    ' --------------------------------------------------------------------------------
    ' AJOUTE UNE LIGNE
    ' --------------------------------------------------------------------------------
    Private Sub Add(ByVal str As String)
        m_Code.Append(str)
    End Sub

    Private Sub AddLine()
        ' Even a blank line carries the current indent's spaces before the CRLF.
        m_Code.Append(TB(m_Indent) + vbCrLf)
    End Sub

    Private Sub AddLine(ByVal str As String)
        m_Code.Append(TB(m_Indent) + str + vbCrLf)
    End Sub

    ' --------------------------------------------------------------------------------
    ' RETOURNE UNE SUITE DE TABULATIONS CONTENENT LE NOMBRE DE SPACES
    ' "tabs" EST PASSE EN NOMBRE DE tabSize
    ' --------------------------------------------------------------------------------
    Private Function TB(Tabs As Integer) As String
        ' Indentation is made of spaces, not tab characters: with a tab size of 4, level 2 gives 8
        ' spaces.
        Return Space(Tabs * m_TabSize)
    End Function

End Class
