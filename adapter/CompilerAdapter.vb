''' <summary>
''' The compiler adapter that the build dialog runs (shipped in _Template as
''' Obbligato_CSC_Adapter.exe and WELDETO_VBCAdapter.exe). Its five arguments are the compiler, the
''' source file, the DLL to write, its XML documentation and the error file. It compiles the
''' source into a library; the error file stays empty when the build succeeds and holds the
''' compiler's messages when it fails.
''' </summary>
Module CompilerAdapter

    Function Main(ByVal args() As String) As Integer
        If args.Length <> 5 Then
            Console.Error.WriteLine("usage: CompilerAdapter compiler source dll xml errorfile")
            Return 2
        End If
        ' The program writes Windows paths; elsewhere a backslash is a separator too.
        For i As Integer = 0 To args.Length - 1
            If Path.DirectorySeparatorChar <> "\"c Then args(i) = args(i).Replace("\"c, Path.DirectorySeparatorChar)
        Next
        Dim compiler = args(0), source = args(1), dll = args(2), xml = args(3), errorFile = args(4)

        Dim info As New ProcessStartInfo(compiler,
            "/nologo /target:library /r:System.dll /r:System.Data.dll /r:System.Xml.dll" &
            " ""/out:" & dll & """ ""/doc:" & xml & """ """ & source & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        info.CreateNoWindow = True

        Dim messages As String
        Dim exitCode As Integer
        Try
            Using p As Process = Process.Start(info)
                Dim errors = p.StandardError.ReadToEndAsync()
                messages = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                messages &= errors.Result
                exitCode = p.ExitCode
            End Using
        Catch ex As Exception
            messages = "Can not run the compiler " & compiler & ": " & ex.Message
            exitCode = -1
        End Try

        If exitCode = 0 Then
            File.WriteAllText(errorFile, "")
        Else
            If messages.Trim().Length = 0 Then messages = compiler & " failed with exit code " & exitCode & "."
            File.WriteAllText(errorFile, messages)
        End If
        Return exitCode
    End Function
End Module
