<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainform))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.but_transfer = New System.Windows.Forms.Button()
        Me.rad_apkinstall = New System.Windows.Forms.RadioButton()
        Me.rad_filetransfer = New System.Windows.Forms.RadioButton()
        Me.chk_autotransfer = New System.Windows.Forms.CheckBox()
        Me.ListViewapk = New System.Windows.Forms.ListView()
        Me.file_fullpath = New System.Windows.Forms.ColumnHeader()
        Me.file_name = New System.Windows.Forms.ColumnHeader()
        Me.file_size = New System.Windows.Forms.ColumnHeader()
        Me.file_ext = New System.Windows.Forms.ColumnHeader()
        Me.file_x = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chk_installsystem = New System.Windows.Forms.CheckBox()
        Me.but_about = New System.Windows.Forms.Button()
        Me.but_clear = New System.Windows.Forms.Button()
        Me.com_dest = New System.Windows.Forms.ComboBox()
        Me.inf_rootlabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.inf_sdspace = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.inf_sysspace = New System.Windows.Forms.Label()
        Me.inf_cpu = New System.Windows.Forms.Label()
        Me.inf_deviceidlabel = New System.Windows.Forms.Label()
        Me.inf_android = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.inf_device = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.inf_rooted = New System.Windows.Forms.Label()
        Me.inf_deviceid = New System.Windows.Forms.Label()
        Me.inf_androidlabel = New System.Windows.Forms.Label()
        Me.inf_battery = New System.Windows.Forms.Label()
        Me.inf_userapps = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.inf_sysapps = New System.Windows.Forms.Label()
        Me.but_refresh = New System.Windows.Forms.Button()
        Me.but_log = New System.Windows.Forms.Button()
        Me.but_reboot = New System.Windows.Forms.Button()
        Me.but_recovery = New System.Windows.Forms.Button()
        Me.chk_autoclear = New System.Windows.Forms.CheckBox()
        Me.but_remount = New System.Windows.Forms.Button()
        Me.lab_droptxt = New System.Windows.Forms.Label()
        Me.totalinfo = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chk_confirmdel = New System.Windows.Forms.CheckBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(10)
        Me.PictureBox1.Size = New System.Drawing.Size(146, 116)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'but_transfer
        '
        Me.but_transfer.BackColor = System.Drawing.Color.Black
        Me.but_transfer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_transfer.ForeColor = System.Drawing.Color.White
        Me.but_transfer.Location = New System.Drawing.Point(357, 445)
        Me.but_transfer.Name = "but_transfer"
        Me.but_transfer.Size = New System.Drawing.Size(65, 25)
        Me.but_transfer.TabIndex = 2
        Me.but_transfer.Text = "Transfer"
        Me.but_transfer.UseVisualStyleBackColor = False
        '
        'rad_apkinstall
        '
        Me.rad_apkinstall.AutoSize = True
        Me.rad_apkinstall.Location = New System.Drawing.Point(12, 130)
        Me.rad_apkinstall.Name = "rad_apkinstall"
        Me.rad_apkinstall.Size = New System.Drawing.Size(76, 17)
        Me.rad_apkinstall.TabIndex = 7
        Me.rad_apkinstall.Text = "APK Install"
        Me.rad_apkinstall.UseVisualStyleBackColor = True
        '
        'rad_filetransfer
        '
        Me.rad_filetransfer.AutoSize = True
        Me.rad_filetransfer.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rad_filetransfer.Checked = True
        Me.rad_filetransfer.Location = New System.Drawing.Point(93, 130)
        Me.rad_filetransfer.Name = "rad_filetransfer"
        Me.rad_filetransfer.Size = New System.Drawing.Size(83, 17)
        Me.rad_filetransfer.TabIndex = 8
        Me.rad_filetransfer.TabStop = True
        Me.rad_filetransfer.Text = "File Transfer"
        Me.rad_filetransfer.UseVisualStyleBackColor = True
        '
        'chk_autotransfer
        '
        Me.chk_autotransfer.AutoSize = True
        Me.chk_autotransfer.Location = New System.Drawing.Point(12, 418)
        Me.chk_autotransfer.Name = "chk_autotransfer"
        Me.chk_autotransfer.Size = New System.Drawing.Size(90, 17)
        Me.chk_autotransfer.TabIndex = 9
        Me.chk_autotransfer.Text = "Auto Transfer"
        Me.chk_autotransfer.UseVisualStyleBackColor = True
        '
        'ListViewapk
        '
        Me.ListViewapk.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListViewapk.AllowDrop = True
        Me.ListViewapk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListViewapk.CheckBoxes = True
        Me.ListViewapk.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.file_fullpath, Me.file_name, Me.file_size, Me.file_ext, Me.file_x})
        Me.ListViewapk.FullRowSelect = True
        Me.ListViewapk.GridLines = True
        Me.ListViewapk.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewapk.HotTracking = True
        Me.ListViewapk.HoverSelection = True
        Me.ListViewapk.Location = New System.Drawing.Point(12, 159)
        Me.ListViewapk.MultiSelect = False
        Me.ListViewapk.Name = "ListViewapk"
        Me.ListViewapk.ShowItemToolTips = True
        Me.ListViewapk.Size = New System.Drawing.Size(614, 249)
        Me.ListViewapk.TabIndex = 12
        Me.ListViewapk.UseCompatibleStateImageBehavior = False
        Me.ListViewapk.View = System.Windows.Forms.View.Details
        '
        'file_fullpath
        '
        Me.file_fullpath.Text = ""
        Me.file_fullpath.Width = 20
        '
        'file_name
        '
        Me.file_name.Text = "File"
        Me.file_name.Width = 420
        '
        'file_size
        '
        Me.file_size.Text = "Size"
        Me.file_size.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.file_size.Width = 65
        '
        'file_ext
        '
        Me.file_ext.Text = "Type"
        Me.file_ext.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.file_ext.Width = 55
        '
        'file_x
        '
        Me.file_x.Text = ""
        Me.file_x.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.file_x.Width = 30
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "checked.png")
        Me.ImageList1.Images.SetKeyName(1, "checkednot.png")
        Me.ImageList1.Images.SetKeyName(2, "cross-button.png")
        '
        'chk_installsystem
        '
        Me.chk_installsystem.AutoSize = True
        Me.chk_installsystem.Location = New System.Drawing.Point(220, 131)
        Me.chk_installsystem.Name = "chk_installsystem"
        Me.chk_installsystem.Size = New System.Drawing.Size(100, 17)
        Me.chk_installsystem.TabIndex = 13
        Me.chk_installsystem.Text = "Install to system"
        Me.chk_installsystem.UseVisualStyleBackColor = True
        '
        'but_about
        '
        Me.but_about.BackColor = System.Drawing.Color.Black
        Me.but_about.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_about.ForeColor = System.Drawing.Color.White
        Me.but_about.Location = New System.Drawing.Point(495, 445)
        Me.but_about.Name = "but_about"
        Me.but_about.Size = New System.Drawing.Size(65, 25)
        Me.but_about.TabIndex = 14
        Me.but_about.Text = "About"
        Me.but_about.UseVisualStyleBackColor = False
        '
        'but_clear
        '
        Me.but_clear.AutoSize = True
        Me.but_clear.BackColor = System.Drawing.Color.Black
        Me.but_clear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_clear.ForeColor = System.Drawing.Color.White
        Me.but_clear.Location = New System.Drawing.Point(426, 445)
        Me.but_clear.Name = "but_clear"
        Me.but_clear.Size = New System.Drawing.Size(65, 25)
        Me.but_clear.TabIndex = 15
        Me.but_clear.Text = "Clear"
        Me.but_clear.UseVisualStyleBackColor = False
        '
        'com_dest
        '
        Me.com_dest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_dest.FormattingEnabled = True
        Me.com_dest.Location = New System.Drawing.Point(435, 130)
        Me.com_dest.Name = "com_dest"
        Me.com_dest.Size = New System.Drawing.Size(191, 21)
        Me.com_dest.TabIndex = 16
        '
        'inf_rootlabel
        '
        Me.inf_rootlabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.inf_rootlabel.AutoSize = True
        Me.inf_rootlabel.Location = New System.Drawing.Point(29, 3)
        Me.inf_rootlabel.Name = "inf_rootlabel"
        Me.inf_rootlabel.Size = New System.Drawing.Size(42, 13)
        Me.inf_rootlabel.TabIndex = 17
        Me.inf_rootlabel.Text = "Rooted"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(152, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(474, 115)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.inf_sdspace, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_sysspace, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_rootlabel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_cpu, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_deviceidlabel, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_android, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_device, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_rooted, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_deviceid, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_androidlabel, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_battery, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_userapps, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.inf_sysapps, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 14)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 47.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 52.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(462, 95)
        Me.TableLayoutPanel1.TabIndex = 28
        '
        'inf_sdspace
        '
        Me.inf_sdspace.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_sdspace.AutoSize = True
        Me.inf_sdspace.Location = New System.Drawing.Point(340, 78)
        Me.inf_sdspace.Name = "inf_sdspace"
        Me.inf_sdspace.Size = New System.Drawing.Size(21, 13)
        Me.inf_sdspace.TabIndex = 45
        Me.inf_sdspace.Text = "No"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(324, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 13)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = ":"
        '
        'inf_sysspace
        '
        Me.inf_sysspace.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_sysspace.AutoSize = True
        Me.inf_sysspace.Location = New System.Drawing.Point(340, 59)
        Me.inf_sysspace.Name = "inf_sysspace"
        Me.inf_sysspace.Size = New System.Drawing.Size(21, 13)
        Me.inf_sysspace.TabIndex = 41
        Me.inf_sysspace.Text = "No"
        '
        'inf_cpu
        '
        Me.inf_cpu.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_cpu.AutoSize = True
        Me.inf_cpu.Location = New System.Drawing.Point(340, 41)
        Me.inf_cpu.Name = "inf_cpu"
        Me.inf_cpu.Size = New System.Drawing.Size(22, 13)
        Me.inf_cpu.TabIndex = 39
        Me.inf_cpu.Text = "NA"
        '
        'inf_deviceidlabel
        '
        Me.inf_deviceidlabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.inf_deviceidlabel.AutoSize = True
        Me.inf_deviceidlabel.Location = New System.Drawing.Point(16, 23)
        Me.inf_deviceidlabel.Name = "inf_deviceidlabel"
        Me.inf_deviceidlabel.Size = New System.Drawing.Size(55, 13)
        Me.inf_deviceidlabel.TabIndex = 19
        Me.inf_deviceidlabel.Text = "Device ID"
        '
        'inf_android
        '
        Me.inf_android.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_android.AutoSize = True
        Me.inf_android.Location = New System.Drawing.Point(340, 23)
        Me.inf_android.Name = "inf_android"
        Me.inf_android.Size = New System.Drawing.Size(22, 13)
        Me.inf_android.TabIndex = 35
        Me.inf_android.Text = "NA"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(324, 59)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = ":"
        '
        'inf_device
        '
        Me.inf_device.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_device.AutoSize = True
        Me.inf_device.Location = New System.Drawing.Point(340, 3)
        Me.inf_device.Name = "inf_device"
        Me.inf_device.Size = New System.Drawing.Size(21, 13)
        Me.inf_device.TabIndex = 33
        Me.inf_device.Text = "No"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(262, 78)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 13)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "SD Space"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(324, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = ":"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Battery"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "User Apps"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "System Apps"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(324, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = ":"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(77, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = ":"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(324, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = ":"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(243, 59)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "System Space"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(77, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = ":"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(77, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = ":"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(289, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "CPU"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(77, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = ":"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(77, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = ":"
        '
        'inf_rooted
        '
        Me.inf_rooted.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_rooted.AutoSize = True
        Me.inf_rooted.Location = New System.Drawing.Point(93, 3)
        Me.inf_rooted.Name = "inf_rooted"
        Me.inf_rooted.Size = New System.Drawing.Size(21, 13)
        Me.inf_rooted.TabIndex = 18
        Me.inf_rooted.Text = "No"
        '
        'inf_deviceid
        '
        Me.inf_deviceid.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_deviceid.AutoSize = True
        Me.inf_deviceid.Location = New System.Drawing.Point(93, 23)
        Me.inf_deviceid.Name = "inf_deviceid"
        Me.inf_deviceid.Size = New System.Drawing.Size(22, 13)
        Me.inf_deviceid.TabIndex = 20
        Me.inf_deviceid.Text = "NA"
        '
        'inf_androidlabel
        '
        Me.inf_androidlabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.inf_androidlabel.AutoSize = True
        Me.inf_androidlabel.Location = New System.Drawing.Point(275, 23)
        Me.inf_androidlabel.Name = "inf_androidlabel"
        Me.inf_androidlabel.Size = New System.Drawing.Size(43, 13)
        Me.inf_androidlabel.TabIndex = 34
        Me.inf_androidlabel.Text = "Android"
        '
        'inf_battery
        '
        Me.inf_battery.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_battery.AutoSize = True
        Me.inf_battery.Location = New System.Drawing.Point(93, 41)
        Me.inf_battery.Name = "inf_battery"
        Me.inf_battery.Size = New System.Drawing.Size(22, 13)
        Me.inf_battery.TabIndex = 22
        Me.inf_battery.Text = "NA"
        '
        'inf_userapps
        '
        Me.inf_userapps.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_userapps.AutoSize = True
        Me.inf_userapps.Location = New System.Drawing.Point(93, 59)
        Me.inf_userapps.Name = "inf_userapps"
        Me.inf_userapps.Size = New System.Drawing.Size(21, 13)
        Me.inf_userapps.TabIndex = 24
        Me.inf_userapps.Text = "No"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(277, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Device"
        '
        'inf_sysapps
        '
        Me.inf_sysapps.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.inf_sysapps.AutoSize = True
        Me.inf_sysapps.Location = New System.Drawing.Point(93, 78)
        Me.inf_sysapps.Name = "inf_sysapps"
        Me.inf_sysapps.Size = New System.Drawing.Size(21, 13)
        Me.inf_sysapps.TabIndex = 26
        Me.inf_sysapps.Text = "No"
        '
        'but_refresh
        '
        Me.but_refresh.BackColor = System.Drawing.Color.Black
        Me.but_refresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_refresh.ForeColor = System.Drawing.Color.White
        Me.but_refresh.Location = New System.Drawing.Point(150, 445)
        Me.but_refresh.Name = "but_refresh"
        Me.but_refresh.Size = New System.Drawing.Size(65, 25)
        Me.but_refresh.TabIndex = 19
        Me.but_refresh.Text = "Refresh"
        Me.but_refresh.UseVisualStyleBackColor = False
        '
        'but_log
        '
        Me.but_log.BackColor = System.Drawing.Color.Black
        Me.but_log.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_log.ForeColor = System.Drawing.Color.White
        Me.but_log.Location = New System.Drawing.Point(288, 445)
        Me.but_log.Name = "but_log"
        Me.but_log.Size = New System.Drawing.Size(65, 25)
        Me.but_log.TabIndex = 20
        Me.but_log.Text = "Log"
        Me.but_log.UseVisualStyleBackColor = False
        '
        'but_reboot
        '
        Me.but_reboot.BackColor = System.Drawing.Color.Black
        Me.but_reboot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_reboot.ForeColor = System.Drawing.Color.White
        Me.but_reboot.Location = New System.Drawing.Point(81, 445)
        Me.but_reboot.Name = "but_reboot"
        Me.but_reboot.Size = New System.Drawing.Size(65, 25)
        Me.but_reboot.TabIndex = 21
        Me.but_reboot.Text = "Reboot"
        Me.but_reboot.UseVisualStyleBackColor = False
        '
        'but_recovery
        '
        Me.but_recovery.BackColor = System.Drawing.Color.Black
        Me.but_recovery.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_recovery.ForeColor = System.Drawing.Color.White
        Me.but_recovery.Location = New System.Drawing.Point(12, 445)
        Me.but_recovery.Name = "but_recovery"
        Me.but_recovery.Size = New System.Drawing.Size(65, 25)
        Me.but_recovery.TabIndex = 22
        Me.but_recovery.Text = "Recovery"
        Me.but_recovery.UseVisualStyleBackColor = False
        '
        'chk_autoclear
        '
        Me.chk_autoclear.AutoSize = True
        Me.chk_autoclear.Location = New System.Drawing.Point(117, 418)
        Me.chk_autoclear.Name = "chk_autoclear"
        Me.chk_autoclear.Size = New System.Drawing.Size(75, 17)
        Me.chk_autoclear.TabIndex = 23
        Me.chk_autoclear.Text = "Auto Clear"
        Me.chk_autoclear.UseVisualStyleBackColor = True
        '
        'but_remount
        '
        Me.but_remount.BackColor = System.Drawing.Color.Black
        Me.but_remount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_remount.ForeColor = System.Drawing.Color.White
        Me.but_remount.Location = New System.Drawing.Point(219, 445)
        Me.but_remount.Name = "but_remount"
        Me.but_remount.Size = New System.Drawing.Size(65, 25)
        Me.but_remount.TabIndex = 24
        Me.but_remount.Text = "Remount"
        Me.but_remount.UseVisualStyleBackColor = False
        '
        'lab_droptxt
        '
        Me.lab_droptxt.AllowDrop = True
        Me.lab_droptxt.AutoSize = True
        Me.lab_droptxt.BackColor = System.Drawing.Color.White
        Me.lab_droptxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_droptxt.ForeColor = System.Drawing.Color.Black
        Me.lab_droptxt.Location = New System.Drawing.Point(253, 271)
        Me.lab_droptxt.Name = "lab_droptxt"
        Me.lab_droptxt.Size = New System.Drawing.Size(132, 24)
        Me.lab_droptxt.TabIndex = 25
        Me.lab_droptxt.Text = "Drop files here"
        Me.lab_droptxt.Visible = False
        '
        'totalinfo
        '
        Me.totalinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalinfo.Location = New System.Drawing.Point(372, 418)
        Me.totalinfo.Name = "totalinfo"
        Me.totalinfo.Size = New System.Drawing.Size(254, 13)
        Me.totalinfo.TabIndex = 26
        Me.totalinfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Click to open QuickDroid"
        Me.NotifyIcon1.BalloonTipTitle = "QuickDroid"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "QuickDroid"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.Black
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(89, 92)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(88, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(88, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(88, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(88, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Black
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(564, 445)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 25)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Exit"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'chk_confirmdel
        '
        Me.chk_confirmdel.AutoSize = True
        Me.chk_confirmdel.Checked = True
        Me.chk_confirmdel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_confirmdel.Location = New System.Drawing.Point(204, 418)
        Me.chk_confirmdel.Name = "chk_confirmdel"
        Me.chk_confirmdel.Size = New System.Drawing.Size(95, 17)
        Me.chk_confirmdel.TabIndex = 28
        Me.chk_confirmdel.Text = "Confirm Delete"
        Me.chk_confirmdel.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.DisabledLinkColor = System.Drawing.Color.White
        Me.LinkLabel2.ForeColor = System.Drawing.Color.White
        Me.LinkLabel2.LinkColor = System.Drawing.Color.White
        Me.LinkLabel2.Location = New System.Drawing.Point(393, 131)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(36, 16)
        Me.LinkLabel2.TabIndex = 56
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "EDIT"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.ForeColor = System.Drawing.Color.White
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(332, 131)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(58, 16)
        Me.LinkLabel1.TabIndex = 57
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "REFRESH"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(638, 484)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.chk_confirmdel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.totalinfo)
        Me.Controls.Add(Me.lab_droptxt)
        Me.Controls.Add(Me.but_remount)
        Me.Controls.Add(Me.chk_autoclear)
        Me.Controls.Add(Me.but_recovery)
        Me.Controls.Add(Me.but_reboot)
        Me.Controls.Add(Me.but_log)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.but_refresh)
        Me.Controls.Add(Me.com_dest)
        Me.Controls.Add(Me.but_clear)
        Me.Controls.Add(Me.but_about)
        Me.Controls.Add(Me.chk_installsystem)
        Me.Controls.Add(Me.ListViewapk)
        Me.Controls.Add(Me.chk_autotransfer)
        Me.Controls.Add(Me.rad_filetransfer)
        Me.Controls.Add(Me.rad_apkinstall)
        Me.Controls.Add(Me.but_transfer)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Mainform"
        Me.Text = "QuickDroid"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents but_transfer As System.Windows.Forms.Button
    Friend WithEvents rad_apkinstall As System.Windows.Forms.RadioButton
    Friend WithEvents rad_filetransfer As System.Windows.Forms.RadioButton
    Friend WithEvents chk_autotransfer As System.Windows.Forms.CheckBox
    Friend WithEvents file_name As System.Windows.Forms.ColumnHeader
    Friend WithEvents file_size As System.Windows.Forms.ColumnHeader
    Friend WithEvents file_ext As System.Windows.Forms.ColumnHeader
    Friend WithEvents chk_installsystem As System.Windows.Forms.CheckBox
    Friend WithEvents but_about As System.Windows.Forms.Button
    Friend WithEvents but_clear As System.Windows.Forms.Button
    Friend WithEvents com_dest As System.Windows.Forms.ComboBox
    Friend WithEvents inf_rootlabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents inf_userapps As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents inf_battery As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents inf_deviceid As System.Windows.Forms.Label
    Friend WithEvents inf_deviceidlabel As System.Windows.Forms.Label
    Friend WithEvents inf_rooted As System.Windows.Forms.Label
    Friend WithEvents but_refresh As System.Windows.Forms.Button
    Friend WithEvents but_log As System.Windows.Forms.Button
    Friend WithEvents but_reboot As System.Windows.Forms.Button
    Friend WithEvents but_recovery As System.Windows.Forms.Button
    Friend WithEvents inf_sysapps As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents file_fullpath As System.Windows.Forms.ColumnHeader
    Friend WithEvents chk_autoclear As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents file_x As System.Windows.Forms.ColumnHeader
    Friend WithEvents but_remount As System.Windows.Forms.Button
    Friend WithEvents lab_droptxt As System.Windows.Forms.Label
    Friend WithEvents totalinfo As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents inf_sdspace As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents inf_sysspace As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents inf_cpu As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents inf_android As System.Windows.Forms.Label
    Friend WithEvents inf_androidlabel As System.Windows.Forms.Label
    Friend WithEvents inf_device As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chk_confirmdel As System.Windows.Forms.CheckBox
    Public WithEvents ListViewapk As System.Windows.Forms.ListView
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
