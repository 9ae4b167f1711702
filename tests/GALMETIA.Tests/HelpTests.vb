''' <summary>
''' Help menu checks: each test clicks a menu item on FrmMain, reads the modal dialog's controls
''' from inside the dialog handler while it is open, then closes it so the click returns, and
''' asserts afterwards. The history test selects the second release (index 1) and expects the
''' caption to name that entry's strDate from ClsHistory.GetHistory. The About test expects the
''' product label to contain the program name and major.minor version.
''' </summary>
Public Class HelpTests
    ''' <summary>The release list fills, and selecting a release shows its notes.</summary>
    <Fact>
    Public Sub VersionHistoryShowsTheNotesOfTheSelectedRelease()
        Dim main As New GALMETIA.FrmMain
        Dim releases As Integer, caption As String = Nothing, notes As Integer
        WithDialogs(Sub() main.MenuItemVersion.PerformClick(),
                    Sub(f)
                        Dim h = CType(f, GALMETIA.FrmHistory)
                        releases = h.ListView1.Items.Count
                        h.ListView1.Items(1).Selected = True
                        caption = h.Label1.Text
                        notes = h.ListBox1.Items.Count
                        h.Close()
                    End Sub)
        Assert.True(releases > 2)
        Assert.Equal("Version History of " & GALMETIA.ClsHistory.GetHistory()(1).strDate, caption)
        Assert.True(notes > 0)
        main.Dispose()
    End Sub

    ''' <summary>About names the program and its version and closes with OK.</summary>
    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Dim main As New GALMETIA.FrmMain
        Dim shown As String = Nothing
        WithDialogs(Sub() main.MenuItemAbout.PerformClick(),
                    Sub(f)
                        shown = CType(f, GALMETIA.FrmAbout).LblProduct.Text
                        Press(f, "OK")
                    End Sub)
        Assert.Contains(GALMETIA.ModGlobal._ProjectName, shown)
        Assert.Contains(GALMETIA.ModGlobal._MajorVersion & "." & GALMETIA.ModGlobal._MinorVersion, shown)
        main.Dispose()
    End Sub
End Class
