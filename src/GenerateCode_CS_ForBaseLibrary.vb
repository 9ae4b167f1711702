''' <summary>
''' Loads the base library template stored beside the executable under _Template and unlocks it into
''' a temporary file. It then reads the text back, deletes the file, and substitutes the connection
''' string and root namespace placeholders.
''' </summary>
Public Class GenerateCode_CS_ForBaseLibrary

    Public Shared Function ToCode(ByVal ConnStr As String, ByVal RootNamespace As String) As String
        Dim templatePath As String = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\_Template"

        ' When the template file is absent, or after ErrMsg reports a CryptographicException, the
        ' function falls through and returns Nothing. VB concatenation in the caller's AddLine
        ' treats that as an empty string.
        If IO.File.Exists(templatePath & "\Template_WELDETO_Base_CS.enc") Then
            Try
                Dim unlockedFilePath = IO.Path.GetTempFileName
                TriDesWorkShop.TriDESUnlockFile(_TemplatePassword, templatePath & "\Template_WELDETO_Base_CS.enc", unlockedFilePath, False)

                Dim tmpString As String
                Dim rd As IO.StreamReader
                Dim fs As IO.FileStream
                fs = System.IO.File.Open(unlockedFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                rd = New IO.StreamReader(fs)
                tmpString = rd.ReadToEnd
                rd.Close()
                fs.Close()
                System.IO.File.Delete(unlockedFilePath)

                ' ConnStr is inserted verbatim, so any escaping has to be done by the caller.
                tmpString = tmpString.Replace("@@@CONNECTION_STRING@@@", ConnStr)
                tmpString = tmpString.Replace("@@@ROOT_NAMESPACE@@@", RootNamespace)

                Return tmpString & vbCrLf & vbCrLf

            Catch ex As System.Security.Cryptography.CryptographicException
                ErrMsg(ex.Message)
            End Try
        End If
    End Function

End Class
