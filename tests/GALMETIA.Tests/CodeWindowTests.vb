Imports GALMETIA

Public Class CodeWindowTests
    ''' <summary>Close All Documents asks once, and Yes to all saves every unsaved window.</summary>
    <Fact>
    Public Sub YesToAllSavesEveryWindowAfterOneQuestion()
        ' Two unsaved code windows give Close All Documents two windows to ask about.
        Dim main As New FrmMain
        main.Show()
        main.NewCodeWindow("A", "class A {}")
        main.NewCodeWindow("B", "class B {}")
        Dim folder = TempFolder(), asked = 0, saved = 0
        WithDialogs(Sub() main.MenuItemCloseAllDocument.PerformClick(),
                    Sub(f)
                        ' Only the question is a FrmAskHowToDo; each other form is a save dialog.
                        If TypeOf f Is FrmAskHowToDo Then
                            asked += 1
                            Press(f, "Yes to all")
                        Else
                            saved += 1
                            ' Files are named by the order of the save dialogs, A's first, so 1.cs
                            ' holds class A and sorts first in the check below.
                            Choose(f, Path.Combine(folder, saved & ".cs"))
                        End If
                    End Sub)
        Assert.Equal(1, asked)
        Assert.Equal({"class A {}", "class B {}"}, Directory.GetFiles(folder).OrderBy(Function(p) p).Select(Function(p) File.ReadAllText(p)))
        ' The shared Yes-to-all flag is False again after the close, so it does not carry into the
        ' next close.
        Assert.False(ModGlobal.SaveAll)
        main.Dispose()
    End Sub

    ''' <summary>No to all closes every window unsaved, without a save dialog, after one question.</summary>
    <Fact>
    Public Sub NoToAllDiscardsEveryWindowAfterOneQuestion()
        Dim main As New FrmMain
        main.Show()
        main.NewCodeWindow("A", "class A {}")
        main.NewCodeWindow("B", "class B {}")
        Dim seen As New List(Of Form)
        WithDialogs(Sub() main.MenuItemCloseAllDocument.PerformClick(),
                    Sub(f)
                        seen.Add(f)
                        ' Non-question forms are closed, but seen.Single below proves none
                        ' appeared.
                        If TypeOf f Is FrmAskHowToDo Then Press(f, "No to all") Else f.Close()
                    End Sub)
        Assert.IsType(Of FrmAskHowToDo)(seen.Single())
        Assert.Empty(main.MdiChildren)
        ' The shared No-to-all flag is reset in the same way.
        Assert.False(ModGlobal.DiscardAll)
        main.Dispose()
    End Sub
End Class

Public Class CodeWindowMenuTests
    ''' <summary>Copy, Save (the caption drops its star) and the Windows menu, with an entry that brings back each code window.</summary>
    <Fact>
    Public Sub CopySaveAndTheWindowsMenu()
        Dim main As New FrmMain
        main.Show()
        main.NewCodeWindow("A", "class A {}")
        main.NewCodeWindow("B", "class B {}")
        Dim a = main.MdiChildren.OfType(Of FrmClsResult)().First(Function(w) w.Text.StartsWith("A"))
        a.ButCopy.PerformClick()
        Assert.Equal("class A {}", Clipboard.GetText())
        ' Copying does not save, so the caption keeps its star and [Not Saved Yet].
        Assert.Equal("A * [Not Saved Yet]", a.Text)
        Dim file = Path.Combine(TempFolder(), "A.vb")
        ' Button1 saves through a file dialog, and the caption then shows the path with no star.
        WithDialogs(Sub() a.Button1.PerformClick(), Sub(f) Choose(f, file))
        Assert.Equal("class A {}", IO.File.ReadAllText(file))
        Assert.Equal("A [" & file & "]", a.Text)
        main.MenuItemMinimizeAllDocument.PerformClick()
        Assert.True(main.MdiChildren.All(Function(w) w.WindowState = FormWindowState.Minimized))
        ' The first three items of the Windows menu are fixed commands; one numbered entry per
        ' code window follows them.
        Dim entries = main.MenuItemWindows.MenuItems.Cast(Of MenuItem)().Skip(3).ToList()
        Assert.Equal({"1. A", "2. B"}, entries.Select(Function(m) m.Text))
        ' The entry for A restores it, so only B stays minimized.
        entries(0).PerformClick()
        Assert.Equal(FormWindowState.Normal, a.WindowState)
        Assert.Equal(1, main.MdiChildren.Count(Function(w) w.WindowState = FormWindowState.Minimized))
        main.MenuItemShowAllDocument.PerformClick()
        Assert.True(main.MdiChildren.All(Function(w) w.WindowState = FormWindowState.Normal))
        ' "No" closes the windows without saving.
        WithDialogs(Sub() main.MenuItemCloseAllDocument.PerformClick(), Sub(f) Press(f, "No"))
        Assert.Empty(main.MdiChildren)
        ' Only the three fixed items remain once no window is open.
        Assert.Equal(3, main.MenuItemWindows.MenuItems.Count)
        main.Dispose()
    End Sub
End Class
