Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the user at the program's modal windows: while an action runs, each window that it
''' opens is handed to an answer, which reads it and presses one of its buttons.
''' </summary>
Public Module Ui
    ''' <summary>The text of every message box answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>Runs act; answer gets each form that opens meanwhile, once it is shown.</summary>
    Public Sub WithDialogs(ByVal act As Action, ByVal answer As Action(Of Form))
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim failures As New List(Of Exception)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Visible AndAlso before.Add(f) Then
                                           If IsMessageBox(f) Then Messages.Add(MessageText(f))
                                           ' Answered from the message loop, not from this tick, so that a
                                           ' window which the answer opens in turn is answered too.
                                           Dim shown = f
                                           f.BeginInvoke(New MethodInvoker(Sub()
                                                                               Try
                                                                                   answer(shown)
                                                                               Catch ex As Exception
                                                                                   failures.Add(ex)
                                                                                   shown.Close()
                                                                               End Try
                                                                           End Sub))
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' A failed answer closes its window, so that the action ends, and fails the test here.
        If failures.Count > 0 Then Throw New Exception("A window was not answered: " & failures(0).Message, failures(0))
    End Sub

    <DllImport("libX11")>
    Private Function XSetInputFocus(ByVal display As IntPtr, ByVal window As IntPtr, ByVal revertTo As Integer, ByVal time As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Runs act inside Application.Run with main holding the X input focus, as the program runs on
    ''' a desktop: only then does Mono make main the owner of each dialog that ShowDialog opens.
    ''' </summary>
    Public Sub InMessageLoop(ByVal main As Form, ByVal act As Action)
        Dim display = CType(Type.GetType("System.Windows.Forms.XplatUIX11, System.Windows.Forms").GetField("DisplayHandle", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), IntPtr)
        XSetInputFocus(display, main.Handle, 1, IntPtr.Zero)
        Dim context As New ApplicationContext, failure As Exception = Nothing
        main.BeginInvoke(New MethodInvoker(Sub()
                                               Try
                                                   act()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                               context.ExitThread()
                                           End Sub))
        Application.Run(context)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Answers every message box with OK or Yes and leaves other forms open.</summary>
    Public Sub WithMessages(ByVal act As Action)
        WithDialogs(act, Sub(f) If IsMessageBox(f) Then Press(f, "OK", "Yes"))
    End Sub

    Public Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Public Function MessageText(ByVal f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>Clicks the first button whose caption, without its access key, is one of texts.</summary>
    Public Sub Press(ByVal f As Form, ByVal ParamArray texts() As String)
        For Each t In texts
            Dim b = FindButton(f, t)
            If b IsNot Nothing Then b.PerformClick() : Exit Sub
        Next
        Throw New InvalidOperationException("No button " & String.Join("/", texts) & " on " & f.Text)
    End Sub

    Private Function FindButton(ByVal c As Control, ByVal text As String) As Button
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return CType(child, Button)
            Dim found = FindButton(child, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Calls a private member of the program's own code, as its event wiring would.</summary>
    Public Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim m = t.GetMethods(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static).
            First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(If(TypeOf target Is Type, Nothing, target), args)
    End Function
End Module

Public Module FileDialogs
    ''' <summary>Types a full path into a file dialog's file name box and presses its Save or Open button.</summary>
    Public Sub Choose(ByVal f As Form, ByVal path As String)
        Dim name = f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
        name.Text = path
        Press(f, "Save", "Open")
    End Sub
End Module
