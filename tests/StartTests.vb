''' <summary>
''' Checks what Form1 does on load. It lists the drives, creates an icon folder under UserProfile
''' with res.exe in it, builds five tabs, and exports the drive icons registry key to a .reg file in
''' the current directory. ShowForm1 points UserProfile at a new folder each time, so the folder
''' checked here starts empty.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_ListsDrivesCreatesIconFolderAndWritesResExe()
        Using form As Form1 = ShowForm1()
            ' Here the drive list includes the root, /.
            Assert.Contains("/", form.lstDrives.Items.Cast(Of String))
            Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("UserProfile"), "AppData", "local", "DALVEZAIconDisque")
            Assert.True(File.Exists(Path.Combine(folder, "res.exe")))
            Assert.Equal(5, form.TabControl1.TabPages.Count)
        End Using
    End Sub

End Class

Public Class BackupTests

    <Fact>
    Public Sub Start_BacksUpTheDriveIconsKeyThroughRegedit()
        Dim workFolder As String = NewFolder()
        Dim previous As String = Environment.CurrentDirectory
        ' A value with quotes and a backslash checks that the export escapes both, as the .reg
        ' format requires.
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(DriveIcons & "\Q\DefaultLabel")
            key.SetValue("", "Sauvegarde ""test"" C:\x")
            key.Flush() ' Mono writes its registry files later, and regedit is another process.
        End Using
        Try
            ' The backup goes to the current directory, so the directory is switched to an empty
            ' folder and restored in Finally.
            Environment.CurrentDirectory = workFolder
            ShowForm1().Dispose()
            Dim backup As String = File.ReadAllText(Path.Combine(workFolder, "Sauvegarde-Disques-Icones.reg"))
            Assert.StartsWith("Windows Registry Editor Version 5.00", backup)
            Assert.Contains("[HKEY_LOCAL_MACHINE\" & DriveIcons & "\Q\DefaultLabel]" & vbCrLf & "@=""Sauvegarde \""test\"" C:\\x""", backup, StringComparison.OrdinalIgnoreCase)
        Finally
            Environment.CurrentDirectory = previous
            ' False keeps the delete from throwing if the key is already gone.
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(DriveIcons & "\Q", False)
        End Try
    End Sub

End Class
