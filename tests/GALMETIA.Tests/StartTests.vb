Public Class StartTests
    ''' <summary>Without one of its templates beside the exe the program names it and stops.</summary>
    <Fact>
    Public Sub RefusesToStartWithoutATemplate()
        Dim template = Path.Combine(TemplateFolder(), "Template_SQL.enc")
        File.Move(template, template & ".aside")
        Try
            ' At a start no other window is open.
            For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                f.Dispose()
            Next
            Messages.Clear()
            WithMessages(Sub() GALMETIA.ModMain.WELDETOStart())
            ' Mono's Application.Exit posts a quit message to the first UI thread; take it from there.
            Application.DoEvents()
            Assert.Contains("template for SQL server", Messages.Single())
            Assert.Empty(Application.OpenForms)
        Finally
            File.Move(template & ".aside", template)
        End Try
    End Sub
End Class
