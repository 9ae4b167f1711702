''' <summary>
''' A five-step wizard form for defining a stored-procedure class. Each step is a user control
''' created once with the form and kept in a field, and the same instance is re-added each time its
''' step is shown. ChangeLL shows one control at a time in Panel1 and highlights its link label; the
''' link handlers and Load call it with step numbers 1 to 5. Load hands the form to the finish
''' control before showing step 1.
''' </summary>
Public Class FrmNewSPClassWizard
    Dim UC_NS As New UC_NC_DefineNamespace
    Dim UC_CN As New UC_NC_SP_DefineClassName
    Dim UC_PA As New UC_NC_SP_Parameter
    Dim UC_RT As New UC_NC_SP_Return
    Dim UC_FI As New UC_NC_SP_Finish
    Dim FrmParent As FrmMain

    Public Sub SetParent(f As FrmMain)
        FrmParent = f
    End Sub
    ''' <summary>
    ''' Fills the step controls from a saved profile: the namespace and class-name steps both
    ''' receive the profile's namespace name, and the return step gets the return type before its
    ''' schema rows.
    ''' </summary>
    Public Sub OpenFromFile(o As WELDETOStoredProcedureClassProfile)
        If Not o.ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR Then
            Me.Close()
        End If
        UC_NS.SetNamespace(o.OwnedNamespace.NamespaceName)
        UC_CN.SetClassname(o.OwnedNamespace.NamespaceName, o.StoredProcedureName, o.StoredProcedureName)
        UC_PA.SetSpParameter(o.Parameters.GetClassContentDataSet)
        UC_RT.SetReturnType(o.ReturnType)
        UC_RT.SetReturn(o.ReturnResultSchema.GetClassContentDataSet)
    End Sub

    ''' <summary>
    ''' Resets all five labels to CadetBlue and empties Panel1, then gives the chosen step the
    ''' system control colour and adds its control; an id outside 1 to 5 leaves the panel empty.
    ''' </summary>
    Public Sub ChangeLL(id As Integer)
        LL_DefineNs.BackColor = Color.CadetBlue
        LL_ClassName.BackColor = Color.CadetBlue
        LL_Parameter.BackColor = Color.CadetBlue
        LL_ReturnType.BackColor = Color.CadetBlue
        LL_GC.BackColor = Color.CadetBlue
        Panel1.Controls.Clear()

        Select Case id
            Case 1
                LL_DefineNs.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_NS)
            Case 2
                LL_ClassName.BackColor = SystemColors.Control
                ' Reads the namespace step's current value each time this step opens, so a
                ' namespace edit reaches it on the next visit.
                UC_CN.SetNamespace(UC_NS.GetNamespace)
                Panel1.Controls.Add(UC_CN)
            Case 3
                LL_Parameter.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_PA)
            Case 4
                LL_ReturnType.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_RT)
            Case 5
                LL_GC.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_FI)
        End Select

    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' Paints a green strip 200 pixels wide, starting 30 pixels down, on the form surface.
        e.Graphics.FillRectangle(Brushes.ForestGreen, 0, 30, 200, 600)
    End Sub

    Private Sub LL_DefineNs_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LL_DefineNs.LinkClicked
        ChangeLL(1)
    End Sub


    Private Sub LL_ClassName_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LL_ClassName.LinkClicked
        ChangeLL(2)
    End Sub

    Private Sub LL_Parameter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LL_Parameter.LinkClicked
        ChangeLL(3)
    End Sub

    Private Sub LL_ReturnType_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LL_ReturnType.LinkClicked
        ChangeLL(4)
    End Sub

    Private Sub LL_GC_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LL_GC.LinkClicked
        ChangeLL(5)
    End Sub

    Private Sub FrmNewSPClassWizard_Load(sender As Object, e As EventArgs) Handles Me.Load
        UC_FI.SetParent(Me)
        ChangeLL(1)
    End Sub

    Private Sub FrmNewSPClassWizard_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the wizard without further checks.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Passes generated code to the main form; FrmParent stays Nothing until SetParent has been
    ''' called.
    ''' </summary>
    Public Sub NewCodeWindow(clsName As String, code As String)
        FrmParent.NewCodeWindow(clsName, code)
    End Sub
End Class
