' Stand-in for the COM object WScript.Shell, which can't be had outside Windows: CreateObject
' finds it by its ProgId.
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("WScript.Shell")>
Public Class WshShell

    ''' <summary>
    ''' Starts the command as Windows would: the program is looked for in this program's folder,
    ''' then on PATH, with ".exe" added to a name that has no extension. Waits for it when asked
    ''' and returns its exit code (0 when not waiting).
    ''' </summary>
    Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
        Dim args As List(Of String) = SplitCommandLine(command)
        Dim program As String = args(0)
        If Path.GetExtension(program) = "" Then program &= ".exe"
        If Not Path.IsPathRooted(program) Then
            Dim folders As New List(Of String) From {AppDomain.CurrentDomain.BaseDirectory}
            folders.AddRange(If(Environment.GetEnvironmentVariable("PATH"), "").Split(Path.PathSeparator))
            program = folders.Select(Function(f) Path.Combine(f, program)).FirstOrDefault(AddressOf File.Exists)
            If program Is Nothing Then Throw New FileNotFoundException("The system cannot find the file specified.", args(0))
        End If

        ' Mono splits Arguments the way a shell does, so each argument goes in double quotes with
        ' its backslashes and quotes escaped.
        Dim arguments As String = String.Join(" ", args.Skip(1).Select(Function(a) """" & a.Replace("\", "\\").Replace("""", "\""") & """"))
        Dim startInfo As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False}
        If windowStyle = 0 Then startInfo.WindowStyle = ProcessWindowStyle.Hidden
        Using process As Process = Process.Start(startInfo)
            If Not waitOnReturn Then Return 0
            process.WaitForExit()
            Return process.ExitCode
        End Using
    End Function

    ''' <summary>Splits a command line by the rules of Windows' CommandLineToArgvW.</summary>
    Private Shared Function SplitCommandLine(command As String) As List(Of String)
        Dim args As New List(Of String)
        Dim current As New StringBuilder()
        Dim started As Boolean = False
        Dim quoted As Boolean = False
        Dim i As Integer = 0
        While i < command.Length
            Dim c As Char = command(i)
            If c = "\"c Then
                Dim slashes As Integer = 0
                While i < command.Length AndAlso command(i) = "\"c
                    slashes += 1
                    i += 1
                End While
                If i < command.Length AndAlso command(i) = """"c Then
                    current.Append("\"c, slashes \ 2)
                    If slashes Mod 2 = 1 Then
                        current.Append(""""c)
                        i += 1
                    End If
                Else
                    current.Append("\"c, slashes)
                End If
                started = True
                Continue While
            ElseIf c = """"c Then
                If quoted AndAlso i + 1 < command.Length AndAlso command(i + 1) = """"c Then
                    current.Append(""""c)
                    i += 1
                Else
                    quoted = Not quoted
                End If
                started = True
            ElseIf Char.IsWhiteSpace(c) AndAlso Not quoted Then
                If started Then args.Add(current.ToString())
                current.Clear()
                started = False
            Else
                current.Append(c)
                started = True
            End If
            i += 1
        End While
        If started Then args.Add(current.ToString())
        Return args
    End Function

End Class
