<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblTotalFreeSpace = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblIsReady = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDriveType = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDriveFormat = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstDrives = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Apliquer = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtraireToutesLesIconesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchTb = New System.Windows.Forms.TextBox()
        Me.pic44 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SearchBtn = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.pic42 = New System.Windows.Forms.PictureBox()
        Me.pic43 = New System.Windows.Forms.PictureBox()
        Me.pic41 = New System.Windows.Forms.PictureBox()
        Me.pic36 = New System.Windows.Forms.PictureBox()
        Me.pic35 = New System.Windows.Forms.PictureBox()
        Me.pic34 = New System.Windows.Forms.PictureBox()
        Me.pic33 = New System.Windows.Forms.PictureBox()
        Me.pic40 = New System.Windows.Forms.PictureBox()
        Me.pic32 = New System.Windows.Forms.PictureBox()
        Me.pic31 = New System.Windows.Forms.PictureBox()
        Me.pic30 = New System.Windows.Forms.PictureBox()
        Me.pic29 = New System.Windows.Forms.PictureBox()
        Me.pic28 = New System.Windows.Forms.PictureBox()
        Me.pic27 = New System.Windows.Forms.PictureBox()
        Me.pic26 = New System.Windows.Forms.PictureBox()
        Me.pic25 = New System.Windows.Forms.PictureBox()
        Me.pic24 = New System.Windows.Forms.PictureBox()
        Me.pic23 = New System.Windows.Forms.PictureBox()
        Me.pic22 = New System.Windows.Forms.PictureBox()
        Me.pic21 = New System.Windows.Forms.PictureBox()
        Me.pic20 = New System.Windows.Forms.PictureBox()
        Me.pic19 = New System.Windows.Forms.PictureBox()
        Me.pic18 = New System.Windows.Forms.PictureBox()
        Me.pic17 = New System.Windows.Forms.PictureBox()
        Me.pic16 = New System.Windows.Forms.PictureBox()
        Me.pic15 = New System.Windows.Forms.PictureBox()
        Me.pic14 = New System.Windows.Forms.PictureBox()
        Me.pic13 = New System.Windows.Forms.PictureBox()
        Me.pic12 = New System.Windows.Forms.PictureBox()
        Me.pic11 = New System.Windows.Forms.PictureBox()
        Me.pic10 = New System.Windows.Forms.PictureBox()
        Me.pic9 = New System.Windows.Forms.PictureBox()
        Me.pic37 = New System.Windows.Forms.PictureBox()
        Me.pic6 = New System.Windows.Forms.PictureBox()
        Me.pic7 = New System.Windows.Forms.PictureBox()
        Me.pic8 = New System.Windows.Forms.PictureBox()
        Me.pic5 = New System.Windows.Forms.PictureBox()
        Me.pic38 = New System.Windows.Forms.PictureBox()
        Me.pic4 = New System.Windows.Forms.PictureBox()
        Me.pic3 = New System.Windows.Forms.PictureBox()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.pic39 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Buttonrep = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Buttoni = New System.Windows.Forms.Button()
        Me.texti = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.textrep = New System.Windows.Forms.TextBox()
        Me.icopic2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.butico = New System.Windows.Forms.Button()
        Me.butexe = New System.Windows.Forms.Button()
        Me.textcheminexe = New System.Windows.Forms.TextBox()
        Me.Textcheminicon = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.IconPicBox = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.pic44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icopic2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTotalFreeSpace
        '
        Me.lblTotalFreeSpace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalFreeSpace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalFreeSpace.ForeColor = System.Drawing.Color.White
        Me.lblTotalFreeSpace.Location = New System.Drawing.Point(145, 218)
        Me.lblTotalFreeSpace.Name = "lblTotalFreeSpace"
        Me.lblTotalFreeSpace.Size = New System.Drawing.Size(185, 16)
        Me.lblTotalFreeSpace.TabIndex = 48
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(68, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Espace libre :"
        '
        'lblName
        '
        Me.lblName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(145, 106)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(185, 16)
        Me.lblName.TabIndex = 44
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(68, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Nom :"
        '
        'lblIsReady
        '
        Me.lblIsReady.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIsReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIsReady.Location = New System.Drawing.Point(34, 46)
        Me.lblIsReady.Name = "lblIsReady"
        Me.lblIsReady.Size = New System.Drawing.Size(23, 12)
        Me.lblIsReady.TabIndex = 42
        Me.lblIsReady.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(68, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Prêt :"
        '
        'lblDriveType
        '
        Me.lblDriveType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDriveType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDriveType.Location = New System.Drawing.Point(8, 46)
        Me.lblDriveType.Name = "lblDriveType"
        Me.lblDriveType.Size = New System.Drawing.Size(23, 12)
        Me.lblDriveType.TabIndex = 40
        Me.lblDriveType.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(68, 165)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Type :"
        '
        'lblDriveFormat
        '
        Me.lblDriveFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDriveFormat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDriveFormat.ForeColor = System.Drawing.Color.White
        Me.lblDriveFormat.Location = New System.Drawing.Point(145, 190)
        Me.lblDriveFormat.Name = "lblDriveFormat"
        Me.lblDriveFormat.Size = New System.Drawing.Size(185, 16)
        Me.lblDriveFormat.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(68, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Format :"
        '
        'lstDrives
        '
        Me.lstDrives.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDrives.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDrives.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDrives.ForeColor = System.Drawing.Color.Blue
        Me.lstDrives.FormattingEnabled = True
        Me.lstDrives.HorizontalScrollbar = True
        Me.lstDrives.Location = New System.Drawing.Point(3, 103)
        Me.lstDrives.Name = "lstDrives"
        Me.lstDrives.Size = New System.Drawing.Size(59, 134)
        Me.lstDrives.TabIndex = 34
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(379, 108)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button1.Location = New System.Drawing.Point(369, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 19)
        Me.Button1.TabIndex = 52
        Me.Button1.Text = "Icône"
        Me.ToolTip1.SetToolTip(Me.Button1, "Choisir l'icône")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label1.Location = New System.Drawing.Point(351, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Changer le Label"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(343, 177)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(106, 20)
        Me.TextBox1.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Rentrer le nom du label désiré")
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(60, 44)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(14, 20)
        Me.TextBox2.TabIndex = 55
        Me.TextBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(145, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 16)
        Me.Label2.TabIndex = 56
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(145, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 16)
        Me.Label3.TabIndex = 57
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(80, 44)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(20, 20)
        Me.TextBox3.TabIndex = 58
        Me.TextBox3.Visible = False
        '
        'Apliquer
        '
        Me.Apliquer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Apliquer.Enabled = False
        Me.Apliquer.ForeColor = System.Drawing.Color.Red
        Me.Apliquer.Location = New System.Drawing.Point(343, 214)
        Me.Apliquer.Name = "Apliquer"
        Me.Apliquer.Size = New System.Drawing.Size(106, 22)
        Me.Apliquer.TabIndex = 59
        Me.Apliquer.Text = "Appliquer"
        Me.Apliquer.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(457, 43)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 61
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(13, 79)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(37, 21)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 62
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Actualiser la liste")
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Black
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 105)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(28, 33)
        Me.FlowLayoutPanel1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.FlowLayoutPanel1, "Double clique pour extraire")
        Me.FlowLayoutPanel1.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestToolStripMenuItem, Me.ExtraireToutesLesIconesToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(297, 48)
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Image = CType(resources.GetObject("TestToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.TestToolStripMenuItem.Text = "Double clique sur une icône pour l'extraire"
        '
        'ExtraireToutesLesIconesToolStripMenuItem
        '
        Me.ExtraireToutesLesIconesToolStripMenuItem.Image = CType(resources.GetObject("ExtraireToutesLesIconesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExtraireToutesLesIconesToolStripMenuItem.Name = "ExtraireToutesLesIconesToolStripMenuItem"
        Me.ExtraireToutesLesIconesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.ExtraireToutesLesIconesToolStripMenuItem.Text = "Extraire toutes les icônes"
        '
        'SearchTb
        '
        Me.SearchTb.Location = New System.Drawing.Point(376, 104)
        Me.SearchTb.Name = "SearchTb"
        Me.SearchTb.Size = New System.Drawing.Size(81, 20)
        Me.SearchTb.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.SearchTb, "Entrer un nom pour la recherche")
        '
        'pic44
        '
        Me.pic44.BackColor = System.Drawing.Color.White
        Me.pic44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic44.Enabled = False
        Me.pic44.Location = New System.Drawing.Point(6, 19)
        Me.pic44.Name = "pic44"
        Me.pic44.Size = New System.Drawing.Size(61, 59)
        Me.pic44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic44.TabIndex = 40
        Me.pic44.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic44, "Double clique pour sauvegarder")
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(145, 44)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(199, 33)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 64
        Me.PictureBox5.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(468, 268)
        Me.TabControl1.TabIndex = 65
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Black
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Apliquer)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.PictureBox5)
        Me.TabPage1.Controls.Add(Me.lblDriveType)
        Me.TabPage1.Controls.Add(Me.lblName)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.lblIsReady)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.lstDrives)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.lblTotalFreeSpace)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.lblDriveFormat)
        Me.TabPage1.ForeColor = System.Drawing.Color.Blue
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(460, 242)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Change-Icône-Disque"
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(244, 83)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(83, 19)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Retirer le label"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(145, 83)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 19)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Retirer l'icône"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Black
        Me.TabPage2.Controls.Add(Me.PictureBox16)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.TextBox5)
        Me.TabPage2.Controls.Add(Me.PictureBox7)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.PictureBox6)
        Me.TabPage2.Controls.Add(Me.PictureBox4)
        Me.TabPage2.ForeColor = System.Drawing.Color.Blue
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(460, 242)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Extraction d'icône"
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(130, 153)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(213, 50)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox16.TabIndex = 69
        Me.PictureBox16.TabStop = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(24, 53)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(12, 20)
        Me.TextBox6.TabIndex = 68
        Me.TextBox6.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(365, 53)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(20, 20)
        Me.TextBox5.TabIndex = 66
        Me.TextBox5.Text = "0"
        Me.TextBox5.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(130, 43)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(199, 30)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 65
        Me.PictureBox7.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(147, 79)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(305, 20)
        Me.TextBox4.TabIndex = 8
        '
        'Button4
        '
        Me.Button4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(8, 78)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(135, 21)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "Selectionne un fichier"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(3, 6)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 17)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(457, 43)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Black
        Me.TabPage3.Controls.Add(Me.TextBox8)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.SearchBtn)
        Me.TabPage3.Controls.Add(Me.SearchTb)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(460, 242)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Cherche-Icône"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.Location = New System.Drawing.Point(386, 212)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "<<"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(426, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = ">>"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.Location = New System.Drawing.Point(380, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 15)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Page :"
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(376, 142)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(82, 20)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "Plus d'icônes"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'SearchBtn
        '
        Me.SearchBtn.Location = New System.Drawing.Point(376, 142)
        Me.SearchBtn.Name = "SearchBtn"
        Me.SearchBtn.Size = New System.Drawing.Size(81, 20)
        Me.SearchBtn.TabIndex = 9
        Me.SearchBtn.Text = "Recherche"
        Me.SearchBtn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pic44)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox1.Location = New System.Drawing.Point(380, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(74, 83)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(432, 179)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(15, 20)
        Me.TextBox7.TabIndex = 6
        Me.TextBox7.Text = "0"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox10)
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.pic42)
        Me.Panel1.Controls.Add(Me.pic43)
        Me.Panel1.Controls.Add(Me.pic41)
        Me.Panel1.Controls.Add(Me.pic36)
        Me.Panel1.Controls.Add(Me.pic35)
        Me.Panel1.Controls.Add(Me.pic34)
        Me.Panel1.Controls.Add(Me.pic33)
        Me.Panel1.Controls.Add(Me.pic40)
        Me.Panel1.Controls.Add(Me.pic32)
        Me.Panel1.Controls.Add(Me.pic31)
        Me.Panel1.Controls.Add(Me.pic30)
        Me.Panel1.Controls.Add(Me.pic29)
        Me.Panel1.Controls.Add(Me.pic28)
        Me.Panel1.Controls.Add(Me.pic27)
        Me.Panel1.Controls.Add(Me.pic26)
        Me.Panel1.Controls.Add(Me.pic25)
        Me.Panel1.Controls.Add(Me.pic24)
        Me.Panel1.Controls.Add(Me.pic23)
        Me.Panel1.Controls.Add(Me.pic22)
        Me.Panel1.Controls.Add(Me.pic21)
        Me.Panel1.Controls.Add(Me.pic20)
        Me.Panel1.Controls.Add(Me.pic19)
        Me.Panel1.Controls.Add(Me.pic18)
        Me.Panel1.Controls.Add(Me.pic17)
        Me.Panel1.Controls.Add(Me.pic16)
        Me.Panel1.Controls.Add(Me.pic15)
        Me.Panel1.Controls.Add(Me.pic14)
        Me.Panel1.Controls.Add(Me.pic13)
        Me.Panel1.Controls.Add(Me.pic12)
        Me.Panel1.Controls.Add(Me.pic11)
        Me.Panel1.Controls.Add(Me.pic10)
        Me.Panel1.Controls.Add(Me.pic9)
        Me.Panel1.Controls.Add(Me.pic37)
        Me.Panel1.Controls.Add(Me.pic6)
        Me.Panel1.Controls.Add(Me.pic7)
        Me.Panel1.Controls.Add(Me.pic8)
        Me.Panel1.Controls.Add(Me.pic5)
        Me.Panel1.Controls.Add(Me.pic38)
        Me.Panel1.Controls.Add(Me.pic4)
        Me.Panel1.Controls.Add(Me.pic3)
        Me.Panel1.Controls.Add(Me.pic2)
        Me.Panel1.Controls.Add(Me.pic1)
        Me.Panel1.Controls.Add(Me.pic39)
        Me.Panel1.Location = New System.Drawing.Point(8, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 245)
        Me.Panel1.TabIndex = 3
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(81, 152)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(199, 43)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 67
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(92, 86)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(199, 30)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 66
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(356, 50)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 42
        Me.PictureBox8.TabStop = False
        '
        'pic42
        '
        Me.pic42.Location = New System.Drawing.Point(297, 248)
        Me.pic42.Name = "pic42"
        Me.pic42.Size = New System.Drawing.Size(43, 43)
        Me.pic42.TabIndex = 41
        Me.pic42.TabStop = False
        '
        'pic43
        '
        Me.pic43.Location = New System.Drawing.Point(346, 248)
        Me.pic43.Name = "pic43"
        Me.pic43.Size = New System.Drawing.Size(13, 16)
        Me.pic43.TabIndex = 39
        Me.pic43.TabStop = False
        '
        'pic41
        '
        Me.pic41.Location = New System.Drawing.Point(248, 248)
        Me.pic41.Name = "pic41"
        Me.pic41.Size = New System.Drawing.Size(43, 43)
        Me.pic41.TabIndex = 40
        Me.pic41.TabStop = False
        '
        'pic36
        '
        Me.pic36.Location = New System.Drawing.Point(3, 248)
        Me.pic36.Name = "pic36"
        Me.pic36.Size = New System.Drawing.Size(43, 43)
        Me.pic36.TabIndex = 0
        Me.pic36.TabStop = False
        '
        'pic35
        '
        Me.pic35.Location = New System.Drawing.Point(297, 201)
        Me.pic35.Name = "pic35"
        Me.pic35.Size = New System.Drawing.Size(43, 43)
        Me.pic35.TabIndex = 38
        Me.pic35.TabStop = False
        '
        'pic34
        '
        Me.pic34.Location = New System.Drawing.Point(248, 201)
        Me.pic34.Name = "pic34"
        Me.pic34.Size = New System.Drawing.Size(43, 43)
        Me.pic34.TabIndex = 37
        Me.pic34.TabStop = False
        '
        'pic33
        '
        Me.pic33.Location = New System.Drawing.Point(199, 201)
        Me.pic33.Name = "pic33"
        Me.pic33.Size = New System.Drawing.Size(43, 43)
        Me.pic33.TabIndex = 36
        Me.pic33.TabStop = False
        '
        'pic40
        '
        Me.pic40.Location = New System.Drawing.Point(199, 248)
        Me.pic40.Name = "pic40"
        Me.pic40.Size = New System.Drawing.Size(43, 43)
        Me.pic40.TabIndex = 35
        Me.pic40.TabStop = False
        '
        'pic32
        '
        Me.pic32.Location = New System.Drawing.Point(150, 201)
        Me.pic32.Name = "pic32"
        Me.pic32.Size = New System.Drawing.Size(43, 43)
        Me.pic32.TabIndex = 34
        Me.pic32.TabStop = False
        '
        'pic31
        '
        Me.pic31.Location = New System.Drawing.Point(101, 201)
        Me.pic31.Name = "pic31"
        Me.pic31.Size = New System.Drawing.Size(43, 43)
        Me.pic31.TabIndex = 33
        Me.pic31.TabStop = False
        '
        'pic30
        '
        Me.pic30.Location = New System.Drawing.Point(52, 201)
        Me.pic30.Name = "pic30"
        Me.pic30.Size = New System.Drawing.Size(43, 43)
        Me.pic30.TabIndex = 32
        Me.pic30.TabStop = False
        '
        'pic29
        '
        Me.pic29.Location = New System.Drawing.Point(3, 201)
        Me.pic29.Name = "pic29"
        Me.pic29.Size = New System.Drawing.Size(43, 43)
        Me.pic29.TabIndex = 31
        Me.pic29.TabStop = False
        '
        'pic28
        '
        Me.pic28.Location = New System.Drawing.Point(297, 152)
        Me.pic28.Name = "pic28"
        Me.pic28.Size = New System.Drawing.Size(43, 43)
        Me.pic28.TabIndex = 30
        Me.pic28.TabStop = False
        '
        'pic27
        '
        Me.pic27.Location = New System.Drawing.Point(248, 152)
        Me.pic27.Name = "pic27"
        Me.pic27.Size = New System.Drawing.Size(43, 43)
        Me.pic27.TabIndex = 29
        Me.pic27.TabStop = False
        '
        'pic26
        '
        Me.pic26.Location = New System.Drawing.Point(199, 152)
        Me.pic26.Name = "pic26"
        Me.pic26.Size = New System.Drawing.Size(43, 43)
        Me.pic26.TabIndex = 28
        Me.pic26.TabStop = False
        '
        'pic25
        '
        Me.pic25.Location = New System.Drawing.Point(150, 152)
        Me.pic25.Name = "pic25"
        Me.pic25.Size = New System.Drawing.Size(43, 43)
        Me.pic25.TabIndex = 27
        Me.pic25.TabStop = False
        '
        'pic24
        '
        Me.pic24.Location = New System.Drawing.Point(101, 152)
        Me.pic24.Name = "pic24"
        Me.pic24.Size = New System.Drawing.Size(43, 43)
        Me.pic24.TabIndex = 26
        Me.pic24.TabStop = False
        '
        'pic23
        '
        Me.pic23.Location = New System.Drawing.Point(52, 152)
        Me.pic23.Name = "pic23"
        Me.pic23.Size = New System.Drawing.Size(43, 43)
        Me.pic23.TabIndex = 25
        Me.pic23.TabStop = False
        '
        'pic22
        '
        Me.pic22.Location = New System.Drawing.Point(3, 152)
        Me.pic22.Name = "pic22"
        Me.pic22.Size = New System.Drawing.Size(43, 43)
        Me.pic22.TabIndex = 24
        Me.pic22.TabStop = False
        '
        'pic21
        '
        Me.pic21.Location = New System.Drawing.Point(297, 103)
        Me.pic21.Name = "pic21"
        Me.pic21.Size = New System.Drawing.Size(43, 43)
        Me.pic21.TabIndex = 23
        Me.pic21.TabStop = False
        '
        'pic20
        '
        Me.pic20.Location = New System.Drawing.Point(248, 103)
        Me.pic20.Name = "pic20"
        Me.pic20.Size = New System.Drawing.Size(43, 43)
        Me.pic20.TabIndex = 22
        Me.pic20.TabStop = False
        '
        'pic19
        '
        Me.pic19.Location = New System.Drawing.Point(199, 103)
        Me.pic19.Name = "pic19"
        Me.pic19.Size = New System.Drawing.Size(43, 43)
        Me.pic19.TabIndex = 21
        Me.pic19.TabStop = False
        '
        'pic18
        '
        Me.pic18.Location = New System.Drawing.Point(150, 103)
        Me.pic18.Name = "pic18"
        Me.pic18.Size = New System.Drawing.Size(43, 43)
        Me.pic18.TabIndex = 20
        Me.pic18.TabStop = False
        '
        'pic17
        '
        Me.pic17.Location = New System.Drawing.Point(101, 104)
        Me.pic17.Name = "pic17"
        Me.pic17.Size = New System.Drawing.Size(43, 43)
        Me.pic17.TabIndex = 19
        Me.pic17.TabStop = False
        '
        'pic16
        '
        Me.pic16.Location = New System.Drawing.Point(52, 104)
        Me.pic16.Name = "pic16"
        Me.pic16.Size = New System.Drawing.Size(43, 43)
        Me.pic16.TabIndex = 18
        Me.pic16.TabStop = False
        '
        'pic15
        '
        Me.pic15.Location = New System.Drawing.Point(3, 103)
        Me.pic15.Name = "pic15"
        Me.pic15.Size = New System.Drawing.Size(43, 43)
        Me.pic15.TabIndex = 17
        Me.pic15.TabStop = False
        '
        'pic14
        '
        Me.pic14.Location = New System.Drawing.Point(297, 54)
        Me.pic14.Name = "pic14"
        Me.pic14.Size = New System.Drawing.Size(43, 43)
        Me.pic14.TabIndex = 16
        Me.pic14.TabStop = False
        '
        'pic13
        '
        Me.pic13.Location = New System.Drawing.Point(248, 55)
        Me.pic13.Name = "pic13"
        Me.pic13.Size = New System.Drawing.Size(43, 43)
        Me.pic13.TabIndex = 15
        Me.pic13.TabStop = False
        '
        'pic12
        '
        Me.pic12.Location = New System.Drawing.Point(199, 54)
        Me.pic12.Name = "pic12"
        Me.pic12.Size = New System.Drawing.Size(43, 43)
        Me.pic12.TabIndex = 14
        Me.pic12.TabStop = False
        '
        'pic11
        '
        Me.pic11.Location = New System.Drawing.Point(150, 54)
        Me.pic11.Name = "pic11"
        Me.pic11.Size = New System.Drawing.Size(43, 43)
        Me.pic11.TabIndex = 13
        Me.pic11.TabStop = False
        '
        'pic10
        '
        Me.pic10.Location = New System.Drawing.Point(101, 54)
        Me.pic10.Name = "pic10"
        Me.pic10.Size = New System.Drawing.Size(43, 43)
        Me.pic10.TabIndex = 12
        Me.pic10.TabStop = False
        '
        'pic9
        '
        Me.pic9.Location = New System.Drawing.Point(52, 55)
        Me.pic9.Name = "pic9"
        Me.pic9.Size = New System.Drawing.Size(43, 43)
        Me.pic9.TabIndex = 11
        Me.pic9.TabStop = False
        '
        'pic37
        '
        Me.pic37.Location = New System.Drawing.Point(52, 248)
        Me.pic37.Name = "pic37"
        Me.pic37.Size = New System.Drawing.Size(43, 43)
        Me.pic37.TabIndex = 10
        Me.pic37.TabStop = False
        '
        'pic6
        '
        Me.pic6.Location = New System.Drawing.Point(248, 6)
        Me.pic6.Name = "pic6"
        Me.pic6.Size = New System.Drawing.Size(43, 43)
        Me.pic6.TabIndex = 9
        Me.pic6.TabStop = False
        '
        'pic7
        '
        Me.pic7.Location = New System.Drawing.Point(297, 6)
        Me.pic7.Name = "pic7"
        Me.pic7.Size = New System.Drawing.Size(43, 43)
        Me.pic7.TabIndex = 8
        Me.pic7.TabStop = False
        '
        'pic8
        '
        Me.pic8.Location = New System.Drawing.Point(3, 54)
        Me.pic8.Name = "pic8"
        Me.pic8.Size = New System.Drawing.Size(43, 43)
        Me.pic8.TabIndex = 7
        Me.pic8.TabStop = False
        '
        'pic5
        '
        Me.pic5.Location = New System.Drawing.Point(199, 6)
        Me.pic5.Name = "pic5"
        Me.pic5.Size = New System.Drawing.Size(43, 43)
        Me.pic5.TabIndex = 6
        Me.pic5.TabStop = False
        '
        'pic38
        '
        Me.pic38.Location = New System.Drawing.Point(101, 248)
        Me.pic38.Name = "pic38"
        Me.pic38.Size = New System.Drawing.Size(43, 43)
        Me.pic38.TabIndex = 5
        Me.pic38.TabStop = False
        '
        'pic4
        '
        Me.pic4.Location = New System.Drawing.Point(150, 5)
        Me.pic4.Name = "pic4"
        Me.pic4.Size = New System.Drawing.Size(43, 43)
        Me.pic4.TabIndex = 4
        Me.pic4.TabStop = False
        '
        'pic3
        '
        Me.pic3.Location = New System.Drawing.Point(101, 5)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(43, 43)
        Me.pic3.TabIndex = 3
        Me.pic3.TabStop = False
        '
        'pic2
        '
        Me.pic2.Location = New System.Drawing.Point(52, 5)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(43, 43)
        Me.pic2.TabIndex = 2
        Me.pic2.TabStop = False
        '
        'pic1
        '
        Me.pic1.Location = New System.Drawing.Point(3, 5)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(43, 43)
        Me.pic1.TabIndex = 1
        Me.pic1.TabStop = False
        '
        'pic39
        '
        Me.pic39.Location = New System.Drawing.Point(150, 248)
        Me.pic39.Name = "pic39"
        Me.pic39.Size = New System.Drawing.Size(43, 43)
        Me.pic39.TabIndex = 0
        Me.pic39.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Black
        Me.TabPage4.Controls.Add(Me.PictureBox15)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(460, 242)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Change Icône Systeme"
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(3, 101)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(454, 37)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox15.TabIndex = 111
        Me.PictureBox15.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox11)
        Me.GroupBox3.Controls.Add(Me.PictureBox17)
        Me.GroupBox3.Controls.Add(Me.Buttonrep)
        Me.GroupBox3.Controls.Add(Me.Button8)
        Me.GroupBox3.Controls.Add(Me.Buttoni)
        Me.GroupBox3.Controls.Add(Me.texti)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.textrep)
        Me.GroupBox3.Controls.Add(Me.icopic2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.SkyBlue
        Me.GroupBox3.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(446, 93)
        Me.GroupBox3.TabIndex = 109
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Change Icône Dossier:"
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(352, 12)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(88, 77)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 109
        Me.PictureBox11.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(360, 11)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(75, 40)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox17.TabIndex = 112
        Me.PictureBox17.TabStop = False
        '
        'Buttonrep
        '
        Me.Buttonrep.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buttonrep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonrep.ForeColor = System.Drawing.Color.Black
        Me.Buttonrep.Location = New System.Drawing.Point(6, 19)
        Me.Buttonrep.Name = "Buttonrep"
        Me.Buttonrep.Size = New System.Drawing.Size(79, 21)
        Me.Buttonrep.TabIndex = 101
        Me.Buttonrep.Text = "Répertoire"
        Me.Buttonrep.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(360, 57)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 20)
        Me.Button8.TabIndex = 108
        Me.Button8.Text = "Restaurer"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Buttoni
        '
        Me.Buttoni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buttoni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttoni.ForeColor = System.Drawing.Color.Black
        Me.Buttoni.Location = New System.Drawing.Point(6, 58)
        Me.Buttoni.Name = "Buttoni"
        Me.Buttoni.Size = New System.Drawing.Size(79, 20)
        Me.Buttoni.TabIndex = 103
        Me.Buttoni.Text = "Icône"
        Me.Buttoni.UseVisualStyleBackColor = True
        '
        'texti
        '
        Me.texti.Location = New System.Drawing.Point(91, 59)
        Me.texti.Name = "texti"
        Me.texti.ReadOnly = True
        Me.texti.Size = New System.Drawing.Size(174, 20)
        Me.texti.TabIndex = 102
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(271, 59)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 21)
        Me.Button7.TabIndex = 105
        Me.Button7.Text = "Appliquer"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'textrep
        '
        Me.textrep.Location = New System.Drawing.Point(96, 20)
        Me.textrep.Name = "textrep"
        Me.textrep.ReadOnly = True
        Me.textrep.Size = New System.Drawing.Size(169, 20)
        Me.textrep.TabIndex = 100
        '
        'icopic2
        '
        Me.icopic2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.icopic2.Location = New System.Drawing.Point(293, 15)
        Me.icopic2.Name = "icopic2"
        Me.icopic2.Size = New System.Drawing.Size(36, 36)
        Me.icopic2.TabIndex = 104
        Me.icopic2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox12)
        Me.GroupBox2.Controls.Add(Me.butico)
        Me.GroupBox2.Controls.Add(Me.butexe)
        Me.GroupBox2.Controls.Add(Me.textcheminexe)
        Me.GroupBox2.Controls.Add(Me.Textcheminicon)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.IconPicBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 89)
        Me.GroupBox2.TabIndex = 106
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Change Icône fichier exe:"
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(354, 11)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(88, 72)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 110
        Me.PictureBox12.TabStop = False
        '
        'butico
        '
        Me.butico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butico.ForeColor = System.Drawing.Color.Black
        Me.butico.Location = New System.Drawing.Point(6, 59)
        Me.butico.Name = "butico"
        Me.butico.Size = New System.Drawing.Size(38, 20)
        Me.butico.TabIndex = 97
        Me.butico.Text = "Ico"
        Me.butico.UseVisualStyleBackColor = True
        '
        'butexe
        '
        Me.butexe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butexe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butexe.ForeColor = System.Drawing.Color.Black
        Me.butexe.Location = New System.Drawing.Point(6, 19)
        Me.butexe.Name = "butexe"
        Me.butexe.Size = New System.Drawing.Size(38, 20)
        Me.butexe.TabIndex = 96
        Me.butexe.Text = "Exe"
        Me.butexe.UseVisualStyleBackColor = True
        '
        'textcheminexe
        '
        Me.textcheminexe.Location = New System.Drawing.Point(50, 19)
        Me.textcheminexe.Name = "textcheminexe"
        Me.textcheminexe.ReadOnly = True
        Me.textcheminexe.Size = New System.Drawing.Size(217, 20)
        Me.textcheminexe.TabIndex = 0
        '
        'Textcheminicon
        '
        Me.Textcheminicon.Location = New System.Drawing.Point(50, 59)
        Me.Textcheminicon.Name = "Textcheminicon"
        Me.Textcheminicon.ReadOnly = True
        Me.Textcheminicon.Size = New System.Drawing.Size(217, 20)
        Me.Textcheminicon.TabIndex = 1
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(273, 58)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 21)
        Me.Button6.TabIndex = 99
        Me.Button6.Text = "Appliquer"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'IconPicBox
        '
        Me.IconPicBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IconPicBox.Location = New System.Drawing.Point(295, 19)
        Me.IconPicBox.Name = "IconPicBox"
        Me.IconPicBox.Size = New System.Drawing.Size(36, 36)
        Me.IconPicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconPicBox.TabIndex = 98
        Me.IconPicBox.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.Button9)
        Me.TabPage5.Controls.Add(Me.PictureBox23)
        Me.TabPage5.Controls.Add(Me.PictureBox22)
        Me.TabPage5.Controls.Add(Me.PictureBox21)
        Me.TabPage5.Controls.Add(Me.PictureBox20)
        Me.TabPage5.Controls.Add(Me.PictureBox19)
        Me.TabPage5.Controls.Add(Me.PictureBox18)
        Me.TabPage5.Controls.Add(Me.PictureBox14)
        Me.TabPage5.Controls.Add(Me.PictureBox13)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(460, 242)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Change-icône-Pré-défini"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(442, 227)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "A venir"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(395, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Calme c'est les vacances on verra ca plus tard :)"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(60, 109)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'PictureBox23
        '
        Me.PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox23.Location = New System.Drawing.Point(372, 6)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox23.TabIndex = 7
        Me.PictureBox23.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox22.Location = New System.Drawing.Point(320, 6)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox22.TabIndex = 6
        Me.PictureBox22.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox21.Location = New System.Drawing.Point(268, 6)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox21.TabIndex = 5
        Me.PictureBox21.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox20.Location = New System.Drawing.Point(216, 6)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox20.TabIndex = 4
        Me.PictureBox20.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox19.Location = New System.Drawing.Point(164, 6)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox19.TabIndex = 3
        Me.PictureBox19.TabStop = False
        '
        'PictureBox18
        '
        Me.PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox18.Location = New System.Drawing.Point(112, 6)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox18.TabIndex = 2
        Me.PictureBox18.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.Location = New System.Drawing.Point(60, 6)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox14.TabIndex = 1
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Location = New System.Drawing.Point(8, 6)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(46, 50)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.TabIndex = 0
        Me.PictureBox13.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(380, 161)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(16, 20)
        Me.TextBox8.TabIndex = 44
        Me.TextBox8.Text = "0"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(467, 267)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "DALVEZA-Outils-Icônes"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.pic44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icopic2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SearchTb As System.Windows.Forms.TextBox
    Friend WithEvents pic44 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents SearchBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents pic42 As System.Windows.Forms.PictureBox
    Friend WithEvents pic41 As System.Windows.Forms.PictureBox
    Friend WithEvents pic20 As System.Windows.Forms.PictureBox
    Friend WithEvents pic19 As System.Windows.Forms.PictureBox
    Friend WithEvents pic18 As System.Windows.Forms.PictureBox
    Friend WithEvents pic17 As System.Windows.Forms.PictureBox
    Friend WithEvents pic16 As System.Windows.Forms.PictureBox
    Friend WithEvents pic15 As System.Windows.Forms.PictureBox
    Friend WithEvents pic14 As System.Windows.Forms.PictureBox
    Friend WithEvents pic13 As System.Windows.Forms.PictureBox
    Friend WithEvents pic12 As System.Windows.Forms.PictureBox
    Friend WithEvents pic11 As System.Windows.Forms.PictureBox
    Friend WithEvents pic10 As System.Windows.Forms.PictureBox
    Friend WithEvents pic9 As System.Windows.Forms.PictureBox
    Friend WithEvents pic37 As System.Windows.Forms.PictureBox
    Friend WithEvents pic6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic8 As System.Windows.Forms.PictureBox
    Friend WithEvents pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic38 As System.Windows.Forms.PictureBox
    Friend WithEvents pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic39 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Buttonrep As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Buttoni As System.Windows.Forms.Button
    Friend WithEvents texti As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents textrep As System.Windows.Forms.TextBox
    Friend WithEvents icopic2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents butico As System.Windows.Forms.Button
    Friend WithEvents butexe As System.Windows.Forms.Button
    Friend WithEvents textcheminexe As System.Windows.Forms.TextBox
    Friend WithEvents Textcheminicon As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents IconPicBox As System.Windows.Forms.PictureBox
End Class
