#Region "Observe/Orient 工程資料設定 "
''' <summary>
''' Holds the project settings: the names and paths that IsValidate checks, the prefix options and
''' the assembly attribute texts. WriteProject's Write creates the folder of each of the three
''' location paths.
''' </summary>
<Serializable()> Public Class WELDETOProjectInfo
    Private m_PrjName As String
    Private m_PrjFile As String
    Private m_DllLocation As String
    Private m_DocLocation As String
    Private m_VBC As String
    Private m_CSC As String
    ''' <summary>
    ''' These defaults apply to new objects only. A project loaded by BinaryFormatter gets its
    ''' stored values instead, because deserialization does not run field initializers.
    ''' </summary>
    Private m_RootNamespace As String = "Obbligato"
    ''' <summary>
    ''' The table prefix and its switch default to "TB_" and on, and the stored-procedure pair below
    ''' follows the same pattern.
    ''' </summary>
    Private m_TbPrefix As String = "TB_"
    Private m_AddTbPrefix As Boolean = True
    Private m_SpPrefix As String = "SP_"
    Private m_AddSpPrefix As Boolean = True
    Private m_AsmVersion As String = "1.0.0.1"
    Private m_AsmTitle As String = "Obbligato C# Library"
    Private m_AsmDescription As String = "Obbligato C# Library"
    Private m_AsmCompany As String = "Sample Author"
    ''' <summary>
    ''' Taken from _ProjectFullName when the object is created.
    ''' </summary>
    Private m_AsmProduct As String = _ProjectFullName
    Private m_AsmCopyright As String = "Sample Works, Copyright 2005, Sample Author"
    Private m_AsmTradeMark As String = "Thanks Alex, Blair, and Casey for a great story."

    ''' <summary>
    ''' Requires the project name, project file, DLL and document locations, and the VB compiler
    ''' path to be non-empty; CSCLocation is not checked. Under VB's =, Nothing counts as empty.
    ''' </summary>
    Public Function IsValidate() As Boolean
        If m_PrjName = "" Then Return False
        If m_PrjFile = "" Then Return False
        If m_DllLocation = "" Then Return False
        If m_DocLocation = "" Then Return False
        If m_VBC = "" Then Return False

        Return True
    End Function

    Public Property ProjectName() As String
        Get
            Return m_PrjName
        End Get
        Set(ByVal Value As String)
            m_PrjName = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds a full file path; WELDETOProject.Write saves the project here after creating its
    ''' folder.
    ''' </summary>
    Public Property ProjectFileLocation() As String
        Get
            Return m_PrjFile
        End Get
        Set(ByVal Value As String)
            m_PrjFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Write treats this as a file path and creates only its folder part.
    ''' </summary>
    Public Property DllOutputLocation() As String
        Get
            Return m_DllLocation
        End Get
        Set(ByVal Value As String)
            m_DllLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' Write handles this the same way, creating the folder part of the path.
    ''' </summary>
    Public Property DocumentLocation() As String
        Get
            Return m_DocLocation
        End Get
        Set(ByVal Value As String)
            m_DocLocation = Value
        End Set
    End Property

    Public Property VBCLocation() As String
        Get
            Return m_VBC
        End Get
        Set(ByVal Value As String)
            m_VBC = Value
        End Set
    End Property

    Public Property CSCLocation() As String
        Get
            Return m_CSC
        End Get
        Set(ByVal Value As String)
            m_CSC = Value
        End Set
    End Property

    Public Property AddTbPrefix() As Boolean
        Get
            Return Me.m_AddTbPrefix
        End Get
        Set(ByVal Value As Boolean)
            m_AddTbPrefix = value
        End Set
    End Property

    Public Property TbPrefix() As String
        Get
            Return m_TbPrefix
        End Get
        Set(ByVal Value As String)
            m_TbPrefix = Value
        End Set
    End Property

    Public Property AddSpPrefix() As Boolean
        Get
            Return Me.m_AddSpPrefix
        End Get
        Set(ByVal Value As Boolean)
            m_AddSpPrefix = value
        End Set
    End Property

    Public Property SpPrefix() As String
        Get
            Return m_SpPrefix
        End Get
        Set(ByVal Value As String)
            m_SpPrefix = Value
        End Set
    End Property

    Public Property AsmVersion() As String
        Get
            Return m_AsmVersion
        End Get
        Set(ByVal Value As String)
            m_AsmVersion = Value
        End Set
    End Property

    Public Property AsmTitle() As String
        Get
            Return m_AsmTitle
        End Get
        Set(ByVal Value As String)
            m_AsmTitle = Value
        End Set
    End Property

    Public Property AsmDescription() As String
        Get
            Return m_AsmDescription
        End Get
        Set(ByVal Value As String)
            m_AsmDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and the next three have no setter, so they keep their initial or deserialized
    ''' values.
    ''' </summary>
    Public ReadOnly Property AsmCompany() As String
        Get
            Return m_AsmCompany
        End Get
    End Property

    Public ReadOnly Property AsmProduct() As String
        Get
            Return m_AsmProduct
        End Get
    End Property

    Public ReadOnly Property AsmCopyright() As String
        Get
            Return m_AsmCopyright
        End Get
    End Property

    Public ReadOnly Property AsmTradeMark() As String
        Get
            Return m_AsmTradeMark
        End Get
    End Property

End Class
#End Region
