''' <summary>
''' Holds the member list of a generated class, one row per member, in a single-table DataSet whose
''' columns are fixed by InitDataSet at construction. AddContent, RemoveContent and IsExist all key
''' on the Name column with an exact, case-sensitive comparison, so names stay unique. The Java
''' generator reads this table through GetClassContentDataSet for both parameter and result columns.
''' </summary>
<Serializable()> _
Public Class WELDETOClassContent

#Region " Constructor "
    Public Sub New()

        InitDataSet()

    End Sub
#End Region

#Region " Private Member "

    Private m_DS As DataSet

    Private Sub InitDataSet()

        m_DS = New DataSet("ClassContentDataSet")
        Dim dataTbl As DataTable
        dataTbl = New DataTable("ClassContent")

        'Column Name
        Dim dataCol1 As DataColumn = New DataColumn("Name")
        dataCol1.DataType = GetType(String)

        'Column Type
        Dim dataCol2 As DataColumn = New DataColumn("Type")
        ' The column holds System.Type objects, not strings; code that reads it gets the full type
        ' name through Convert.ToString.
        dataCol2.DataType = GetType(System.Type)

        'Column Length
        Dim dataCol3 As DataColumn = New DataColumn("Length")
        dataCol3.DataType = GetType(Int32)

        'Column Nullable
        Dim dataCol4 As DataColumn = New DataColumn("Nullable")
        dataCol4.DataType = GetType(Boolean)

        'Column Default
        Dim dataCol5 As DataColumn = New DataColumn("Default")
        dataCol5.DataType = GetType(String)

        'Column Description
        Dim dataCol6 As DataColumn = New DataColumn("Description")
        dataCol6.DataType = GetType(String)

        'Column Enumeration
        Dim dataCol7 As DataColumn = New DataColumn("Enumeration")
        dataCol7.DataType = GetType(String)

        'SqlDbType
        Dim dataCol8 As DataColumn = New DataColumn("SqlDbType")
        dataCol8.DataType = GetType(String)

        dataTbl.Columns.Add(dataCol1)
        dataTbl.Columns.Add(dataCol2)
        dataTbl.Columns.Add(dataCol3)
        dataTbl.Columns.Add(dataCol4)
        dataTbl.Columns.Add(dataCol5)
        dataTbl.Columns.Add(dataCol6)
        dataTbl.Columns.Add(dataCol7)
        dataTbl.Columns.Add(dataCol8)

        m_DS.Tables.Add(dataTbl)


    End Sub

#End Region

#Region " Content Maintain "
    Public Function AddContent(ByVal name As String, ByVal type As System.Type, ByVal length As Int32, ByVal nullable As Boolean, ByVal _default As String, ByVal description As String, ByVal _enum As String, ByVal _sqldbtype As String) As Boolean

        ' A duplicate name is rejected and returns False without touching the table, so names stay
        ' unique.
        If IsExist(name) Then
            Return False
        End If

        Dim dataRow As DataRow

        dataRow = m_DS.Tables(0).NewRow

        dataRow("Name") = name
        dataRow("Type") = type
        dataRow("Length") = length
        dataRow("Nullable") = nullable
        dataRow("Default") = _default
        dataRow("Description") = description
        dataRow("Enumeration") = _enum
        dataRow("SqlDbType") = _sqldbtype

        m_DS.Tables(0).Rows.Add(dataRow)

        Return True

    End Function

    Public Function RemoveContent(ByVal name As String) As Boolean

        If Not IsExist(name) Then
            Return False
        End If

        For Each DataRow As DataRow In m_DS.Tables(0).Rows

            If Convert.ToString(DataRow("Name")).Equals(name) Then
                ' The method returns right after the removal, so the For Each never continues over
                ' a collection that has just changed.
                m_DS.Tables(0).Rows.Remove(DataRow)
                Return True
            End If
        Next

    End Function

    Public Sub Clear()
        ' DataSet.Clear removes the rows from every table but keeps the schema, so AddContent
        ' still works afterwards.
        m_DS.Clear()
    End Sub
    Public Function IsExist(ByVal name As String) As Boolean
        For Each DataRow As DataRow In m_DS.Tables(0).Rows

            If Convert.ToString(DataRow("Name")).Equals(name) Then
                Return True
            End If

        Next
        Return False
    End Function

#End Region

#Region " Property "

    ''' <summary>
    ''' Returns the live DataSet and not a copy, so rows a caller adds or edits change this content
    ''' directly.
    ''' </summary>
    Public ReadOnly Property GetClassContentDataSet() As DataSet
        Get
            Return m_DS
        End Get
    End Property

#End Region


End Class
