' Stand-ins for the Windows programs REGEDIT, CMD and WSCRIPT, which are not here. One program,
' copied to each name; the name it was started under picks the part.
Module Stubs
    Sub Main(ByVal Args() As String)
        Select Case IO.Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location)
            Case "REGEDIT" ' REGEDIT /S FILE
                Import(Args(Args.Length - 1))
            Case "CMD" ' CMD /C A & B
                For Each Command As String In String.Join(" ", Args, 1, Args.Length - 1).Split("&"c)
                    Run(Command.Trim())
                Next
            Case "WSCRIPT" ' Windows Script Host can't be had.
                Console.WriteLine("WSCRIPT stand-in: asked to run " & Args(0))
        End Select
    End Sub

    ' Runs one command, waiting for it; a .bat file runs line by line.
    Sub Run(ByVal Command As String)
        Dim Words() As String = Command.Split(New Char() {" "c}, 2)
        If Words(0).ToLower().EndsWith(".bat") Then
            For Each Line As String In IO.File.ReadAllLines(Words(0))
                Run(Line.Trim())
            Next
        Else
            Process.Start(New ProcessStartInfo(Words(0), If(Words.Length > 1, Words(1), "")) With {.UseShellExecute = False}).WaitForExit()
        End If
    End Sub

    ' Imports a REGEDIT4 file: [KEY] creates the key, [-KEY] deletes it with its subkeys,
    ' @="..." sets the key's default value and "NAME"="..." a named string value.
    Sub Import(ByVal File As String)
        Dim Key As RegistryKey = Nothing
        For Each Line As String In IO.File.ReadAllLines(File)
            If Line.StartsWith("[-") Then
                Dim Path As String = Line.Substring(2, Line.Length - 3)
                Root(Path).DeleteSubKeyTree(Path.Substring(Path.IndexOf("\") + 1), False)
            ElseIf Line.StartsWith("[") Then
                Dim Path As String = Line.Substring(1, Line.Length - 2)
                If Key IsNot Nothing Then Key.Close()
                Key = Root(Path).CreateSubKey(Path.Substring(Path.IndexOf("\") + 1))
            ElseIf Line.Contains("=") Then
                Dim Name As String = Line.Substring(0, Line.IndexOf("="))
                Dim Value As String = Line.Substring(Line.IndexOf("=") + 1).Trim(""""c)
                Key.SetValue(If(Name = "@", "", Name.Trim(""""c)), Value.Replace("\""", """").Replace("\\", "\"))
            End If
        Next
        If Key IsNot Nothing Then Key.Close()
    End Sub

    Function Root(ByVal Path As String) As RegistryKey
        Select Case Path.Substring(0, Path.IndexOf("\"))
            Case "HKEY_CLASSES_ROOT" : Return Registry.ClassesRoot
            Case "HKEY_CURRENT_USER" : Return Registry.CurrentUser
            Case "HKEY_USERS" : Return Registry.Users
            Case Else : Return Registry.LocalMachine
        End Select
    End Function
End Module
