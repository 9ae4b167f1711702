Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Friend Module ModMain


    ''' <summary>
    ''' Runs the template management form and shows cryptographic failures in an error box, while
    ''' any other exception propagates.
    ''' </summary>
    Sub Test()
        Try
            Application.Run(New FrmTemplateManagement)
        Catch cryptEx As System.Security.Cryptography.CryptographicException
            ErrMsg(cryptEx.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a serialized project from a fixed file path and opens it in a test form.
    ''' </summary>
    Sub TestUC_Main()
        Dim fsIn As System.IO.FileStream = File.Open("C:\Inetpub\wwwroot\MORE\MoreWELDETO\MoreWELDETO.opx", FileMode.Open, FileAccess.Read)
        Dim bf As New BinaryFormatter
        ' The binder decides which types the stream's type names are mapped to during
        ' deserialization.
        bf.Binder = New WELDETOSerializationBinder
        Dim o As WELDETOProject
        Try
            o = bf.Deserialize(fsIn)
        Finally
            fsIn.Close()
        End Try

        Dim aForm As FrmTest = New FrmTest
        aForm.SetWELDETOProject(o)
        Application.Run(aForm)

    End Sub

    ''' <summary>
    ''' Windows Forms requires a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Sub main()
        WELDETOStart()
    End Sub

    Public Sub WELDETOStart()
        ' Startup ends before the main form is shown if any required file is missing.
        If Not CheckTemplate() Then Application.Exit() : Exit Sub
        Application.Run(New FrmMain)
    End Sub

    ''' <summary>
    ''' Checks four files in a fixed order, and the first missing file is reported while the
    ''' remaining files are not checked.
    ''' </summary>
    Private Function CheckTemplate() As Boolean
        ' For example, an executable in C:\App gives C:\App\_Template\.
        Dim templatePath As String = Path.GetDirectoryName(Application.ExecutablePath) + "\_Template\"
        Dim WELDETOBaseFile As String = templatePath + "Template_WELDETO_Base_VB" + ".enc"
        Dim WELDETOBaseFile_CS As String = templatePath + "Template_WELDETO_Base_CS" + ".enc"
        Dim sqlTemplateFile As String = templatePath + "Template_SQL" + ".enc"
        Dim vbcAdapterFile As String = templatePath + "WELDETO_VBCAdapter" + ".exe"

        If Not File.Exists(WELDETOBaseFile) Then
            ErrMsg("Can't find Obbligato class template for BASE class generator (VB.NET), Obbligato Class Generator can not offer service.")
            Return False
        End If

        If Not File.Exists(WELDETOBaseFile_CS) Then
            ErrMsg("Can't find Obbligato class template for BASE class generator (C#), Obbligato Class Generator can not offer service.")
            Return False
        End If

        If Not File.Exists(sqlTemplateFile) Then
            ErrMsg("Can't find Obbligato class template for SQL server, Obbligato Class Generator can not offer service.")
            Return False
        End If

        If Not File.Exists(vbcAdapterFile) Then
            ErrMsg("Can't find VB Compiler Adapater for Obbligato class generator, Obbligato Class Generator can not offer service.")
            Return False
        End If
        Return True
    End Function
End Module
