Partial Public Class FrmUC_Main_PropertyUpdate
    Public SaveFlag As Boolean = False
    Public Enum PropertyUpdateKind
        PROJECT_NAME
        PROJECT_FILE_LOCATION
        DLL_LOACTION
        DOC_LOACTION
        VBC_LOCATION
        CSC_LOCATION
        ASM_TITLE
        ASM_VERSION
        ASM_DESCRIPTION
    End Enum
    Public NewValue As String
    Public m_UpdateKind As PropertyUpdateKind
    ''' <summary>
    ''' Initializes a new instance of the <see cref="FrmUC_Main_PropertyUpdate"/> class.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Both boxes start with the old value, so Save without editing returns it unchanged. Kinds
    ''' with empty cases keep the browse button hidden, as the designer sets it.
    ''' </summary>
    Public Sub UpdateKind(ByVal kind As PropertyUpdateKind, ByVal caption As String, ByVal oldValue As String)
        m_UpdateKind = kind
        LblNewSetting.Text = caption
        LblOriSetting.Text = caption
        TxtNewSetting.Text = oldValue
        TxtOriSetting.Text = oldValue
        Select Case kind
            Case PropertyUpdateKind.PROJECT_NAME
            Case PropertyUpdateKind.ASM_DESCRIPTION
            Case PropertyUpdateKind.ASM_TITLE
            Case PropertyUpdateKind.ASM_VERSION
            Case PropertyUpdateKind.PROJECT_FILE_LOCATION
                SaveFileDialog1.Filter = "Obbligato Project | *.opx"
                ' The chosen folder does not have to exist yet.
                SaveFileDialog1.CheckPathExists = False
                ' Only the file name is preset, e.g. "C:\out\a.dll" gives "a.dll"; the folder part
                ' is dropped.
                SaveFileDialog1.FileName = System.IO.Path.GetFileName(TxtOriSetting.Text)
                ButBrowse.Visible = True
            Case PropertyUpdateKind.DLL_LOACTION
                SaveFileDialog1.Filter = "Obbligato Output Library | *.dll"
                SaveFileDialog1.CheckPathExists = False
                SaveFileDialog1.FileName = System.IO.Path.GetFileName(TxtOriSetting.Text)
                ButBrowse.Visible = True
            Case PropertyUpdateKind.DOC_LOACTION
                SaveFileDialog1.Filter = "XML files | *.xml"
                SaveFileDialog1.CheckPathExists = False
                SaveFileDialog1.FileName = System.IO.Path.GetFileName(TxtOriSetting.Text)
                ButBrowse.Visible = True
            Case PropertyUpdateKind.VBC_LOCATION
                SaveFileDialog1.Filter = "VB.NET Compiler | *.exe"
                SaveFileDialog1.CheckPathExists = False
                SaveFileDialog1.FileName = System.IO.Path.GetFileName(TxtOriSetting.Text)
                ButBrowse.Visible = True
            Case PropertyUpdateKind.CSC_LOCATION
                SaveFileDialog1.Filter = "C# Compiler | *.exe"
                SaveFileDialog1.CheckPathExists = False
                SaveFileDialog1.FileName = System.IO.Path.GetFileName(TxtOriSetting.Text)
                ButBrowse.Visible = True
        End Select

    End Sub



    ''' <summary>
    ''' Handles the Click event of the ButCancel control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ' The form has no control box, so this button is the usual way to leave without a change.
        SaveFlag = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the ButSave control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' This check applies to every kind, and any non-empty text passes it.
        If TxtNewSetting.Text = "" Then
            ExclMsg("The value of new setting can not be empty!")
            TxtNewSetting.Focus()
        Else
            If Me.m_UpdateKind = PropertyUpdateKind.ASM_VERSION Then
                Dim array() As String = TxtNewSetting.Text.Split(".".ToCharArray)
                If array.Length <> 4 OrElse System.Array.IndexOf(array, "") >= 0 Then
                    ExclMsg("You version number is not validate. Your shuld enter a validate version number such as ""2.0.1.3"" !")
                    TxtNewSetting.Focus()
                    Return
                End If
                For Each value As String In array
                    For Each c As Char In value
                        If Not Char.IsDigit(c) Then
                            ExclMsg("You version number is not validate. Your shuld enter a validate version number such as ""2.0.1.3"" !")
                            TxtNewSetting.Focus()
                            Return
                        End If
                    Next
                Next
            End If
            ' The caller reads SaveFlag and NewValue after the dialog closes, so both are set
            ' before Close; Cancel leaves NewValue untouched.
            SaveFlag = True
            NewValue = Me.TxtNewSetting.Text
            Me.Close()
        End If
    End Sub

    Private Sub ButBrowse_Click(sender As System.Object, e As System.EventArgs) Handles ButBrowse.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The full chosen path replaces the text but is not kept until Save is pressed.
            TxtNewSetting.Text = SaveFileDialog1.FileName
        End If
    End Sub
End Class
