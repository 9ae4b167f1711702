''' <summary>
''' Runs a five-step wizard in which each step link swaps one of five user controls into Panel1
''' through ChangeLL. The controls are created once with the form and reused, so values entered in a
''' step stay when the user switches away and back. Step 2 reads the namespace from step 1 each time
''' it opens. OpenFromFile preloads steps 1, 2, 3 and 5 from a saved profile, and generated code
''' goes through NewCodeWindow to the parent set by SetParent.
''' </summary>
Public Class FrmNewTableClassWizard
    
    Dim UC_NS As New UC_NC_DefineNamespace
    Dim UC_CN As New UC_NC_DefineClassName
    Dim UC_CT As New UC_NC_TB_ClassContent
    Dim UC_ID As New UC_NC_TB_DefineDataInterface
    Dim UC_FI As New UC_NC_TB_Finish
    ''' <summary>
    ''' Stays Nothing until SetParent is called, and NewCodeWindow relies on it.
    ''' </summary>
    Dim FrmParent As FrmMain
    ''' <summary>
    ''' Step 4 (UC_ID) is not filled from the profile; the class name step also receives the
    ''' namespace so both carry the same value.
    ''' </summary>
    Public Sub OpenFromFile(ByVal o As WELDETOTableClassProfile)
        UC_NS.SetNamespace(o.OwnedNamespace.NamespaceName)
        UC_CN.SetClassname(o.OwnedNamespace.NamespaceName, o.ClassName)
        UC_CT.SetClassContent(o.TableContent.GetClassContentDataSet)
        UC_FI.WELDETOClassProfile = o
    End Sub
    Public Sub SetParent(ByVal o As FrmMain)
        FrmParent = o
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_OI.LinkClicked
        ChangeLL(4)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' Paints a strip 200 wide and 600 tall, starting 30 pixels down at the left edge.
        e.Graphics.FillRectangle(Brushes.BlueViolet, 0, 30, 200, 600)
    End Sub
    Public Sub ChangeLL(ByVal id As Int32)
        ' Every link is first reset to violet so that only the chosen step is shown in the control
        ' colour.
        LL_OI.BackColor = Color.Violet
        LL_ClassName.BackColor = Color.Violet
        LL_ClsContent.BackColor = Color.Violet
        LL_GC.BackColor = Color.Violet
        LL_DefineNs.BackColor = Color.Violet
        ' Removing the step control from the panel does not discard it, because the field still
        ' holds it for later visits.
        Panel1.Controls.Clear()
        ' An id outside 1 to 5 leaves the panel empty and every link violet.
        Select Case id
            Case 1
                LL_DefineNs.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_NS)
            Case 2
                LL_ClassName.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_CN)
                ' This runs on every visit, so a namespace changed in step 1 reaches step 2.
                UC_CN.SetNamespace(UC_NS.GetNamespace)
            Case 3
                LL_ClsContent.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_CT)
            Case 4
                LL_OI.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_ID)
            Case 5
                LL_GC.BackColor = SystemColors.Control
                Panel1.Controls.Add(UC_FI)
        End Select
    End Sub
    Private Sub FrmNewTableClassWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeLL(1)
        ' The finish step gets this form so it can call back into NewCodeWindow.
        UC_FI.SetParent(Me)
    End Sub
    Private Sub LL_DefineNs_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_DefineNs.LinkClicked
        ChangeLL(1)
    End Sub
    Private Sub LL_ClsContent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_ClsContent.LinkClicked
        ChangeLL(3)
    End Sub
    Private Sub LL_GC_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_GC.LinkClicked
        ChangeLL(5)
    End Sub
    Private Sub LL_ClassName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_ClassName.LinkClicked
        ChangeLL(2)
    End Sub
    ''' <summary>
    ''' SetParent must have been called first, or FrmParent is Nothing.
    ''' </summary>
    Public Sub NewCodeWindow(ByVal clsName As String, ByVal code As String)
        FrmParent.NewCodeWindow(clsName, code)
    End Sub
End Class
