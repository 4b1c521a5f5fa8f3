' Stand-in for the Windows program regedit, which can't be had outside Windows. It does the one
' thing LorroRex asks of it: "regedit /e <file> <key>" writes that key and its subkeys, with their
' default and named string values, to <file> in the .reg text format. A key that does not exist
' writes no file and exits with 1.

Module Program

    Function Main(args As String()) As Integer
        If args.Length < 3 OrElse Not {"/e", "-e"}.Contains(args(0).ToLowerInvariant()) Then
            Console.Error.WriteLine("usage: regedit /e <file> <key>")
            Return 2
        End If
        Dim keyName As String = args(2).TrimEnd("\"c)
        Dim separator As Integer = keyName.IndexOf("\"c)
        Dim root As RegistryKey = Hive(If(separator < 0, keyName, keyName.Substring(0, separator)))
        Dim key As RegistryKey = If(root Is Nothing OrElse separator < 0, root, root.OpenSubKey(keyName.Substring(separator + 1)))
        If key Is Nothing Then
            Console.Error.WriteLine("Cannot export " & args(1) & ": Error accessing the registry.")
            Return 1
        End If
        Using writer As New StreamWriter(args(1), False, Text.Encoding.Unicode)
            writer.NewLine = vbCrLf
            writer.WriteLine("Windows Registry Editor Version 5.00")
            Export(writer, key, keyName)
            writer.WriteLine()
        End Using
        Return 0
    End Function

    Private Function Hive(name As String) As RegistryKey
        Select Case name.ToUpperInvariant()
            Case "HKEY_LOCAL_MACHINE", "HKLM" : Return Registry.LocalMachine
            Case "HKEY_CURRENT_USER", "HKCU" : Return Registry.CurrentUser
            Case "HKEY_CLASSES_ROOT", "HKCR" : Return Registry.ClassesRoot
            Case "HKEY_USERS", "HKU" : Return Registry.Users
            Case "HKEY_CURRENT_CONFIG", "HKCC" : Return Registry.CurrentConfig
        End Select
        Return Nothing
    End Function

    Private Sub Export(writer As TextWriter, key As RegistryKey, name As String)
        writer.WriteLine()
        writer.WriteLine("[" & name & "]")
        ' The default value comes first, written as @ (Mono leaves it out of GetValueNames).
        If TypeOf key.GetValue("") Is String Then writer.WriteLine("@=" & Quote(CStr(key.GetValue(""))))
        For Each value As String In key.GetValueNames()
            If value <> "" AndAlso key.GetValueKind(value) = RegistryValueKind.String Then
                writer.WriteLine(Quote(value) & "=" & Quote(CStr(key.GetValue(value))))
            End If
        Next
        For Each subKey As String In key.GetSubKeyNames()
            Using child As RegistryKey = key.OpenSubKey(subKey)
                Export(writer, child, name & "\" & subKey)
            End Using
        Next
    End Sub

    Private Function Quote(text As String) As String
        Return """" & text.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

End Module
