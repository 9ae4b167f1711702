Imports GALMETIA

''' <summary>The table class wizard's steps and its code generator (hidden, still built).</summary>
Public Class TableClassTests
    ''' <summary>A data set handed to a step after it has loaded is the one its grid shows; a column's accessors use the field that is declared for it.</summary>
    <Fact>
    Public Sub StepsShowTheDataSetHandedInAndAccessorsUseTheDeclaredField()
        Dim content As New UC_NC_TB_ClassContent, contract As New UC_NC_TB_DefineDataInterface
        content.CreateControl()
        contract.CreateControl()
        Assert.NotNull(content.DataGrid1.DataSource)
        Dim table As New WELDETOTableClassProfile With {.ClassName = "Customer", .TableName = "Customer"}
        table.TableContent.AddContent(" @Name", GetType(String), 50, True, "", "name", "", "nvarchar")
        content.SetClassContent(table.TableContent.GetClassContentDataSet)
        Assert.Same(table.TableContent.GetClassContentDataSet.Tables(0), content.DataGrid1.DataSource)
        Dim interfaces = New DataSet()
        interfaces.Tables.Add("Interface")
        contract.SetInterface(interfaces)
        Assert.Same(interfaces.Tables(0), contract.DataGrid1.DataSource)
        content.Dispose()
        contract.Dispose()
        Dim code = New GenerateCode_CS_ForTable(table, 4, 0).ToCodeString()
        Assert.Contains("private string m_Name = null;", code)
        Assert.Contains("return this.m_Name;", code)
        Assert.Contains("this.m_Name = value;", code)
    End Sub
End Class
