''' <summary>
''' Abstract, serializable base for a class profile. It holds the profile kind (table or stored
''' procedure), the owning namespace, the class name, a timestamp and a description as plain get/set
''' properties with no checks. Subclasses must supply ToCode_CS, which takes an indent level and a
''' tab size and returns generated text. The return-type enum lets the Java generator emit a Row
''' class only for RECORDSET. The enum values are set explicitly, so reordering the members would
''' not change the stored integers.
''' </summary>
<Serializable()> Public MustInherit Class WELDETOClassProfile


#Region " Member "

    Protected m_Type As WELDETOClassProfileType
    Protected m_Namespace As WELDETONamespace
    Protected m_Classname As String
    Protected m_TimeStamp As String
    Protected m_Description As String

    Public Enum WELDETOClassProfileType
        TABLE = 0
        STORED_PROCEDURE = 1
    End Enum

    Public Enum WELDETOClassProfileReturnType
        VOID = 0
        SCALAR = 1
        RECORDSET = 2
    End Enum

#End Region

#Region " Property "

    Public Property ClassProfileType() As WELDETOClassProfileType
        Get
            Return m_Type
        End Get
        Set(ByVal Value As WELDETOClassProfileType)
            m_Type = Value
        End Set
    End Property

    Public Property OwnedNamespace() As WELDETONamespace
        Get
            Return m_Namespace

        End Get
        Set(ByVal Value As WELDETONamespace)
            m_Namespace = Value
        End Set
    End Property

    Public Property ClassName() As String
        Get
            Return m_Classname
        End Get
        Set(ByVal Value As String)
            m_Classname = Value
        End Set
    End Property

    Public Property TimeStamp() As String
        Get
            Return m_TimeStamp
        End Get

        Set(ByVal Value As String)
            m_TimeStamp = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description

        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property


#End Region

#Region " Function "

    Public MustOverride Function ToCode_CS(ByVal TabIndent As Integer, ByVal TabSize As Integer) As String

#End Region

End Class
