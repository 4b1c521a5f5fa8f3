' Lets the user pick a drive and set or remove the icon and label Explorer shows for it, by
' writing DefaultIcon and DefaultLabel keys under HKEY_LOCAL_MACHINE DriveIcons; it can also pull
' icons out of exe and dll files and save them. On load the form checks the OS and runtime
' versions, creates the per-user icon folder, exports the DriveIcons key to a .reg file and writes
' an embedded resource into that folder. Selecting a drive in lstDrives fills the info labels and
' puts its letter in TextBox2, and every registry path below is built from that letter. Apliquer
' copies the picked .ico into IconFolder and points the registry at the copy. Button4 fills
' FlowLayoutPanel1 through ExtractIcons, and IcoList links each PictureBox to its Icon so a
' double-click can save it.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox

    Private Sub Form1_Load() Handles MyBase.Load
        ' Fills lstDrives with each drive's root name, such as "C:\", so lstDrives.Text can later
        ' be passed straight to the DriveInfo constructor.
        Dim drives() As IO.DriveInfo = IO.DriveInfo.GetDrives
        Dim MON_DISQUE As IO.DriveInfo
        For Each MON_DISQUE In drives
            lstDrives.Items.Add(MON_DISQUE.Name)
        Next
    End Sub
    Private Sub lstDrives_SelectedIndexChanged() Handles lstDrives.SelectedIndexChanged
        ' Clearing the list, as the refresh picture does, leaves no drive selected.
        If lstDrives.SelectedIndex = -1 Then Exit Sub
        ' Only controls placed directly on the form are walked. A label is cleared only if its
        ' name starts with "lbl" and it really is a Label, so values shown for the previous drive
        ' are wiped first.
        For Each l As Control In Me.Controls
            If l.Name.StartsWith("lbl") AndAlso TypeOf l Is Label Then
                l.Text = ""
            End If
        Next
        Dim drive As DriveInfo = New DriveInfo(lstDrives.Text)
        lblName.Text = drive.Name
        ' Reduces a root name such as "D:\" to the bare letter "D". Only names of the form letter,
        ' colon, backslash set TextBox2; any other name leaves it as it was.
        If lblName.Text = "C:\" Then
            TextBox2.Text = "C"
        ElseIf lblName.Text = "A:\" Then
            TextBox2.Text = "A"
        ElseIf lblName.Text = "B:\" Then
            TextBox2.Text = "B"
        ElseIf lblName.Text = "D:\" Then
            TextBox2.Text = "D"
        ElseIf lblName.Text = "E:\" Then
            TextBox2.Text = "E"
        ElseIf lblName.Text = "F:\" Then
            TextBox2.Text = "F"
        ElseIf lblName.Text = "G:\" Then
            TextBox2.Text = "G"
        ElseIf lblName.Text = "H:\" Then
            TextBox2.Text = "H"
        ElseIf lblName.Text = "I:\" Then
            TextBox2.Text = "I"
        ElseIf lblName.Text = "J:\" Then
            TextBox2.Text = "J"
        ElseIf lblName.Text = "K:\" Then
            TextBox2.Text = "K"
        ElseIf lblName.Text = "L:\" Then
            TextBox2.Text = "L"
        ElseIf lblName.Text = "M:\" Then
            TextBox2.Text = "M"
        ElseIf lblName.Text = "N:\" Then
            TextBox2.Text = "N"
        ElseIf lblName.Text = "O:\" Then
            TextBox2.Text = "O"
        ElseIf lblName.Text = "P:\" Then
            TextBox2.Text = "P"
        ElseIf lblName.Text = "Q:\" Then
            TextBox2.Text = "Q"
        ElseIf lblName.Text = "R:\" Then
            TextBox2.Text = "R"
        ElseIf lblName.Text = "S:\" Then
            TextBox2.Text = "S"
        ElseIf lblName.Text = "T:\" Then
            TextBox2.Text = "T"
        ElseIf lblName.Text = "U:\" Then
            TextBox2.Text = "U"
        ElseIf lblName.Text = "V:\" Then
            TextBox2.Text = "V"
        ElseIf lblName.Text = "W:\" Then
            TextBox2.Text = "W"
        ElseIf lblName.Text = "X:\" Then
            TextBox2.Text = "X"
        ElseIf lblName.Text = "Y:\" Then
            TextBox2.Text = "Y"
        ElseIf lblName.Text = "Z:\" Then
            TextBox2.Text = "Z"
        End If
        lblIsReady.Text = drive.IsReady.ToString()
        ' IsReady.ToString() yields "True" or "False", so only "False" shows the inactive text.
        If lblIsReady.Text = "False" Then
            Label2.Text = "Inactif"
        Else
            Label2.Text = "Actif"
        End If
        lblDriveType.Text = drive.DriveType.ToString()
        ' Fixed and Removable get their own wording; every other DriveType value is shown under
        ' its enum name.
        If lblDriveType.Text = "Fixed" Then
            Label3.Text = "Fixe"
        ElseIf lblDriveType.Text = "Removable" Then
            Label3.Text = "Amovible"
        Else
            Label3.Text = lblDriveType.Text
        End If
        ' DriveFormat and TotalFreeSpace are read only for a ready drive. For a drive that is not
        ' ready, those two labels keep the empty text set by the clearing loop above.
        If drive.IsReady = True Then
            lblDriveFormat.Text = drive.DriveFormat
            lblTotalFreeSpace.Text = FormatBytes(drive.TotalFreeSpace)
        End If
        ' These buttons are shown again on every selection, after Apliquer, Button2 or Button3 hid
        ' them.
        Button2.Visible = True
        Button3.Visible = True
    End Sub
    ''' <summary>
    ''' Picks the largest power of 1024 that num_bytes is strictly greater than. For example, 1536
    ''' is first greater than 1024^1, so it gives "1.50 KB". 1024 itself is not greater than 1024^1,
    ''' so it falls to i = 0 and gives "1024.00 Bytes".
    ''' </summary>
    Private Function FormatBytes(ByVal num_bytes As Double, Optional ByVal format_str As String = "0.00") As String
        Dim suffixes() As String = _
            {"Bytes", "KB", "MB", "GB", "TB", _
             "PB", "EB", "ZB", "YB"}
        Dim i As Integer
        For i = suffixes.Length - 1 To 0 Step -1
            If num_bytes > Math.Pow(1024, i) Then
                num_bytes /= Math.Pow(1024, i)
                Return num_bytes.ToString(format_str) & " " & _
                    suffixes(i)
            End If
        Next i
        ' Reached only when num_bytes is 1 or less, for example 0 gives "0.00 Bytes".
        Return num_bytes.ToString(format_str) & " Bytes"
    End Function
    ''' <summary>
    ''' The image format that a file name's extension asks for: .png, .bmp, .jpg or .gif. Nothing
    ''' for .ico or any other extension, which each caller saves in its own default way.
    ''' </summary>
    Private Shared Function ImageFormatOf(ByVal fileName As String) As Imaging.ImageFormat
        ' The extension is lower-cased, so ".PNG" matches too; ".jpeg" is not listed and returns
        ' Nothing.
        Select Case Path.GetExtension(fileName).ToLower()
            Case ".png" : Return Imaging.ImageFormat.Png
            Case ".bmp" : Return Imaging.ImageFormat.Bmp
            Case ".jpg" : Return Imaging.ImageFormat.Jpeg
            Case ".gif" : Return Imaging.ImageFormat.Gif
        End Select
        Return Nothing
    End Function
    Public Shared Sub getFrameworkVersion()
        Dim FWVersion As String = Environment.Version.ToString
        ' Two strings are compared here, not two numbers. A version string such as "2.0.50727"
        ' sorts before "4", while "4.0.30319" sorts after it.
        If FWVersion < "4" Then
            MsgBox("Ta version de framework est la '' " & FWVersion & " '' ... Il est possible que l'utilitaire ne fonctionne pas correctement !", MsgBoxStyle.Critical)
            ' Opens a download page in a browser process after the warning.
            System.Diagnostics.Process.Start("iexplore", "http://www.microsoft.com/fr-fr/download/details.aspx?id=17851")
        End If
    End Sub
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Requires an OS version string starting with "6.1".
        If Not My.Computer.Info.OSVersion.StartsWith("6.1") Then
            MsgBox("Ce programme est concu uniquement pour Windows 7", MsgBoxStyle.Exclamation, "OS invalide")
            Me.Close()
        End If
        Call getFrameworkVersion()
        pic44.SizeMode = PictureBoxSizeMode.StretchImage
        ' The folder must exist before the two writes into it below: the res.exe write in this
        ' method and the icon copy in Apliquer_Click.
        My.Computer.FileSystem.CreateDirectory(IconFolder)
        'Backup reg avant modification
        Dim wSH As Object = CreateObject("WSCript.Shell")
        ' Exports the current DriveIcons key to a .reg file in the working directory. The last
        ' argument makes the call wait for regedit to finish before loading goes on.
        wSH.run("regedit /e ""Sauvegarde-Disques-Icones.reg"" " & "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons", 1, True)
        ' Extraction du fichier ResHacker
        Dim AppDatas As String = My.Application.GetEnvironmentVariable("UserProfile") & "\AppData\local\DALVEZAIconDisque\"
        ' AppDatas is the same folder as IconFolder plus a trailing backslash. The resource is
        ' rewritten on every start, not appended, because the third argument is False.
        My.Computer.FileSystem.WriteAllBytes(AppDatas & "res.exe", My.Resources.res, False)
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim DlgOpenFile As New OpenFileDialog
        DlgOpenFile.DefaultExt = "ico"
        DlgOpenFile.Filter = "Fichier ico (*.ico)|*.ico"
        DlgOpenFile.FilterIndex = 1
        ' TextBox3 holds the source path that Apliquer_Click copies from. Cancelling leaves
        ' TextBox3, the preview and Apliquer as they were.
        If DlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim CheminIcone As String
            CheminIcone = DlgOpenFile.FileName
            TextBox3.Text = CheminIcone
            PictureBox1.ImageLocation = CheminIcone
            Apliquer.Enabled = True
        Else
            Exit Sub
        End If
    End Sub
    Private Sub Apliquer_Click(sender As System.Object, e As System.EventArgs) Handles Apliquer.Click
        ' Each drive letter keeps its own copy named IconeDisque plus the letter, e.g.
        ' IconeDisqueD.ico for drive D. The registry points at this copy, not at the file the user
        ' picked. The copy is replaced only when a new icon was picked.
        If TextBox3.Text <> "" AndAlso My.Computer.FileSystem.FileExists(IconFolder & "\IconeDisque" & TextBox2.Text & ".ico") = True Then
            Kill(IconFolder & "\IconeDisque" & TextBox2.Text & ".ico")
        End If
        ' When no new icon was picked, the existing copy is kept, and an earlier registry value
        ' still points at it.
        If TextBox3.Text <> "" Then
            FileCopy(TextBox3.Text, IconFolder + "\IconeDisque" & TextBox2.Text & ".ico")
        End If
        If TextBox2.Text = "" Then
            MsgBox("Tu dois selectionner un lecteur")
        Else
            Dim CheminIconeDisque As String = IconFolder & "\IconeDisque" & TextBox2.Text & ".ico"
            ' Both subkeys are created on every apply, even when only one value is written.
            ' Button2 and Button3 therefore find them afterwards.
            Key = My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text & "\DefaultIcon\")
            Key.Close()
            Key = My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text & "\DefaultLabel\")
            Key.Close()
            If TextBox3.Text <> "" Then
                ' An empty value name writes the key's default value, which is the one holding the
                ' icon path or the label text.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text & "\DefaultIcon\", "", CheminIconeDisque)
            End If
            If TextBox1.Text <> "" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text & "\DefaultLabel\", "", TextBox1.Text)
            End If
            Dim reponse As Long = MsgBox("Icone changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?", MsgBoxStyle.YesNo)
            If reponse = vbYes Then
                Call Restart()
            Else
            End If
            ' Locks the form until a drive is selected again; lstdrive_TextChanged re-enables
            ' Button1 and TextBox1, and lstDrives_SelectedIndexChanged shows Button2 and Button3.
            Button1.Enabled = False
            TextBox1.Enabled = False
            Button2.Visible = False
            Button3.Visible = False
        End If
    End Sub
    Private Sub RetirerLiconeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub RetirerLeLabelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub Restart()
        ' Ends every process named explorer; nothing here starts it again.
        For Each proc As Process In Process.GetProcessesByName("explorer")
            proc.Kill()
        Next
    End Sub
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Lets a label-only change be applied without picking an icon first.
        Apliquer.Enabled = True
    End Sub
    Private Sub lblIsReady_Click(sender As System.Object, e As System.EventArgs) Handles lblIsReady.Click
    End Sub
    Private Sub QuitterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Call Restart()
    End Sub
    Private Sub OptionsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Options.ShowDialog()
    End Sub
    Private Sub AProposToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        apropos.ShowDialog()
    End Sub
    Private Sub QuitterToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        Application.Exit()
    End Sub
    Private Sub lstdrive_TextChanged(sender As System.Object, e As System.EventArgs) Handles lstDrives.SelectedIndexChanged
        Button1.Enabled = True
        TextBox1.Enabled = True
    End Sub
    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
        ' Rebuilds the drive list from scratch, so drives added or removed since the form loaded
        ' appear or disappear.
        lstDrives.Items.Clear()
        Dim drives() As IO.DriveInfo = IO.DriveInfo.GetDrives
        Dim MON_DISQUE As IO.DriveInfo
        ' Boucle de sélection
        For Each MON_DISQUE In drives
            ' et on ajoute dans la ListBox
            lstDrives.Items.Add(MON_DISQUE.Name)
        Next
    End Sub
    Private Sub MenuStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If lstDrives.SelectedItem = "" Then
            MsgBox("Choisir un lecteur")
        Else
            Dim editkey As Microsoft.Win32.RegistryKey
            ' The key is opened read-only just to test that it exists, then closed before the
            ' parent is reopened writable.
            editkey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text & "\DefaultIcon\", False)
            If editkey Is Nothing Then
                MessageBox.Show("Pas d'icone detecté")
            Else
                editkey.Close()
                Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text, True)
                ' DeleteSubKeyTree removes DefaultIcon and anything beneath it, leaving
                ' DefaultLabel in place.
                Key.DeleteSubKeyTree("DefaultIcon")
                Key.Close()
                Dim reponse As Long = MsgBox("Icone retiré ! Voulez vous redemarrer l'explorer pour afficher les modifications ?", MsgBoxStyle.YesNo)
                If reponse = vbYes Then
                    Call Restart()
                Else
                End If
            End If
            Button1.Enabled = False
            TextBox1.Enabled = False
            Button2.Visible = False
            Button3.Visible = False
        End If
    End Sub
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If lstDrives.SelectedItem = "" Then
            MsgBox("Choisir un lecteur")
        Else
            Dim editkey As Microsoft.Win32.RegistryKey
            ' Mirrors Button2_Click, but tests and removes the DefaultLabel subkey instead.
            editkey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text & "\DefaultLabel\", False)
            If editkey Is Nothing Then
                MessageBox.Show("Pas de Label detecté")
            Else
                editkey.Close()
                Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" & TextBox2.Text, True)
                Key.DeleteSubKeyTree("DefaultLabel")
                Key.Close()
                Dim reponse As Long = MsgBox("Label changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?", MsgBoxStyle.YesNo)
                If reponse = vbYes Then
                    Call Restart()
                Else
                End If
            End If
            Button1.Enabled = False
            TextBox1.Enabled = False
            Button2.Visible = False
            Button3.Visible = False
        End If
    End Sub
    Private Sub lstDrives_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstDrives.SelectedIndexChanged
    End Sub
    Private Sub PictureBox5_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox5.Click
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Empties both the panel and IcoList together, so no IconInfo from an earlier extraction
        ' keeps the hash of a box that is gone.
        FlowLayoutPanel1.Controls.Clear()
        IcoList.Clear()
        FlowLayoutPanel1.Width = 444
        FlowLayoutPanel1.Height = 134
        PictureBox16.Visible = False
        FlowLayoutPanel1.Visible = True
        Using dlgOpen As OpenFileDialog = New OpenFileDialog()
            dlgOpen.Multiselect = True
            dlgOpen.Title = "Selectionne un fichier"
            dlgOpen.Filter = "(exe / dll) |*.exe; *.dll"
            If dlgOpen.ShowDialog() = DialogResult.OK Then
                ' With several files selected, FileName gives only the first, while FileNames is
                ' walked in full below.
                TextBox4.Text = dlgOpen.FileName
                For Each sFileName As String In dlgOpen.FileNames
                    Call ExtractIcons(sFileName)
                Next
            Else
                ' On cancel the panel stays visible but empty and its back colour is not set.
                Return
            End If
        End Using
        FlowLayoutPanel1.BackColor = Color.White
    End Sub
    Public Sub ExtractIcons(ByVal xPath As String)
        ' With index -1 the result is used as the icon count. Each index from 0 to count - 1 then
        ' gives one icon handle, for example indexes 0, 1 and 2 when the count is 3. A count of 0
        ' adds nothing.
        Dim number As Integer = ExtractIcon(IntPtr.Zero, xPath, -1)
        For i As Integer = 0 To (number - 1)
            Dim Ico As Icon = Icon.FromHandle(ExtractIcon(IntPtr.Zero, xPath, i))
            Dim pb As PictureBox
            pb = New PictureBox
            pb.Size = Ico.Size
            pb.SizeMode = PictureBoxSizeMode.CenterImage
            pb.Image = Ico.ToBitmap
            ' The box's hash code is the key PB_doubleClick compares against to find which Icon
            ' belongs to the clicked box.
            IcoList.Add(New IconInfo With {.IconImage = Ico, .PbHash = pb.GetHashCode})
            FlowLayoutPanel1.Controls.Add(pb)
            AddHandler pb.MouseEnter, AddressOf PB_Mouseenter
            AddHandler pb.DoubleClick, AddressOf PB_doubleClick
            AddHandler pb.MouseMove, AddressOf PB_Mousemove
            AddHandler pb.MouseLeave, AddressOf PB_Mouseleave
        Next
    End Sub
    Public Sub PB_Mousemove(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.Hand
    End Sub
    Public Sub PB_Mouseleave(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.Default
    End Sub
    Public Sub PB_Mouseenter(ByVal sender As Object, ByVal e As EventArgs)
        Dim oPB As PictureBox
        ' Every control in the panel was added as a PictureBox by ExtractIcons. Clearing the
        ' others' borders leaves only the hovered box framed.
        For Each oPB In FlowLayoutPanel1.Controls
            If oPB IsNot sender AndAlso oPB.BorderStyle <> BorderStyle.None Then
                oPB.BorderStyle = BorderStyle.None
            End If
        Next
        CType(sender, PictureBox).BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub PB_doubleClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The cursor returns to default when the pointer leaves the box, through PB_Mouseleave.
        Me.Cursor = Cursors.AppStarting
        For Each ii As IconInfo In IcoList
            If ii.PbHash = sender.GetHashCode Then
                ' Only the double-clicked entry's bitmap is made, and that is what gets saved.
                PictureBox6.Image = ii.IconImage.ToBitmap
                Dim sfd As New SaveFileDialog
                sfd.Title = "Sauvegarde du fichier"
                sfd.FileName = "extraction icone"
                sfd.Filter = "Fichier ico|*.ico|Fichier bmp|*.bmp|Fichier png|*.png|Fichier jpg|*.jpg|Fichier gif|*.gif"
                If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The extension of the chosen name selects the format; .ico writes the icon
                    ' itself, and any other extension gets PNG.
                    If Path.GetExtension(sfd.FileName).ToLower() = ".ico" Then
                        Using stream As New FileStream(sfd.FileName, FileMode.Create)
                            ' Icon.Save writes the icon data itself, not the bitmap held by
                            ' PictureBox6.
                            ii.IconImage.Save(stream)
                        End Using
                    Else
                        ' The binary If takes ImageFormatOf's result unless it is Nothing. So
                        ' .bmp, .jpg and .gif get their own format, while .png and any unlisted
                        ' extension get PNG.
                        PictureBox6.Image.Save(sfd.FileName, If(ImageFormatOf(sfd.FileName), Imaging.ImageFormat.Png))
                    End If
                End If
            End If
        Next
    End Sub
    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs) Handles TabPage1.Click

    End Sub


    Private WithEvents HttpStuff As New HttpUtility.HttpwebrequestsMain
    ''' <summary>
    ''' Filled by ExtractIcons, emptied by Button4_Click and searched by PB_doubleClick.
    ''' </summary>
    Private IcoList As New List(Of IconInfo)
    ''' <summary>
    ''' Per-user folder holding one IconeDisque&lt;letter&gt;.ico copy per drive; it is created on
    ''' load.
    ''' </summary>
    Private IconFolder As String = My.Application.GetEnvironmentVariable("UserProfile") & "\AppData\local\DALVEZAIconDisque"
    ''' <summary>
    ''' Shared by Apliquer_Click, Button2_Click and Button3_Click; each opens it, uses it and closes
    ''' it within the same call.
    ''' </summary>
    Private Key As Microsoft.Win32.RegistryKey
End Class
