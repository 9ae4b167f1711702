''' <summary>
''' Edits the Table Class Prefix or SP Class Prefix row of the Project Info tab: whether the prefix
''' is added (NewFlag) and its text (NewValue).
''' </summary>
Partial Public Class FrmUC_Main_PropertyUpdateForTBSPPrefix
    Public SaveFlag As Boolean = False
    Public NewFlag As Boolean = False
    Public Enum PropertyPrefixUpdateKind
        TABLE_PREFIX
        STORE_PROCEDURE_PREFIX
    End Enum
    Private m_NewValue As String = ""
    Public m_UpdateKind As PropertyPrefixUpdateKind

    Public ReadOnly Property NewValue() As String
        Get
            Return m_NewValue
        End Get
    End Property

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both sides start with the old flag and prefix, so Save without editing returns them
    ''' unchanged.
    ''' </summary>
    Public Sub UpdateKind(ByVal kind As PropertyPrefixUpdateKind, ByVal flag As Boolean, ByVal prefix As String)
        m_UpdateKind = kind
        Select Case kind
            Case PropertyPrefixUpdateKind.TABLE_PREFIX
                LblOriSetting.Text = "Table Class Prefix"
            Case PropertyPrefixUpdateKind.STORE_PROCEDURE_PREFIX
                LblOriSetting.Text = "SP Class Prefix"
        End Select
        LblNewSetting.Text = LblOriSetting.Text
        ChkOriPrefix.Checked = flag
        ChkNewPrefix.Checked = flag
        TxtOriSetting.Text = prefix
        TxtNewSetting.Text = prefix
        TxtNewSetting.Enabled = flag
    End Sub

    Private Sub ChkNewPrefix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNewPrefix.CheckedChanged
        TxtNewSetting.Enabled = ChkNewPrefix.Checked
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        SaveFlag = False
        Me.Close()
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' A prefix that is turned on needs its text; a prefix turned off keeps none.
        If ChkNewPrefix.Checked And TxtNewSetting.Text = "" Then
            ExclMsg("The value of new setting can not be empty!")
            TxtNewSetting.Focus()
        Else
            SaveFlag = True
            NewFlag = ChkNewPrefix.Checked
            If NewFlag Then m_NewValue = TxtNewSetting.Text Else m_NewValue = ""
            Me.Close()
        End If
    End Sub
End Class
