Imports Microsoft.Win32

''' <summary>
''' Drives Form1 through its controls and checks what it shows, how it formats sizes, and which
''' registry keys and icon copy it writes and deletes.
''' </summary>
Public Class DriveTests

    <Fact>
    Public Sub SelectingADrive_ShowsItsInformation()
        Using form As Form1 = ShowForm1()
            ' "/" is the root drive on the Unix machine the tests run on, so it is always in the
            ' list.
            form.lstDrives.SelectedItem = "/"
            Assert.Equal("/", form.lblName.Text)
            Assert.Equal("Actif", form.Label2.Text)
            Assert.Equal("Fixe", form.Label3.Text)
            Assert.Equal(New DriveInfo("/").DriveFormat, form.lblDriveFormat.Text)
            Assert.Matches("^\d+[.,]\d\d (Bytes|KB|MB|GB|TB)$", form.lblTotalFreeSpace.Text)
            Assert.True(form.Button2.Visible AndAlso form.Button3.Visible)
            ' No drive selected, as clearing the list leaves it (Mono's Clear raises no change).
            form.lstDrives.SelectedIndex = -1
            form.lstDrives.Items.Clear()
            ' After the list has been emptied, clicking PictureBox3 must put "/" back into it, so
            ' this click refreshes the drive list.
            Click(form.PictureBox3)
            Assert.Contains("/", form.lstDrives.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub FormatBytes_UsesTheLargestPowerOf1024ThatTheValueExceeds()
        Using form As New Form1()
            ' FormatBytes is private, so it is reached by reflection and given "0.00" as its
            ' number format.
            Dim format As Func(Of Double, String) = Function(n) CStr(GetType(Form1).GetMethod("FormatBytes", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {n, "0.00"}))
            Assert.Equal((0.0).ToString("0.00") & " Bytes", format(0))
            ' 1024 equals 1024 but does not exceed it, so it stays in Bytes, whereas 1536 exceeds
            ' it and gives 1536 / 1024 = 1.5 KB.
            Assert.Equal((1024.0).ToString("0.00") & " Bytes", format(1024))
            Assert.Equal((1.5).ToString("0.00") & " KB", format(1536))
            Assert.Equal((3.0).ToString("0.00") & " TB", format(3 * 1024.0 ^ 4))
        End Using
    End Sub

    <Fact>
    Public Sub SetThenRemoveIconAndLabel_WritesAndDeletesOnlyTheirOwnKeys()
        Try
            ' The four No answers decline the four restart-explorer questions in the expected
            ' Messages, and the two OK answers close the two not-detected notices.
            Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.OK, DialogResult.OK)
                form.lstDrives.SelectedItem = "/"
                form.TextBox2.Text = "Y"
                form.TextBox3.Text = Path.Combine(DataFolder, "test.ico")
                form.TextBox1.Text = "Mon disque"
                Click(form.Apliquer)
                Dim copy As String = Path.Combine(Environment.GetEnvironmentVariable("UserProfile"), "AppData", "local", "DALVEZAIconDisque", "IconeDisqueY.ico")
                Assert.Equal(File.ReadAllBytes(form.TextBox3.Text), File.ReadAllBytes(copy))
                ' The stored path uses backslashes, so they become "/" before it is compared with
                ' the copy's path on Unix.
                Assert.Equal(Path.GetFullPath(copy), Path.GetFullPath(CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\" & DriveIcons & "\Y\DefaultIcon", "", Nothing)).Replace("\", "/")))
                Assert.Equal("Mon disque", Registry.GetValue("HKEY_LOCAL_MACHINE\" & DriveIcons & "\Y\DefaultLabel", "", Nothing))
                ' Only a new label, no icon picked: the icon's copy stays.
                form.TextBox3.Text = ""
                form.TextBox1.Text = "Autre"
                Click(form.Apliquer)
                Assert.True(File.Exists(copy))
                Assert.Equal("Autre", Registry.GetValue("HKEY_LOCAL_MACHINE\" & DriveIcons & "\Y\DefaultLabel", "", Nothing))

                ' Button2 removes only the DefaultIcon key and Button3 only the DefaultLabel key,
                ' so each is checked right after its own click.
                Click(form.Button2)
                Assert.Null(Registry.LocalMachine.OpenSubKey(DriveIcons & "\Y\DefaultIcon"))
                Assert.NotNull(Registry.LocalMachine.OpenSubKey(DriveIcons & "\Y\DefaultLabel"))
                Click(form.Button3)
                Assert.Null(Registry.LocalMachine.OpenSubKey(DriveIcons & "\Y\DefaultLabel"))
                ' A letter never written: Mono keeps answering for a key it deleted.
                form.TextBox2.Text = "X"
                ' Neither key exists for X, so these two clicks give the "Pas d'icone detecté" and
                ' "Pas de Label detecté" notices.
                Click(form.Button2)
                Click(form.Button3)
                Assert.Equal({"Icone changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?",
                              "Icone changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?",
                              "Icone retiré ! Voulez vous redemarrer l'explorer pour afficher les modifications ?",
                              "Label changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?",
                              "Pas d'icone detecté", "Pas de Label detecté"}, dialogs.Messages)
            End Using
        Finally
            ' Runs even when an assertion fails, so the Y key does not carry over to the next run.
            ' The False argument keeps this from throwing when the key is already gone.
            Registry.LocalMachine.DeleteSubKeyTree(DriveIcons & "\Y", False)
        End Try
    End Sub

    <Fact>
    Public Sub ApplyingWithoutADrive_AsksForOne()
        ' One OK answer for the single message that applying without a selected drive shows.
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.OK)
            Click(form.Apliquer)
            Assert.Equal({"Tu dois selectionner un lecteur"}, dialogs.Messages)
        End Using
    End Sub

End Class
