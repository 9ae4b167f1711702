' Builds a list of data-access operation signatures, each a Sub or Function with a name, a
' parameter type and a return type, stored as rows of a single "Interface" table. On Load the
' control creates an empty four-column data set unless SetInterface already supplied one, then
' styles the grid and binds it to that table. Every change to the radio buttons or text boxes
' rebuilds a preview of a stub method that throws DataNotImplYetException, using the class name
' from SetClassname. The Add, Delete and Clear All buttons change the table rows directly, and
' GetInterface returns that same data set.
Option Strict On
Option Explicit On

Public Class UC_NC_TB_DefineDataInterface
    Inherits System.Windows.Forms.UserControl
    Private DS As DataSet
    Private strClassname As String = "SomeClass"

    ''' <summary>
    ''' The preview is not rebuilt here, so a new class name only shows after the next Load or field
    ''' edit.
    ''' </summary>
    Public Sub SetClassname(ByVal str As String)
        strClassname = str
    End Sub

    Public Function GetClassname() As String
        Return strClassname
    End Function

    Public Function GetInterface() As DataSet
        Return DS
    End Function

    ''' <summary>
    ''' If this is called before Load, Load keeps d instead of creating a new data set; d's first
    ''' table should carry the column names mapped in InitDG.
    ''' </summary>
    Public Sub SetInterface(ByVal d As DataSet)
        DS = d
        ' Once Load has bound the grid, it is bound again to the new data set.
        If Not IsNothing(DataGrid1.DataSource) Then DataGrid1.DataSource = DS.Tables(0)
        DataGrid1.Refresh()
    End Sub

    ''' <summary>
    ''' Each column is created without a type, so it holds strings; the table name "Interface" must
    ''' match the mapping name of the grid style in InitDG.
    ''' </summary>
    Private Function GetDataSet() As DataSet
        Dim d As New DataSet()
        Dim t As New DataTable("Interface")
        Dim c1 As New DataColumn("IType")
        Dim c2 As New DataColumn("IName")
        Dim c3 As New DataColumn("IParam")
        Dim c4 As New DataColumn("IReturn")

        t.Columns.Add(c1)
        t.Columns.Add(c2)
        t.Columns.Add(c3)
        t.Columns.Add(c4)

        d.Tables.Add(t)


        Return d
    End Function

    Private Sub InitDG()
        Dim ts As New DataGridTableStyle
        ts.MappingName = "Interface"
        ts.AlternatingBackColor = Color.LightCyan

        Dim tc1 As New DataGridTextBoxColumn
        tc1.MappingName = "IType"
        tc1.HeaderText = "Iter. Type"
        tc1.Width = 100
        ts.GridColumnStyles.Add(tc1)

        Dim tc2 As New DataGridTextBoxColumn
        tc2.MappingName = "IName"
        tc2.HeaderText = "Iter. Name"
        tc2.Width = 100
        ts.GridColumnStyles.Add(tc2)

        ' New for param
        Dim tc3 As New DataGridTextBoxColumn
        tc3.MappingName = "IParam"
        tc3.HeaderText = "Parameter"
        tc3.Width = 100
        ts.GridColumnStyles.Add(tc3)

        Dim tc4 As New DataGridTextBoxColumn
        tc4.MappingName = "IReturn"
        tc4.HeaderText = "Return Type"
        tc4.Width = 100
        ts.GridColumnStyles.Add(tc4)

        DataGrid1.TableStyles.Add(ts)

        DataGrid1.AllowNavigation = False
        DataGrid1.AllowDrop = False
        DataGrid1.AllowSorting = False

        ' The grid is read-only, so rows change only through the Add, Delete and Clear All
        ' buttons.
        DataGrid1.ReadOnly = True

        ' The grid is bound here, during Load; SetInterface binds it again after that.
        DataGrid1.DataSource = DS.Tables(0)

    End Sub

    Private Sub UC_NC_DefineDataInterface_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DS must exist before InitDG binds DS.Tables(0).
        If IsNothing(DS) Then DS = GetDataSet()
        UpdateSample()
        InitDG()
    End Sub

    Private Sub UpdateSample()
        ' A Sub has no return type, so the box is disabled; ButAdd_Click relies on this Enabled
        ' state.
        If rdoSub.Checked Then
            txtReturnType.Enabled = False
        Else
            txtReturnType.Enabled = True
        End If

        ' For example, a Function named GetAll with parameter Customer, return type Integer and
        ' class SomeClass gives "Public Shared Function GetAll(Byref o As Customer) As Integer",
        ' then "Throw New DataNotImplYetException("SomeClass.GetAll")", then "End Function".
        Dim str As String = "Public Shared "

        If rdoFunction.Checked Then
            str &= "Function " + txtInterfaceName.Text + "(Byref o As " & TxtParam.Text & ") As " & txtReturnType.Text & Environment.NewLine
        Else
            str &= "Sub " + txtInterfaceName.Text + "(Byref o As " & TxtParam.Text & ")" & Environment.NewLine
        End If
        str &= "    Throw New DataNotImplYetException(""" + strClassname + "." + txtInterfaceName.Text + """)" & Environment.NewLine

        If rdoFunction.Checked Then
            str &= "End Function"
        Else
            str &= "End Sub"
        End If
        TxtSample.Text = str
    End Sub

   
    Private Sub rdoFunction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFunction.CheckedChanged
        UpdateSample()
    End Sub

    Private Sub rdoSub_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSub.CheckedChanged
        UpdateSample()
    End Sub


    Private Sub txtInterfaceName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterfaceName.TextChanged
        UpdateSample()
    End Sub
    Private Sub TxtParam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtParam.TextChanged
        UpdateSample()
    End Sub
    Private Sub txtReturnType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReturnType.TextChanged
        UpdateSample()
    End Sub

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        ' The checks run in order, and the first failure shows a message, focuses the offending
        ' box and adds nothing.
        If txtInterfaceName.Text = "" Then
            ModGlobal.ExclMsg("You should enter an interface name for this data access operation!")
            txtInterfaceName.Focus()
            Exit Sub
        End If

        If txtReturnType.Enabled = True And txtReturnType.Text = "" Then
            ModGlobal.ExclMsg("You should enter a return type for function!")
            txtReturnType.Focus()
            Exit Sub
        End If

        'name already in use
        Dim dr As DataRow
        ' Names are compared with exact, case-sensitive string equality, so "GetAll" and "getall"
        ' may both be added.
        For Each dr In DS.Tables(0).Rows
            If Convert.ToString(dr.Item("IName")) = txtInterfaceName.Text Then
                ModGlobal.ExclMsg("The Interface Name is already in the list, try another one!")
                txtInterfaceName.Focus()
                Exit Sub
            End If
        Next

        dr = DS.Tables(0).NewRow
        If rdoFunction.Checked Then
            dr.Item("IType") = "Function"
        Else
            dr.Item("IType") = "Sub"
        End If

        dr.Item("IName") = txtInterfaceName.Text
        dr.Item("IParam") = TxtParam.Text

        ' A Sub row stores an empty return type, even if the disabled box still holds text.
        If rdoSub.Checked Then
            dr.Item("IReturn") = ""
        Else
            dr.Item("IReturn") = txtReturnType.Text
        End If
        DS.Tables(0).Rows.Add(dr)
        DataGrid1.Refresh()
    End Sub

    Private Sub ButClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClearAll.Click
        ' The data set object stays the same, so anyone holding it from GetInterface sees the
        ' emptied table.
        DS.Tables(0).Rows.Clear()
        DataGrid1.Refresh()
    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        If DS.Tables(0).Rows.Count = 0 Then Exit Sub
        ' With sorting off, the grid's current row index is also the row's position in the table,
        ' so it can be passed to RemoveAt.
        If DataGrid1.CurrentRowIndex = -1 Then Exit Sub
        DS.Tables(0).Rows.RemoveAt(DataGrid1.CurrentRowIndex)
        DataGrid1.Update()
    End Sub

End Class
