Public Class StartTests

    <Fact>
    Public Sub Start_ListsDrivesCreatesIconFolderAndWritesResExe()
        Using form As Form1 = ShowForm1()
            Assert.Contains("/", form.lstDrives.Items.Cast(Of String))
            Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("UserProfile"), "AppData", "local", "DALVEZAIconDisque")
            Assert.True(File.Exists(Path.Combine(folder, "res.exe")))
            Assert.Equal(5, form.TabControl1.TabPages.Count)
        End Using
    End Sub

End Class
