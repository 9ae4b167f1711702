Public Class StartTests
    ''' <summary>Job 1: without its templates beside the exe the program names the missing one and stops.</summary>
    <Fact>
    Public Sub RefusesToStartWithoutTemplates()
        Dim templates = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "_Template")
        Dim aside = templates & ".aside"
        If Directory.Exists(templates) Then Directory.Move(templates, aside)
        Try
            Messages.Clear()
            ' The program's own thread, as at a start: Application.Exit ends that thread's loop.
            Dim program As New Threading.Thread(Sub() WithMessages(Sub() GALMETIA.ModMain.WELDETOStart()))
            program.SetApartmentState(Threading.ApartmentState.STA)
            program.Start()
            program.Join()
            ' Mono posts Exit's quit message to its first UI thread's queue; take it from there.
            Application.DoEvents()
            Assert.Contains("BASE class generator (VB.NET)", Messages.Single())
            Assert.Empty(Application.OpenForms)
        Finally
            If Directory.Exists(aside) Then Directory.Move(aside, templates)
        End Try
    End Sub
End Class
