Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System

#Region "Observe/Orient 密碼加密類別 "
Public Class TriDesWorkShop

    ''' <summary>
    ''' Encodes the text as UTF-16 little-endian, two bytes per character. It is used for the data
    ''' being encrypted, so the decryptor must read the result back with the same encoding.
    ''' </summary>
    Public Shared Function C2ByteArrayU(ByRef strInput As String) As Byte()
        Return New UnicodeEncoding().GetBytes(strInput)
    End Function

    ''' <summary>
    ''' Maps each character to one byte by its code, so a 24-character key or IV becomes 24 bytes.
    ''' Convert.ToByte throws OverflowException for any character above code 255.
    ''' </summary>
    Public Shared Function C2ByteArray(ByRef strInput As String) As Byte()
        Dim intCounter As Integer
        Dim tmpAry() As Char = strInput.ToCharArray
        Dim tmpByteArray(tmpAry.Length - 1) As Byte

        For intCounter = 0 To tmpAry.Length - 1
            tmpByteArray(intCounter) = Convert.ToByte(tmpAry(intCounter))
        Next

        Return tmpByteArray
    End Function

    ''' <summary>
    ''' The key and IV must each be exactly 24 characters, as TriDesKeyPair produces. The result is
    ''' the Base64 text of the Triple DES ciphertext of strInput's UTF-16 bytes.
    ''' </summary>
    Public Shared Function TriDESEncryptor(ByVal strKEY As String, ByVal strIV As String, ByRef strInput As String) As String
        If strKEY.Length <> 24 Or strIV.Length <> 24 Then
            Throw New Exception("The key or iv length is not equal to 24")
        End If

        Dim tmpKey() As Byte
        Dim tmpIV() As Byte
        Dim tmpInput() As Byte
        Dim TDESCSP As New TripleDESCryptoServiceProvider
        Dim memStream As MemoryStream
        Dim cryptoEnc As ICryptoTransform
        Dim cryptoStream As CryptoStream

        tmpKey = C2ByteArray(strKEY)
        tmpIV = C2ByteArray(strIV)
        tmpInput = C2ByteArrayU(strInput)

        cryptoEnc = TDESCSP.CreateEncryptor(tmpKey, tmpIV)
        memStream = New MemoryStream(tmpInput.Length)
        cryptoStream = New CryptoStream(memStream, cryptoEnc, CryptoStreamMode.Write)
        cryptoStream.Write(tmpInput, 0, tmpInput.Length)

        ' Closing the CryptoStream writes the final padded block into memStream, so reading
        ' memStream before this would miss it; MemoryStream.ToArray still works after the stream
        ' is closed.
        cryptoStream.Close()

        Return Convert.ToBase64String(memStream.ToArray)

    End Function

    ''' <summary>
    ''' Reverses TriDESEncryptor: it Base64-decodes strInput, decrypts it with the same 24-character
    ''' key and IV, and reads the plaintext back as UTF-16. Input that is not valid Base64 throws
    ''' FormatException.
    ''' </summary>
    Public Shared Function TriDESDescryptor(ByVal strKEY As String, ByVal strIV As String, ByRef strInput As String) As String
        If strKEY.Length <> 24 Or strIV.Length <> 24 Then
            Throw New Exception("The key or iv length is not equal to 24")
        End If

        Dim tmpKey() As Byte
        Dim tmpIV() As Byte
        Dim TDESCSP As New TripleDESCryptoServiceProvider
        Dim cryptoEnc As ICryptoTransform
        Dim memStream As MemoryStream
        Dim dencStream As CryptoStream
        Dim rtnString As String

        tmpKey = C2ByteArray(strKEY)
        tmpIV = C2ByteArray(strIV)
        memStream = New MemoryStream(Convert.FromBase64String(strInput))
        cryptoEnc = TDESCSP.CreateDecryptor(tmpKey, tmpIV)
        dencStream = New CryptoStream(memStream, cryptoEnc, CryptoStreamMode.Read)
        Dim oSTRM As New StreamReader(dencStream, New System.Text.UnicodeEncoding)
        rtnString = oSTRM.ReadToEnd()

        dencStream.Close()

        Return rtnString
    End Function

    ''' <summary>
    ''' Splits the 8-character password into four 2-character pieces P1 to P4 and joins them as P3
    ''' P4 P3 P1 P2 P1 P1 P4 P3 P2 P1 P4, giving 24 characters. For example, "ABCDEFGH" yields
    ''' "EFGHEFABCDABABGHEFCDABGH".
    ''' </summary>
    Private Shared Function TriDesKeyGenerator(ByVal strKey As String) As String
        If strKey.Length <> 8 Then Throw New Exception("The key length must be 8 characters long.")

        ' Only indexes 1 to 4 are filled, one per 2-character piece taken by Mid at positions 1,
        ' 3, 5 and 7.
        Dim KeySecs(5) As String
        Dim tmpRtn As String

        KeySecs(1) = Mid(strKey, 1, 2)
        KeySecs(2) = Mid(strKey, 3, 2)
        KeySecs(3) = Mid(strKey, 5, 2)
        KeySecs(4) = Mid(strKey, 7, 2)

        tmpRtn = KeySecs(3) + KeySecs(4)
        tmpRtn = tmpRtn & KeySecs(3) & KeySecs(1)
        tmpRtn = tmpRtn & KeySecs(2) & KeySecs(1)
        tmpRtn = tmpRtn & KeySecs(1) & KeySecs(4)
        tmpRtn = tmpRtn & KeySecs(3) & KeySecs(2)
        tmpRtn = tmpRtn & KeySecs(1) & KeySecs(4)

        Return tmpRtn

    End Function

    ''' <summary>
    ''' Uses the same split as TriDesKeyGenerator but joins the pieces as P2 P1 P3 P2 P1 P4 P3 P1 P2
    ''' P1 P4 P1. For example, "ABCDEFGH" yields "CDABEFCDABGHEFABCDABGHAB".
    ''' </summary>
    Private Shared Function TriDesIVGenerator(ByVal strKey As String) As String
        If strKey.Length <> 8 Then Throw New Exception("The iv length must be 8 characters long.")

        Dim KeySecs(5) As String
        Dim tmpRtn As String

        KeySecs(1) = Mid(strKey, 1, 2)
        KeySecs(2) = Mid(strKey, 3, 2)
        KeySecs(3) = Mid(strKey, 5, 2)
        KeySecs(4) = Mid(strKey, 7, 2)

        tmpRtn = KeySecs(2) + KeySecs(1)
        tmpRtn = tmpRtn & KeySecs(3) & KeySecs(2)
        tmpRtn = tmpRtn & KeySecs(1) & KeySecs(4)
        tmpRtn = tmpRtn & KeySecs(3) & KeySecs(1)
        tmpRtn = tmpRtn & KeySecs(2) & KeySecs(1)
        tmpRtn = tmpRtn & KeySecs(4) & KeySecs(1)

        Return tmpRtn
    End Function

    ''' <summary>
    ''' Derives both 24-character strings from one password, so the same password always reproduces
    ''' the same key and IV. A password that is not exactly 8 characters long makes the generators
    ''' throw.
    ''' </summary>
    Public Shared Sub TriDesKeyPair(ByVal strPassword As String, ByRef strKEY As String, ByRef strIV As String)

        strKEY = TriDesKeyGenerator(strPassword)
        strIV = TriDesIVGenerator(strPassword)

    End Sub

    Public Shared Sub TriDESLockFile(ByVal strPassword As String, _
                                        ByVal SrcFileName As String, _
                                        ByVal DesFileName As String, _
                                        ByVal DeleteSource As Boolean)
        Dim strKEY As String
        Dim strIV As String
        Dim tmpStrInput As String

        ' This runs before the file check, so a password of the wrong length throws even when the
        ' source file is missing.
        TriDesKeyPair(strPassword, strKEY, strIV)

        If File.Exists(SrcFileName) Then
            Dim Output As StreamWriter
            ' File.OpenText reads the source as UTF-8 text, and the whole content is held in
            ' memory before encryption.
            Dim Input As StreamReader = File.OpenText(SrcFileName)

            tmpStrInput = Input.ReadToEnd
            Input.Close()

            Output = File.CreateText(DesFileName)
            ' The destination holds only the Base64 text, which TriDESUnlockFile reads back. An
            ' existing destination file is overwritten.
            Output.Write(TriDESEncryptor(strKEY, strIV, tmpStrInput))
            Output.Close()

            ' The source is deleted only after the encrypted copy has been written and closed.
            If DeleteSource Then File.Delete(SrcFileName)
        Else
            Throw New FileNotFoundException("I can not find " & SrcFileName & " , please check if file is there.")
        End If
    End Sub

    Public Shared Sub TriDESUnlockFile(ByVal strPassword As String, _
                                        ByVal SrcFileName As String, _
                                        ByVal DesFileName As String, _
                                        ByVal DeleteSource As Boolean)
        Dim strKEY As String
        Dim strIV As String
        Dim tmpStrInput As String

        ' Must use the same password as TriDESLockFile, because the key and IV are derived from
        ' the password alone.
        TriDesKeyPair(strPassword, strKEY, strIV)
        If File.Exists(SrcFileName) Then
            Dim Output As StreamWriter
            Dim Input As StreamReader = File.OpenText(SrcFileName)

            tmpStrInput = Input.ReadToEnd
            Input.Close()

            ' Decrypted before the target is created, so a failure leaves no file open or empty.
            tmpStrInput = TriDESDescryptor(strKEY, strIV, tmpStrInput)
            Output = File.CreateText(DesFileName)
            Output.Write(tmpStrInput)
            Output.Close()

            ' The source is removed only after the decrypted text has been written and closed.
            If DeleteSource Then File.Delete(SrcFileName)
        Else
            Throw New FileNotFoundException("I can not find " & SrcFileName & " , please check if file is there.")
        End If
    End Sub

End Class
#End Region
