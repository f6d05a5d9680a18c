Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ActiveLock1 As ActiveLock.NET.ActiveLockNET
    Friend WithEvents icoSysTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuSystemTray As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuVisible As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents Valentines As System.Windows.Forms.GroupBox
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExitContext As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLights As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContextRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHideShow As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Lights As System.Windows.Forms.GroupBox
    Friend WithEvents Christmas As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Thanksgiving As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents FourthofJuly As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents Easter As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDualMonitors As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Lights = New System.Windows.Forms.GroupBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuHideShow = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuRegistration = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.ActiveLock1 = New ActiveLock.NET.ActiveLockNET
        Me.icoSysTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuSystemTray = New System.Windows.Forms.ContextMenu
        Me.mnuLights = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuVisible = New System.Windows.Forms.MenuItem
        Me.mnuContextRegistration = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuExitContext = New System.Windows.Forms.MenuItem
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkDualMonitors = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Christmas = New System.Windows.Forms.GroupBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.Thanksgiving = New System.Windows.Forms.GroupBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.FourthofJuly = New System.Windows.Forms.GroupBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.Easter = New System.Windows.Forms.GroupBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.Valentines = New System.Windows.Forms.GroupBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Lights.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Christmas.SuspendLayout()
        Me.Thanksgiving.SuspendLayout()
        Me.FourthofJuly.SuspendLayout()
        Me.Easter.SuspendLayout()
        Me.Valentines.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lights
        '
        Me.Lights.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Lights.Controls.Add(Me.CheckBox6)
        Me.Lights.Controls.Add(Me.CheckBox5)
        Me.Lights.Controls.Add(Me.CheckBox4)
        Me.Lights.Controls.Add(Me.CheckBox3)
        Me.Lights.Controls.Add(Me.CheckBox2)
        Me.Lights.Controls.Add(Me.CheckBox1)
        Me.Lights.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lights.Location = New System.Drawing.Point(16, 320)
        Me.Lights.Name = "Lights"
        Me.Lights.Size = New System.Drawing.Size(448, 80)
        Me.Lights.TabIndex = 0
        Me.Lights.TabStop = False
        Me.Lights.Text = "Choose Colors"
        '
        'CheckBox6
        '
        Me.CheckBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox6.Location = New System.Drawing.Point(320, 48)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(88, 24)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "Purple Lights"
        '
        'CheckBox5
        '
        Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox5.Location = New System.Drawing.Point(320, 24)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(88, 24)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "Orange Lights"
        '
        'CheckBox4
        '
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox4.Location = New System.Drawing.Point(168, 48)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Yellow Lights"
        '
        'CheckBox3
        '
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox3.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Green Lights"
        '
        'CheckBox2
        '
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox2.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Blue Lights"
        '
        'CheckBox1
        '
        Me.CheckBox1.AccessibleName = ""
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Red Lights"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(376, 960)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(96, 24)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply Changes"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(264, 32)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(48, 21)
        Me.NumericUpDown1.TabIndex = 3
        Me.NumericUpDown1.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(216, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Spacing:"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"XP Style", "Classic Style"})
        Me.ComboBox1.Location = New System.Drawing.Point(56, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 24)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Style:"
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHideShow, Me.MenuItem1, Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuHideShow
        '
        Me.mnuHideShow.Index = 0
        Me.mnuHideShow.Text = "Hide Decorations"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "Exit"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 1
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRegistration, Me.MenuItem5, Me.mnuAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuRegistration
        '
        Me.mnuRegistration.Index = 0
        Me.mnuRegistration.Text = "Registration"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "About Desktop Decorations"
        '
        'ActiveLock1
        '
        Me.ActiveLock1.HashAlgorithm = ActiveLock.NET.ActiveLockNET.THastType.HA_MD5
        Me.ActiveLock1.LiberationKeyLength = 16
        Me.ActiveLock1.LockToComputerName = False
        Me.ActiveLock1.LockToHardDrive = True
        Me.ActiveLock1.LockToRandomNumber = True
        Me.ActiveLock1.LockToWindowsSerial = True
        Me.ActiveLock1.RegistryPath = "ActiveLock\"
        Me.ActiveLock1.Salt = ""
        Me.ActiveLock1.SoftwareCodeLength = 6
        Me.ActiveLock1.SoftwareName = "DesktopDecorations"
        '
        'icoSysTray
        '
        Me.icoSysTray.ContextMenu = Me.mnuSystemTray
        Me.icoSysTray.Icon = CType(resources.GetObject("icoSysTray.Icon"), System.Drawing.Icon)
        Me.icoSysTray.Text = "Desktop Decorations"
        Me.icoSysTray.Visible = True
        '
        'mnuSystemTray
        '
        Me.mnuSystemTray.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLights, Me.MenuItem2, Me.mnuVisible, Me.mnuContextRegistration, Me.MenuItem7, Me.mnuExitContext})
        '
        'mnuLights
        '
        Me.mnuLights.Index = 0
        Me.mnuLights.Text = "Show Decorations"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuVisible
        '
        Me.mnuVisible.Index = 2
        Me.mnuVisible.Text = "Hide Options"
        '
        'mnuContextRegistration
        '
        Me.mnuContextRegistration.Index = 3
        Me.mnuContextRegistration.Text = "Registration"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'mnuExitContext
        '
        Me.mnuExitContext.Index = 5
        Me.mnuExitContext.Text = "Exit"
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 2
        Me.TrackBar1.Location = New System.Drawing.Point(88, 24)
        Me.TrackBar1.Maximum = 20
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(120, 45)
        Me.TrackBar1.TabIndex = 8
        Me.TrackBar1.Value = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox2.Controls.Add(Me.chkDualMonitors)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TrackBar1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(16, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 80)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Customize Appearance"
        '
        'chkDualMonitors
        '
        Me.chkDualMonitors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDualMonitors.Location = New System.Drawing.Point(320, 28)
        Me.chkDualMonitors.Name = "chkDualMonitors"
        Me.chkDualMonitors.Size = New System.Drawing.Size(120, 24)
        Me.chkDualMonitors.TabIndex = 11
        Me.chkDualMonitors.Text = "Dual Monitor Display"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Transparency:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(176, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "•"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(336, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 23)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Size:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"Mini", "Small", "Regular", "Large"})
        Me.ComboBox2.Location = New System.Drawing.Point(368, 16)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(64, 21)
        Me.ComboBox2.TabIndex = 11
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(224, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 64)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(8, 56)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(480, 896)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPage1.Controls.Add(Me.Christmas)
        Me.TabPage1.Controls.Add(Me.Thanksgiving)
        Me.TabPage1.Controls.Add(Me.FourthofJuly)
        Me.TabPage1.Controls.Add(Me.Easter)
        Me.TabPage1.Controls.Add(Me.Valentines)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Lights)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(472, 870)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Options"
        '
        'Christmas
        '
        Me.Christmas.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Christmas.Controls.Add(Me.CheckBox30)
        Me.Christmas.Controls.Add(Me.CheckBox25)
        Me.Christmas.Controls.Add(Me.CheckBox26)
        Me.Christmas.Controls.Add(Me.CheckBox27)
        Me.Christmas.Controls.Add(Me.CheckBox28)
        Me.Christmas.Controls.Add(Me.CheckBox29)
        Me.Christmas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Christmas.Location = New System.Drawing.Point(16, 712)
        Me.Christmas.Name = "Christmas"
        Me.Christmas.Size = New System.Drawing.Size(448, 80)
        Me.Christmas.TabIndex = 28
        Me.Christmas.TabStop = False
        Me.Christmas.Text = "Christmas Options"
        '
        'CheckBox30
        '
        Me.CheckBox30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox30.Location = New System.Drawing.Point(320, 48)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.TabIndex = 5
        Me.CheckBox30.Text = "Candy Canes"
        '
        'CheckBox25
        '
        Me.CheckBox25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox25.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox25.TabIndex = 4
        Me.CheckBox25.Text = "Gold Silver Bells"
        '
        'CheckBox26
        '
        Me.CheckBox26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox26.Location = New System.Drawing.Point(168, 48)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.TabIndex = 3
        Me.CheckBox26.Text = "Gold Bells With Bow"
        '
        'CheckBox27
        '
        Me.CheckBox27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox27.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.TabIndex = 2
        Me.CheckBox27.Text = "Gold Bell"
        '
        'CheckBox28
        '
        Me.CheckBox28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox28.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.TabIndex = 1
        Me.CheckBox28.Text = "Red Lights"
        '
        'CheckBox29
        '
        Me.CheckBox29.AccessibleName = ""
        Me.CheckBox29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox29.Location = New System.Drawing.Point(320, 24)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.TabIndex = 0
        Me.CheckBox29.Text = "Green Lights"
        '
        'Thanksgiving
        '
        Me.Thanksgiving.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Thanksgiving.Controls.Add(Me.CheckBox33)
        Me.Thanksgiving.Controls.Add(Me.CheckBox8)
        Me.Thanksgiving.Controls.Add(Me.CheckBox9)
        Me.Thanksgiving.Controls.Add(Me.CheckBox22)
        Me.Thanksgiving.Controls.Add(Me.CheckBox23)
        Me.Thanksgiving.Controls.Add(Me.CheckBox24)
        Me.Thanksgiving.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Thanksgiving.Location = New System.Drawing.Point(16, 632)
        Me.Thanksgiving.Name = "Thanksgiving"
        Me.Thanksgiving.Size = New System.Drawing.Size(448, 80)
        Me.Thanksgiving.TabIndex = 27
        Me.Thanksgiving.TabStop = False
        Me.Thanksgiving.Text = "Thanks Giving Options"
        '
        'CheckBox33
        '
        Me.CheckBox33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox33.Location = New System.Drawing.Point(320, 48)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox33.TabIndex = 5
        Me.CheckBox33.Text = "Pumpkin"
        '
        'CheckBox8
        '
        Me.CheckBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox8.Location = New System.Drawing.Point(320, 24)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(56, 24)
        Me.CheckBox8.TabIndex = 4
        Me.CheckBox8.Text = "Leaf"
        '
        'CheckBox9
        '
        Me.CheckBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox9.Location = New System.Drawing.Point(168, 48)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.TabIndex = 3
        Me.CheckBox9.Text = "Pilgrim"
        '
        'CheckBox22
        '
        Me.CheckBox22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox22.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox22.TabIndex = 2
        Me.CheckBox22.Text = "Indian"
        '
        'CheckBox23
        '
        Me.CheckBox23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox23.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.TabIndex = 1
        Me.CheckBox23.Text = "Center Piece"
        '
        'CheckBox24
        '
        Me.CheckBox24.AccessibleName = ""
        Me.CheckBox24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox24.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.TabIndex = 0
        Me.CheckBox24.Text = "Turkey"
        '
        'FourthofJuly
        '
        Me.FourthofJuly.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.FourthofJuly.Controls.Add(Me.CheckBox34)
        Me.FourthofJuly.Controls.Add(Me.CheckBox21)
        Me.FourthofJuly.Controls.Add(Me.CheckBox13)
        Me.FourthofJuly.Controls.Add(Me.CheckBox14)
        Me.FourthofJuly.Controls.Add(Me.CheckBox19)
        Me.FourthofJuly.Controls.Add(Me.CheckBox20)
        Me.FourthofJuly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FourthofJuly.Location = New System.Drawing.Point(16, 552)
        Me.FourthofJuly.Name = "FourthofJuly"
        Me.FourthofJuly.Size = New System.Drawing.Size(448, 80)
        Me.FourthofJuly.TabIndex = 26
        Me.FourthofJuly.TabStop = False
        Me.FourthofJuly.Text = "Fourth of July Options"
        '
        'CheckBox34
        '
        Me.CheckBox34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox34.Location = New System.Drawing.Point(320, 48)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(88, 24)
        Me.CheckBox34.TabIndex = 5
        Me.CheckBox34.Text = "Blue Firework"
        '
        'CheckBox21
        '
        Me.CheckBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox21.Location = New System.Drawing.Point(320, 24)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(96, 24)
        Me.CheckBox21.TabIndex = 4
        Me.CheckBox21.Text = "Yellow Firework"
        '
        'CheckBox13
        '
        Me.CheckBox13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox13.Location = New System.Drawing.Point(168, 48)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.TabIndex = 3
        Me.CheckBox13.Text = "Fourth of July"
        '
        'CheckBox14
        '
        Me.CheckBox14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox14.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.TabIndex = 2
        Me.CheckBox14.Text = "13 Colonies"
        '
        'CheckBox19
        '
        Me.CheckBox19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox19.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.TabIndex = 1
        Me.CheckBox19.Text = " American Flag"
        '
        'CheckBox20
        '
        Me.CheckBox20.AccessibleName = ""
        Me.CheckBox20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox20.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.TabIndex = 0
        Me.CheckBox20.Text = "Red Firework"
        '
        'Easter
        '
        Me.Easter.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Easter.Controls.Add(Me.CheckBox36)
        Me.Easter.Controls.Add(Me.CheckBox35)
        Me.Easter.Controls.Add(Me.CheckBox15)
        Me.Easter.Controls.Add(Me.CheckBox16)
        Me.Easter.Controls.Add(Me.CheckBox17)
        Me.Easter.Controls.Add(Me.CheckBox18)
        Me.Easter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Easter.Location = New System.Drawing.Point(16, 472)
        Me.Easter.Name = "Easter"
        Me.Easter.Size = New System.Drawing.Size(448, 80)
        Me.Easter.TabIndex = 25
        Me.Easter.TabStop = False
        Me.Easter.Text = "Easter Options"
        '
        'CheckBox36
        '
        Me.CheckBox36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox36.Location = New System.Drawing.Point(320, 48)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.TabIndex = 5
        Me.CheckBox36.Text = "Bunny"
        '
        'CheckBox35
        '
        Me.CheckBox35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox35.Location = New System.Drawing.Point(320, 24)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.TabIndex = 4
        Me.CheckBox35.Text = "Yellow Egg"
        '
        'CheckBox15
        '
        Me.CheckBox15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox15.Location = New System.Drawing.Point(168, 48)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.TabIndex = 3
        Me.CheckBox15.Text = "Lily"
        '
        'CheckBox16
        '
        Me.CheckBox16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox16.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.TabIndex = 2
        Me.CheckBox16.Text = "Blue Egg"
        '
        'CheckBox17
        '
        Me.CheckBox17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox17.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.TabIndex = 1
        Me.CheckBox17.Text = "2 Eggs"
        '
        'CheckBox18
        '
        Me.CheckBox18.AccessibleName = ""
        Me.CheckBox18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox18.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.TabIndex = 0
        Me.CheckBox18.Text = "Pink Egg"
        '
        'Valentines
        '
        Me.Valentines.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Valentines.Controls.Add(Me.CheckBox32)
        Me.Valentines.Controls.Add(Me.CheckBox31)
        Me.Valentines.Controls.Add(Me.CheckBox7)
        Me.Valentines.Controls.Add(Me.CheckBox10)
        Me.Valentines.Controls.Add(Me.CheckBox11)
        Me.Valentines.Controls.Add(Me.CheckBox12)
        Me.Valentines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Valentines.Location = New System.Drawing.Point(16, 392)
        Me.Valentines.Name = "Valentines"
        Me.Valentines.Size = New System.Drawing.Size(448, 80)
        Me.Valentines.TabIndex = 19
        Me.Valentines.TabStop = False
        Me.Valentines.Text = "Valentines"
        '
        'CheckBox32
        '
        Me.CheckBox32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox32.Location = New System.Drawing.Point(320, 48)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.TabIndex = 5
        Me.CheckBox32.Text = "Heart with Arrow"
        '
        'CheckBox31
        '
        Me.CheckBox31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox31.Location = New System.Drawing.Point(320, 24)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.TabIndex = 4
        Me.CheckBox31.Text = "Rose"
        '
        'CheckBox7
        '
        Me.CheckBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox7.Location = New System.Drawing.Point(168, 48)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 3
        Me.CheckBox7.Text = "Two Hearts"
        '
        'CheckBox10
        '
        Me.CheckBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox10.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.TabIndex = 2
        Me.CheckBox10.Text = "Candy"
        '
        'CheckBox11
        '
        Me.CheckBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox11.Location = New System.Drawing.Point(16, 48)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.TabIndex = 1
        Me.CheckBox11.Text = "Cupid"
        '
        'CheckBox12
        '
        Me.CheckBox12.AccessibleName = ""
        Me.CheckBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox12.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.TabIndex = 0
        Me.CheckBox12.Text = "Hearts"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(158, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 24)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Theme:"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"Valentine's Day", "Easter", "Fourth of July", "Thanksgiving", "Christmas", "Christmas Lights"})
        Me.ComboBox3.Location = New System.Drawing.Point(207, 16)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox3.TabIndex = 12
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(272, 960)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Hide Options"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(40, 960)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(160, 23)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.festive-screens.example"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(498, 983)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desktop Decorations 2006 - Options"
        Me.Lights.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Christmas.ResumeLayout(False)
        Me.Thanksgiving.ResumeLayout(False)
        Me.FourthofJuly.ResumeLayout(False)
        Me.Easter.ResumeLayout(False)
        Me.Valentines.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
