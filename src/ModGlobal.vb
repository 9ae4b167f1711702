Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Holds shared flags, version strings and message-box helpers, and each helper titles its box with
''' the project name and full version.
''' </summary>
Friend Module ModGlobal
    Public SaveAll As Boolean = False
    Public DiscardAll As Boolean = False
    Public _ProjectName As String = "Obbligato"
    Public _MajorVersion As String = "8"
    Public _MinorVersion As String = "0"
    Public _RevVersion As String = " (Build:2021/3/8)"
    ''' <summary>
    ''' Built once when the module is initialised, from the fields declared above it, so later
    ''' changes to those fields do not update this string.
    ''' </summary>
    Public _ProjectFullName As String = "Obbligato " + _MajorVersion + "." + _MinorVersion + "." + _RevVersion
    Public _TemplatePassword As String = "Gm8Tpl21"

    ''' <summary>
    ''' Shows a Critical icon with a single OK button, and the call blocks until the user dismisses
    ''' the box.
    ''' </summary>
    Public Sub ErrMsg(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, _ProjectName + " v." + _MajorVersion + "." + _MinorVersion + "." + _RevVersion)
    End Sub

    Public Sub InfoMsg(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, _ProjectName + " v." + _MajorVersion + "." + _MinorVersion + "." + _RevVersion)
    End Sub

    Public Sub ExclMsg(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _ProjectName + " v." + _MajorVersion + "." + _MinorVersion + "." + _RevVersion)
    End Sub

    ''' <summary>
    ''' Returns MsgBoxResult.Yes or MsgBoxResult.No so that callers can branch on the answer.
    ''' </summary>
    Public Function YesNoMsg(ByVal msg As String) As MsgBoxResult
        Return MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, _ProjectName + " v." + _MajorVersion + "." + _MinorVersion + "." + _RevVersion)
    End Function
End Module
