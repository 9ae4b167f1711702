Public Class StartTests
    ''' <summary>Job 1: without one of its templates beside the exe the program names it and stops.</summary>
    <Fact>
    Public Sub RefusesToStartWithoutATemplate()
        Dim template = Path.Combine(TemplateFolder(), "Template_SQL.enc")
        File.Move(template, template & ".aside")
        Try
            Messages.Clear()
            ' The program's own thread, as at a start: Application.Exit ends that thread's loop.
            Dim program As New Threading.Thread(Sub() WithMessages(Sub() GALMETIA.ModMain.WELDETOStart()))
            program.SetApartmentState(Threading.ApartmentState.STA)
            program.Start()
            program.Join()
            ' Mono posts Exit's quit message to its first UI thread's queue; take it from there.
            Application.DoEvents()
            Assert.Contains("template for SQL server", Messages.Single())
            Assert.Empty(Application.OpenForms)
        Finally
            File.Move(template & ".aside", template)
        End Try
    End Sub
End Class
