''' <summary>
''' Emits the C# source for one ASP.NET Core style controller action that exposes a stored-procedure
''' wrapper class over HTTP POST. The constructor does all the work. GenerateIt writes a Route and
''' HttpPost attribute pair, then one of three method bodies chosen by the profile's return type.
''' ToCodeString only returns the accumulated StringBuilder text. The namespace list supplies both
''' the lowercase route path and the dotted qualifier of the wrapper class, and the parameter
''' table's row count decides whether the action takes a [FromBody] Param argument.
''' </summary>
Public Class GenerateCode_API_ForStoredProcedure

    Private m_ClassProfile As WELDETOStoredProcedureClassProfile
    Private m_TabSize As Integer = 4
    ''' <summary>
    ''' Base indent level that AddLine applies to every emitted line. Attribute and method lines add
    ''' TB(1) or TB(2) on top of it, so with a tab size of 4 and level 1 a method signature starts 8
    ''' spaces in.
    ''' </summary>
    Private m_Indent As Integer = 0
    Private m_Code As System.Text.StringBuilder
    Private m_NamespaceList As ArrayList

    ''' <summary>
    ''' Generation runs here, so the profile and namespace list are read only during construction,
    ''' and later changes to them do not alter what ToCodeString returns.
    ''' </summary>
    Sub New(ByRef nsList As ArrayList, ByVal o As WELDETOStoredProcedureClassProfile, ByVal tabSize As Integer, ByVal indentLevel As Integer)
        m_ClassProfile = o
        m_TabSize = tabSize
        m_Indent = indentLevel
        m_Code = New System.Text.StringBuilder
        m_NamespaceList = nsList
        GenerateIt()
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

    Private Sub BeginHttpAttribute()
        Dim tmpStr As String = String.Empty
        For Each s As String In m_NamespaceList
            tmpStr &= "/" & s.ToLower
        Next
        ' Remove(0, 1) drops the leading slash of the joined segments before one slash is added
        ' back. For example, {"Db", "Sales"} with class GetOrders gives /db/sales/GetOrders. Only
        ' the namespace segments are lowercased, and an empty list makes Remove throw.
        tmpStr = "/" & tmpStr.Remove(0, 1) & "/" & m_ClassProfile.ClassName
        AddLine(TB(1) & "[Route(""" & tmpStr & """)]")
        AddLine(TB(1) & "[HttpPost]")
    End Sub

    Private Sub GenerateSpVoid()

        ' The qualifier ends with a dot, for example "Db.Sales.", so the library's class name can be
        ' appended to it directly.
        Dim tmpStr As String = String.Empty
        For Each s As String In m_NamespaceList
            tmpStr &= s & "."
        Next

        ' A non-empty first parameter table means the procedure takes parameters, so the action
        ' binds the wrapper's nested Param type from the request body. The same test before the
        ' Execute call keeps the signature and the call in step.
        If m_ClassProfile.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            AddLine(TB(1) & "public IActionResult " & m_ClassProfile.StoredProcedureName & "([FromBody] " & tmpStr & m_ClassProfile.ClassName & ".Param p)")
        Else
            AddLine(TB(1) & "public IActionResult " & m_ClassProfile.StoredProcedureName & "()")
        End If

        AddLine(TB(1) & "{")
        ' ValidateApiKey is emitted as the first statement of all three action kinds, before the
        ' wrapper executes.
        AddLine(TB(2) & "ValidateApiKey();")
        If m_ClassProfile.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            AddLine(TB(2) & tmpStr & m_ClassProfile.ClassName & ".Execute(p);")
        Else
            AddLine(TB(2) & tmpStr & m_ClassProfile.ClassName & ".Execute();")
        End If
        ' A void procedure produces an empty 200 response through Ok().
        AddLine(TB(2) & "return Ok();")
        AddLine(TB(1) & "}")

        AddLine()
    End Sub


    Private Sub GenerateSpScalar()
        Dim tmpStr As String = String.Empty
        For Each s As String In m_NamespaceList
            tmpStr &= s & "."
        Next

        ' The wrapper's Execute result is typed as a string, and the action returns it unchanged
        ' as the response body.
        If m_ClassProfile.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            AddLine(TB(1) & "public string " & m_ClassProfile.StoredProcedureName & "([FromBody] " & tmpStr & m_ClassProfile.ClassName & ".Param p)")
        Else
            AddLine(TB(1) & "public string " & m_ClassProfile.StoredProcedureName & "()")
        End If

        AddLine(TB(1) & "{")


        AddLine(TB(2) & "ValidateApiKey();")
        If m_ClassProfile.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            AddLine(TB(2) & "string result = " & tmpStr & m_ClassProfile.ClassName & ".Execute(p);")
        Else
            AddLine(TB(2) & "string result =" & tmpStr & m_ClassProfile.ClassName & ".Execute();")
        End If
        AddLine(TB(2) & "return result;")
        AddLine(TB(1) & "}")

        AddLine()

    End Sub

    Private Sub GenerateSpRecordset()
        Dim tmpStr As String = String.Empty
        For Each s As String In m_NamespaceList
            tmpStr &= s & "."
        Next

        If m_ClassProfile.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            ' Recordset procedures call ExecuteArr, and its array of the nested Row type is
            ' returned as an IEnumerable of that type.
            AddLine(TB(1) & "public IEnumerable<" & tmpStr & m_ClassProfile.ClassName & ".Row> " & m_ClassProfile.StoredProcedureName & "([FromBody] " & tmpStr & m_ClassProfile.ClassName & ".Param p)")
        Else
            AddLine(TB(1) & "public IEnumerable<" & tmpStr & m_ClassProfile.ClassName & ".Row> " & m_ClassProfile.StoredProcedureName & "()")
        End If

        AddLine(TB(1) & "{")

        AddLine(TB(2) & "ValidateApiKey();")
        If m_ClassProfile.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            AddLine(TB(2) & tmpStr & m_ClassProfile.ClassName & ".Row[] result = " & tmpStr & m_ClassProfile.ClassName & ".ExecuteArr(p);")
        Else
            AddLine(TB(2) & tmpStr & m_ClassProfile.ClassName & ".Row[] result = " & tmpStr & m_ClassProfile.ClassName & ".ExecuteArr();")
        End If
        AddLine(TB(2) & "return result;")
        AddLine(TB(1) & "}")

        AddLine()

    End Sub

    Private Sub GenerateIt()
        ' -Code-
        If Not IsNothing(m_ClassProfile.Parameters) Then
            ' When Parameters is Nothing, no method and no attribute is generated for this procedure.
            BeginHttpAttribute()
            ' Exactly one body generator runs per profile. Any return type other than VOID, SCALAR
            ' or RECORDSET throws out of the constructor.
            Select Case m_ClassProfile.ReturnType
                Case WELDETOClassProfile.WELDETOClassProfileReturnType.VOID
                    GenerateSpVoid()
                Case WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR
                    GenerateSpScalar()
                Case WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET
                    GenerateSpRecordset()
                Case Else
                    Throw New Exception("Not implement yet.. but this exception may not happend!")
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Returns the text built during construction, which is empty when Parameters was Nothing.
    ''' </summary>
    Public Function ToCodeString() As String
        Return m_Code.ToString
    End Function

End Class
