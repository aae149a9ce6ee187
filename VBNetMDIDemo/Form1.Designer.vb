<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.fileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.newToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.allControlsTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.skinColorizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.windowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.tileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.tileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.cascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
		Me.arrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.myTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.subItem1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.subItem2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.subItem3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
		Me.skinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.coolorangerssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.aresrssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.jarilorssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.thallOSrssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
		Me.helpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem3ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem2ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem4ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.toolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.toolStripProgressBar2 = New System.Windows.Forms.ToolStripProgressBar()
		Me.toolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
		Me.dropdownItem5ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.toolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.toolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.打开OToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.打印PToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripButton2 = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripButton4 = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripDropDownButton1 = New System.Windows.Forms.ToolStripSplitButton()
		Me.lorlatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.isToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.goodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripButton5 = New System.Windows.Forms.ToolStripDropDownButton()
		Me.downItem1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.downItem2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.downItem3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
		Me.dropdownItem1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.dropdownItem6ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.帮助LToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.toolStripButton6 = New System.Windows.Forms.ToolStripComboBox()
		Me.toolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
		Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
		Me.menuStrip1.SuspendLayout()
		Me.statusStrip1.SuspendLayout()
		Me.toolStrip1.SuspendLayout()
		Me.SuspendLayout()
		' 
		' menuStrip1
		' 
		Me.menuStrip1.BackColor = System.Drawing.SystemColors.Control
		Me.menuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
		Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fileToolStripMenuItem, Me.windowToolStripMenuItem, Me.skinToolStripMenuItem, Me.helpToolStripMenuItem})
		Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.menuStrip1.MdiWindowListItem = Me.windowToolStripMenuItem
		Me.menuStrip1.Name = "menuStrip1"
		Me.menuStrip1.Padding = New System.Windows.Forms.Padding(2, 2, 0, 0)
		Me.menuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
		Me.menuStrip1.Size = New System.Drawing.Size(526, 24)
		Me.menuStrip1.TabIndex = 4
		Me.menuStrip1.Text = "menuStrip1"
		' 
		' fileToolStripMenuItem
		' 
		Me.fileToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
		Me.fileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newToolStripMenuItem, Me.toolStripSeparator5, Me.allControlsTestToolStripMenuItem, Me.skinColorizeToolStripMenuItem, Me.toolStripMenuItem1, Me.exitToolStripMenuItem})
		Me.fileToolStripMenuItem.ForeColor = System.Drawing.Color.Lime
		Me.fileToolStripMenuItem.Name = "fileToolStripMenuItem"
		Me.fileToolStripMenuItem.Size = New System.Drawing.Size(41, 22)
		Me.fileToolStripMenuItem.Text = "&File"
		' 
		' newToolStripMenuItem
		' 
		Me.newToolStripMenuItem.Name = "newToolStripMenuItem"
		Me.newToolStripMenuItem.Padding = New System.Windows.Forms.Padding(0)
		Me.newToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.newToolStripMenuItem.Size = New System.Drawing.Size(172, 20)
		Me.newToolStripMenuItem.Text = "&New"
		' 
		' toolStripSeparator5
		' 
		Me.toolStripSeparator5.Name = "toolStripSeparator5"
		Me.toolStripSeparator5.Size = New System.Drawing.Size(169, 6)
		' 
		' allControlsTestToolStripMenuItem
		' 
		Me.allControlsTestToolStripMenuItem.Name = "allControlsTestToolStripMenuItem"
		Me.allControlsTestToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.allControlsTestToolStripMenuItem.Text = "All Controls Test"
		' 
		' skinColorizeToolStripMenuItem
		' 
		Me.skinColorizeToolStripMenuItem.Name = "skinColorizeToolStripMenuItem"
		Me.skinColorizeToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.skinColorizeToolStripMenuItem.Text = "SkinColorize"
		' 
		' toolStripMenuItem1
		' 
		Me.toolStripMenuItem1.Name = "toolStripMenuItem1"
		Me.toolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
		' 
		' exitToolStripMenuItem
		' 
		Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
		Me.exitToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.exitToolStripMenuItem.Text = "&Exit"
		' 
		' windowToolStripMenuItem
		' 
		Me.windowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tileVerticalToolStripMenuItem, Me.tileHorizontalToolStripMenuItem, Me.cascadeToolStripMenuItem, Me.toolStripSeparator4, Me.toolStripTextBox2, Me.arrangeIconsToolStripMenuItem, Me.myTestToolStripMenuItem, Me.toolStripComboBox2})
		Me.windowToolStripMenuItem.ForeColor = System.Drawing.Color.Red
		Me.windowToolStripMenuItem.Name = "windowToolStripMenuItem"
		Me.windowToolStripMenuItem.Size = New System.Drawing.Size(53, 22)
		Me.windowToolStripMenuItem.Text = "&Window"
		' 
		' tileVerticalToolStripMenuItem
		' 
		Me.tileVerticalToolStripMenuItem.Name = "tileVerticalToolStripMenuItem"
		Me.tileVerticalToolStripMenuItem.Padding = New System.Windows.Forms.Padding(0)
		Me.tileVerticalToolStripMenuItem.Size = New System.Drawing.Size(181, 20)
		Me.tileVerticalToolStripMenuItem.Text = "Tile &Vertical"
		' 
		' tileHorizontalToolStripMenuItem
		' 
		Me.tileHorizontalToolStripMenuItem.Name = "tileHorizontalToolStripMenuItem"
		Me.tileHorizontalToolStripMenuItem.Padding = New System.Windows.Forms.Padding(0)
		Me.tileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(181, 20)
		Me.tileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
		Me.tileHorizontalToolStripMenuItem.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
		' 
		' cascadeToolStripMenuItem
		' 
		Me.cascadeToolStripMenuItem.Name = "cascadeToolStripMenuItem"
		Me.cascadeToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
		Me.cascadeToolStripMenuItem.Text = "&Cascade"
		' 
		' toolStripSeparator4
		' 
		Me.toolStripSeparator4.Name = "toolStripSeparator4"
		Me.toolStripSeparator4.Size = New System.Drawing.Size(178, 6)
		' 
		' toolStripTextBox2
		' 
		Me.toolStripTextBox2.Margin = New System.Windows.Forms.Padding(5)
		Me.toolStripTextBox2.Name = "toolStripTextBox2"
		Me.toolStripTextBox2.Padding = New System.Windows.Forms.Padding(6)
		Me.toolStripTextBox2.Size = New System.Drawing.Size(100, 21)
		' 
		' arrangeIconsToolStripMenuItem
		' 
		Me.arrangeIconsToolStripMenuItem.Enabled = False
		Me.arrangeIconsToolStripMenuItem.Name = "arrangeIconsToolStripMenuItem"
		Me.arrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
		Me.arrangeIconsToolStripMenuItem.Text = "Arrange Icons"
		' 
		' myTestToolStripMenuItem
		' 
		Me.myTestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.subItem1ToolStripMenuItem, Me.subItem2ToolStripMenuItem, Me.subItem3ToolStripMenuItem})
		Me.myTestToolStripMenuItem.Name = "myTestToolStripMenuItem"
		Me.myTestToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
		Me.myTestToolStripMenuItem.Text = "MyTest1"
		' 
		' subItem1ToolStripMenuItem
		' 
		Me.subItem1ToolStripMenuItem.Name = "subItem1ToolStripMenuItem"
		Me.subItem1ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.subItem1ToolStripMenuItem.Text = "Sub Item1"
		' 
		' subItem2ToolStripMenuItem
		' 
		Me.subItem2ToolStripMenuItem.Name = "subItem2ToolStripMenuItem"
		Me.subItem2ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.subItem2ToolStripMenuItem.Text = "Sub Item2"
		' 
		' subItem3ToolStripMenuItem
		' 
		Me.subItem3ToolStripMenuItem.Name = "subItem3ToolStripMenuItem"
		Me.subItem3ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.subItem3ToolStripMenuItem.Text = "Sub Item3"
		' 
		' toolStripComboBox2
		' 
		Me.toolStripComboBox2.Name = "toolStripComboBox2"
		Me.toolStripComboBox2.Size = New System.Drawing.Size(121, 20)
		' 
		' skinToolStripMenuItem
		' 
		Me.skinToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.coolorangerssToolStripMenuItem, Me.aresrssToolStripMenuItem, Me.jarilorssToolStripMenuItem, Me.thallOSrssToolStripMenuItem, Me.toolStripSeparator6, Me.toolStripMenuItem4})
		Me.skinToolStripMenuItem.Name = "skinToolStripMenuItem"
		Me.skinToolStripMenuItem.Size = New System.Drawing.Size(41, 22)
		Me.skinToolStripMenuItem.Text = "&Skin"
		' 
		' coolorangerssToolStripMenuItem
		' 
		Me.coolorangerssToolStripMenuItem.Name = "coolorangerssToolStripMenuItem"
		Me.coolorangerssToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.coolorangerssToolStripMenuItem.Text = "Coolorange.rss"
		' 
		' aresrssToolStripMenuItem
		' 
		Me.aresrssToolStripMenuItem.Name = "aresrssToolStripMenuItem"
		Me.aresrssToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.aresrssToolStripMenuItem.Text = "Ares.rss"
		' 
		' jarilorssToolStripMenuItem
		' 
		Me.jarilorssToolStripMenuItem.Name = "jarilorssToolStripMenuItem"
		Me.jarilorssToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.jarilorssToolStripMenuItem.Text = "jarilo.rss"
		' 
		' thallOSrssToolStripMenuItem
		' 
		Me.thallOSrssToolStripMenuItem.Name = "thallOSrssToolStripMenuItem"
		Me.thallOSrssToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.thallOSrssToolStripMenuItem.Text = "ThallOS.rss"
		' 
		' toolStripSeparator6
		' 
		Me.toolStripSeparator6.Name = "toolStripSeparator6"
		Me.toolStripSeparator6.Size = New System.Drawing.Size(151, 6)
		' 
		' toolStripMenuItem4
		' 
		Me.toolStripMenuItem4.Name = "toolStripMenuItem4"
		Me.toolStripMenuItem4.Size = New System.Drawing.Size(154, 22)
		Me.toolStripMenuItem4.Text = "Change rss ..."
		' 
		' helpToolStripMenuItem
		' 
		Me.helpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItem3, Me.toolStripMenuItem2})
		Me.helpToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.helpToolStripMenuItem.Name = "helpToolStripMenuItem"
		Me.helpToolStripMenuItem.Size = New System.Drawing.Size(41, 22)
		Me.helpToolStripMenuItem.Text = "&Help"
		' 
		' toolStripMenuItem3
		' 
		Me.toolStripMenuItem3.Image = CType(resources.GetObject("toolStripMenuItem3.Image"), System.Drawing.Image)
		Me.toolStripMenuItem3.Name = "toolStripMenuItem3"
		Me.toolStripMenuItem3.Padding = New System.Windows.Forms.Padding(0)
		Me.toolStripMenuItem3.Size = New System.Drawing.Size(226, 20)
		Me.toolStripMenuItem3.Text = "About LorlaTo"
		Me.toolStripMenuItem3.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
		' 
		' toolStripMenuItem2
		' 
		Me.toolStripMenuItem2.Name = "toolStripMenuItem2"
		Me.toolStripMenuItem2.Size = New System.Drawing.Size(226, 22)
		Me.toolStripMenuItem2.Text = "http://www.lorlato.com"
		' 
		' dropdownItem3ToolStripMenuItem2
		' 
		Me.dropdownItem3ToolStripMenuItem2.Name = "dropdownItem3ToolStripMenuItem2"
		Me.dropdownItem3ToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
		Me.dropdownItem3ToolStripMenuItem2.Text = "Dropdown Item3"
		' 
		' dropdownItem2ToolStripMenuItem2
		' 
		Me.dropdownItem2ToolStripMenuItem2.Name = "dropdownItem2ToolStripMenuItem2"
		Me.dropdownItem2ToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
		Me.dropdownItem2ToolStripMenuItem2.Text = "Dropdown Item2"
		' 
		' dropdownItem4ToolStripMenuItem2
		' 
		Me.dropdownItem4ToolStripMenuItem2.Name = "dropdownItem4ToolStripMenuItem2"
		Me.dropdownItem4ToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
		Me.dropdownItem4ToolStripMenuItem2.Text = "Dropdown Item4"
		' 
		' dropdownItem1ToolStripMenuItem2
		' 
		Me.dropdownItem1ToolStripMenuItem2.Name = "dropdownItem1ToolStripMenuItem2"
		Me.dropdownItem1ToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
		Me.dropdownItem1ToolStripMenuItem2.Text = "Dropdown Item1"
		' 
		' openFileDialog1
		' 
		Me.openFileDialog1.FileName = "openFileDialog1"
		' 
		' statusStrip1
		' 
		Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripStatusLabel1, Me.toolStripProgressBar2, Me.toolStripDropDownButton2, Me.toolStripStatusLabel2})
		Me.statusStrip1.Location = New System.Drawing.Point(0, 363)
		Me.statusStrip1.Name = "statusStrip1"
		Me.statusStrip1.Size = New System.Drawing.Size(526, 22)
		Me.statusStrip1.TabIndex = 6
		Me.statusStrip1.Text = "oooo"
		' 
		' toolStripStatusLabel1
		' 
		Me.toolStripStatusLabel1.Name = "toolStripStatusLabel1"
		Me.toolStripStatusLabel1.Size = New System.Drawing.Size(35, 17)
		Me.toolStripStatusLabel1.Text = "Ready"
		' 
		' toolStripProgressBar2
		' 
		Me.toolStripProgressBar2.Name = "toolStripProgressBar2"
		Me.toolStripProgressBar2.Size = New System.Drawing.Size(100, 16)
		Me.toolStripProgressBar2.Step = 1
		Me.toolStripProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Marquee
		Me.toolStripProgressBar2.Value = 70
		' 
		' toolStripDropDownButton2
		' 
		Me.toolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dropdownItem5ToolStripMenuItem2, Me.dropdownItem4ToolStripMenuItem2, Me.dropdownItem3ToolStripMenuItem2, Me.dropdownItem2ToolStripMenuItem2, Me.dropdownItem1ToolStripMenuItem2})
		Me.toolStripDropDownButton2.Image = CType(resources.GetObject("toolStripDropDownButton2.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton2.Name = "toolStripDropDownButton2"
		Me.toolStripDropDownButton2.Size = New System.Drawing.Size(29, 20)
		Me.toolStripDropDownButton2.Text = "toolStripDropDownButton2"
		' 
		' dropdownItem5ToolStripMenuItem2
		' 
		Me.dropdownItem5ToolStripMenuItem2.Name = "dropdownItem5ToolStripMenuItem2"
		Me.dropdownItem5ToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
		Me.dropdownItem5ToolStripMenuItem2.Text = "Dropdown Item5"
		' 
		' toolStripStatusLabel2
		' 
		Me.toolStripStatusLabel2.Name = "toolStripStatusLabel2"
		Me.toolStripStatusLabel2.Size = New System.Drawing.Size(161, 17)
		Me.toolStripStatusLabel2.Text = "http://www.lorlato.com"
		' 
		' timer1
		' 
		Me.timer1.Enabled = True
		Me.timer1.Interval = 500
		' 
		' toolStrip1
		' 
		Me.toolStrip1.AllowItemReorder = True
		Me.toolStrip1.AllowMerge = False
		Me.toolStrip1.BackColor = System.Drawing.SystemColors.Control
		Me.toolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripButton1, Me.打开OToolStripButton, Me.打印PToolStripButton, Me.toolStripSeparator1, Me.toolStripButton2, Me.toolStripSeparator3, Me.toolStripButton4, Me.toolStripSeparator2, Me.toolStripDropDownButton1, Me.toolStripButton5, Me.toolStripSplitButton1, Me.toolStripSeparator, Me.帮助LToolStripButton, Me.toolStripButton6, Me.toolStripTextBox1, Me.toolStripSeparator7, Me.toolStripLabel1})
		Me.toolStrip1.Location = New System.Drawing.Point(0, 24)
		Me.toolStrip1.Name = "toolStrip1"
		Me.toolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
		Me.toolStrip1.Size = New System.Drawing.Size(526, 25)
		Me.toolStrip1.TabIndex = 7
		Me.toolStrip1.TabStop = True
		Me.toolStrip1.Text = "xxxx"
		' 
		' toolStripButton1
		' 
		Me.toolStripButton1.Image = CType(resources.GetObject("toolStripButton1.Image"), System.Drawing.Image)
		Me.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripButton1.Name = "toolStripButton1"
		Me.toolStripButton1.Size = New System.Drawing.Size(43, 22)
		Me.toolStripButton1.Text = "New"
		' 
		' 打开OToolStripButton
		' 
		Me.打开OToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.打开OToolStripButton.Image = CType(resources.GetObject("打开OToolStripButton.Image"), System.Drawing.Image)
		Me.打开OToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.打开OToolStripButton.Name = "打开OToolStripButton"
		Me.打开OToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.打开OToolStripButton.Text = "打开(&O)"
		' 
		' 打印PToolStripButton
		' 
		Me.打印PToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.打印PToolStripButton.Enabled = False
		Me.打印PToolStripButton.Image = CType(resources.GetObject("打印PToolStripButton.Image"), System.Drawing.Image)
		Me.打印PToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.打印PToolStripButton.Name = "打印PToolStripButton"
		Me.打印PToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.打印PToolStripButton.Text = "打印(&P)"
		' 
		' toolStripSeparator1
		' 
		Me.toolStripSeparator1.Name = "toolStripSeparator1"
		Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		' 
		' toolStripButton2
		' 
		Me.toolStripButton2.Image = CType(resources.GetObject("toolStripButton2.Image"), System.Drawing.Image)
		Me.toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripButton2.Name = "toolStripButton2"
		Me.toolStripButton2.Size = New System.Drawing.Size(73, 22)
		Me.toolStripButton2.Text = "Controls"
		' 
		' toolStripSeparator3
		' 
		Me.toolStripSeparator3.Name = "toolStripSeparator3"
		Me.toolStripSeparator3.Size = New System.Drawing.Size(6, 25)
		' 
		' toolStripButton4
		' 
		Me.toolStripButton4.Font = New System.Drawing.Font("宋体", 9F)
		Me.toolStripButton4.ForeColor = System.Drawing.Color.Black
		Me.toolStripButton4.Image = CType(resources.GetObject("toolStripButton4.Image"), System.Drawing.Image)
		Me.toolStripButton4.ImageTransparentColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Me.toolStripButton4.Name = "toolStripButton4"
		Me.toolStripButton4.Size = New System.Drawing.Size(85, 22)
		Me.toolStripButton4.Text = "ChangeSkin"
		' 
		' toolStripSeparator2
		' 
		Me.toolStripSeparator2.Name = "toolStripSeparator2"
		Me.toolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		' 
		' toolStripDropDownButton1
		' 
		Me.toolStripDropDownButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.toolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.toolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lorlatoToolStripMenuItem, Me.isToolStripMenuItem, Me.goodToolStripMenuItem})
		Me.toolStripDropDownButton1.Enabled = False
		Me.toolStripDropDownButton1.Image = CType(resources.GetObject("toolStripDropDownButton1.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton1.Name = "toolStripDropDownButton1"
		Me.toolStripDropDownButton1.Size = New System.Drawing.Size(57, 22)
		Me.toolStripDropDownButton1.Text = "toolSt"
		Me.toolStripDropDownButton1.Visible = False
		' 
		' lorlatoToolStripMenuItem
		' 
		Me.lorlatoToolStripMenuItem.Name = "lorlatoToolStripMenuItem"
		Me.lorlatoToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
		Me.lorlatoToolStripMenuItem.Text = "lorlato"
		' 
		' isToolStripMenuItem
		' 
		Me.isToolStripMenuItem.Name = "isToolStripMenuItem"
		Me.isToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
		Me.isToolStripMenuItem.Text = "is"
		' 
		' goodToolStripMenuItem
		' 
		Me.goodToolStripMenuItem.Name = "goodToolStripMenuItem"
		Me.goodToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
		Me.goodToolStripMenuItem.Text = "good!"
		' 
		' toolStripButton5
		' 
		Me.toolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolStripButton5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.downItem1ToolStripMenuItem, Me.downItem2ToolStripMenuItem, Me.downItem3ToolStripMenuItem})
		Me.toolStripButton5.Image = CType(resources.GetObject("toolStripButton5.Image"), System.Drawing.Image)
		Me.toolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripButton5.Name = "toolStripButton5"
		Me.toolStripButton5.Size = New System.Drawing.Size(29, 22)
		Me.toolStripButton5.Text = "toolStripButton5"
		' 
		' downItem1ToolStripMenuItem
		' 
		Me.downItem1ToolStripMenuItem.Name = "downItem1ToolStripMenuItem"
		Me.downItem1ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.downItem1ToolStripMenuItem.Text = "DownItem1"
		' 
		' downItem2ToolStripMenuItem
		' 
		Me.downItem2ToolStripMenuItem.Name = "downItem2ToolStripMenuItem"
		Me.downItem2ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.downItem2ToolStripMenuItem.Text = "DownItem2"
		' 
		' downItem3ToolStripMenuItem
		' 
		Me.downItem3ToolStripMenuItem.Name = "downItem3ToolStripMenuItem"
		Me.downItem3ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.downItem3ToolStripMenuItem.Text = "DownItem3"
		' 
		' toolStripSplitButton1
		' 
		Me.toolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dropdownItem1ToolStripMenuItem1, Me.dropdownItem2ToolStripMenuItem1, Me.dropdownItem3ToolStripMenuItem1, Me.dropdownItem4ToolStripMenuItem1, Me.dropdownItem5ToolStripMenuItem1, Me.dropdownItem6ToolStripMenuItem1})
		Me.toolStripSplitButton1.Image = CType(resources.GetObject("toolStripSplitButton1.Image"), System.Drawing.Image)
		Me.toolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripSplitButton1.Name = "toolStripSplitButton1"
		Me.toolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
		Me.toolStripSplitButton1.Text = "toolStripSplitButton1"
		' 
		' dropdownItem1ToolStripMenuItem1
		' 
		Me.dropdownItem1ToolStripMenuItem1.Name = "dropdownItem1ToolStripMenuItem1"
		Me.dropdownItem1ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
		Me.dropdownItem1ToolStripMenuItem1.Text = "SplitterButton Item1"
		' 
		' dropdownItem2ToolStripMenuItem1
		' 
		Me.dropdownItem2ToolStripMenuItem1.Name = "dropdownItem2ToolStripMenuItem1"
		Me.dropdownItem2ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
		Me.dropdownItem2ToolStripMenuItem1.Text = "SplitterButton Item2"
		' 
		' dropdownItem3ToolStripMenuItem1
		' 
		Me.dropdownItem3ToolStripMenuItem1.Name = "dropdownItem3ToolStripMenuItem1"
		Me.dropdownItem3ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
		Me.dropdownItem3ToolStripMenuItem1.Text = "SplitterButton Item3"
		' 
		' dropdownItem4ToolStripMenuItem1
		' 
		Me.dropdownItem4ToolStripMenuItem1.Name = "dropdownItem4ToolStripMenuItem1"
		Me.dropdownItem4ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
		Me.dropdownItem4ToolStripMenuItem1.Text = "SplitterButton Item4"
		' 
		' dropdownItem5ToolStripMenuItem1
		' 
		Me.dropdownItem5ToolStripMenuItem1.Name = "dropdownItem5ToolStripMenuItem1"
		Me.dropdownItem5ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
		Me.dropdownItem5ToolStripMenuItem1.Text = "SplitterButton Item5"
		' 
		' dropdownItem6ToolStripMenuItem1
		' 
		Me.dropdownItem6ToolStripMenuItem1.Name = "dropdownItem6ToolStripMenuItem1"
		Me.dropdownItem6ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
		Me.dropdownItem6ToolStripMenuItem1.Text = "SplitterButton Item6"
		' 
		' toolStripSeparator
		' 
		Me.toolStripSeparator.Name = "toolStripSeparator"
		Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
		' 
		' 帮助LToolStripButton
		' 
		Me.帮助LToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.帮助LToolStripButton.Image = CType(resources.GetObject("帮助LToolStripButton.Image"), System.Drawing.Image)
		Me.帮助LToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.帮助LToolStripButton.Name = "帮助LToolStripButton"
		Me.帮助LToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.帮助LToolStripButton.Text = "帮助(&L)"
		' 
		' toolStripButton6
		' 
		Me.toolStripButton6.Items.AddRange(New Object() {"lorlato", "GUI", "Development", "Toolkit", "is", "very", "good!", "http://www.lorlato.com", "skinning", "your", "programe", "liking", "WinAmp!"})
		Me.toolStripButton6.Name = "toolStripButton6"
		Me.toolStripButton6.Size = New System.Drawing.Size(75, 25)
		Me.toolStripButton6.Text = "toolStripButton6"
		' 
		' toolStripTextBox1
		' 
		Me.toolStripTextBox1.Name = "toolStripTextBox1"
		Me.toolStripTextBox1.Size = New System.Drawing.Size(60, 25)
		Me.toolStripTextBox1.Text = "TextBox"
		' 
		' toolStripSeparator7
		' 
		Me.toolStripSeparator7.Name = "toolStripSeparator7"
		Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 25)
		' 
		' toolStripLabel1
		' 
		Me.toolStripLabel1.Font = New System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.toolStripLabel1.ForeColor = System.Drawing.Color.FromArgb(192, 0, 192)
		Me.toolStripLabel1.IsLink = True
		Me.toolStripLabel1.Name = "toolStripLabel1"
		Me.toolStripLabel1.Size = New System.Drawing.Size(161, 12)
		Me.toolStripLabel1.Text = "http://www.lorlato.com"
		' 
		' Form1
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 12F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(526, 385)
		Me.Controls.Add(Me.toolStrip1)
		Me.Controls.Add(Me.menuStrip1)
		Me.Controls.Add(Me.statusStrip1)
		Me.IsMdiContainer = True
		Me.Name = "Form1"
		Me.Text = "Form1"
		Me.menuStrip1.ResumeLayout(False)
		Me.menuStrip1.PerformLayout()
		Me.statusStrip1.ResumeLayout(False)
		Me.statusStrip1.PerformLayout()
		Me.toolStrip1.ResumeLayout(False)
		Me.toolStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
	Private WithEvents fileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents newToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents allControlsTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents skinColorizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents windowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents tileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents tileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents cascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents toolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
	Private WithEvents arrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents myTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents subItem1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents subItem2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents subItem3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
	Private WithEvents skinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents coolorangerssToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents aresrssToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents jarilorssToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents thallOSrssToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents toolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents helpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem3ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem2ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem4ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem1ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
	Private WithEvents toolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Private WithEvents toolStripProgressBar2 As System.Windows.Forms.ToolStripProgressBar
	Private WithEvents toolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
	Private WithEvents dropdownItem5ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
	Private WithEvents timer1 As System.Windows.Forms.Timer
	Private WithEvents toolStrip1 As System.Windows.Forms.ToolStrip
	Private WithEvents toolStripButton1 As System.Windows.Forms.ToolStripButton
	Private WithEvents 打开OToolStripButton As System.Windows.Forms.ToolStripButton
	Private WithEvents 打印PToolStripButton As System.Windows.Forms.ToolStripButton
	Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents toolStripButton2 As System.Windows.Forms.ToolStripButton
	Private WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents toolStripButton4 As System.Windows.Forms.ToolStripButton
	Private WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents toolStripDropDownButton1 As System.Windows.Forms.ToolStripSplitButton
	Private WithEvents lorlatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents isToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents goodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripButton5 As System.Windows.Forms.ToolStripDropDownButton
	Private WithEvents downItem1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents downItem2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents downItem3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
	Private WithEvents dropdownItem1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem5ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents dropdownItem6ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
	Private WithEvents 帮助LToolStripButton As System.Windows.Forms.ToolStripButton
	Private WithEvents toolStripButton6 As System.Windows.Forms.ToolStripComboBox
	Private WithEvents toolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
	Private WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents toolStripLabel1 As System.Windows.Forms.ToolStripLabel
End Class
