<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim linkLabel2 As System.Windows.Forms.LinkLabel
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim listViewItem14 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim listViewItem15 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim listViewItem10 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim listViewItem11 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim listViewItem12 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim listViewItem13 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim listViewItem16 As New System.Windows.Forms.ListViewItem("skin the application UI with 2 lines source code ! ")
        Dim treeNode1 As New System.Windows.Forms.TreeNode("节点4")
        Dim treeNode2 As New System.Windows.Forms.TreeNode("节点6")
        Dim treeNode3 As New System.Windows.Forms.TreeNode("节点7")
        Dim treeNode4 As New System.Windows.Forms.TreeNode("节点5", New System.Windows.Forms.TreeNode() {treeNode2, treeNode3})
        Dim treeNode5 As New System.Windows.Forms.TreeNode("节点0", New System.Windows.Forms.TreeNode() {treeNode1, treeNode4})
        Dim treeNode6 As New System.Windows.Forms.TreeNode("节点8")
        Dim treeNode7 As New System.Windows.Forms.TreeNode("节点9")
        Dim treeNode8 As New System.Windows.Forms.TreeNode("节点1", New System.Windows.Forms.TreeNode() {treeNode6, treeNode7})
        Dim treeNode9 As New System.Windows.Forms.TreeNode("节点2")
        Dim treeNode10 As New System.Windows.Forms.TreeNode("节点11")
        Dim treeNode11 As New System.Windows.Forms.TreeNode("节点12")
        Dim treeNode12 As New System.Windows.Forms.TreeNode("节点13")
        Dim treeNode13 As New System.Windows.Forms.TreeNode("节点15")
        Dim treeNode14 As New System.Windows.Forms.TreeNode("节点14", New System.Windows.Forms.TreeNode() {treeNode13})
        Dim treeNode15 As New System.Windows.Forms.TreeNode("节点3", New System.Windows.Forms.TreeNode() {treeNode10, treeNode11, treeNode12, treeNode14})
        Dim treeNode16 As New System.Windows.Forms.TreeNode("节点16")
        Dim treeNode17 As New System.Windows.Forms.TreeNode("节点18")
        Dim treeNode18 As New System.Windows.Forms.TreeNode("节点17", New System.Windows.Forms.TreeNode() {treeNode17})
        Dim treeNode19 As New System.Windows.Forms.TreeNode("节点10", New System.Windows.Forms.TreeNode() {treeNode16, treeNode18})
        Dim treeNode20 As New System.Windows.Forms.TreeNode("节点24")
        Dim treeNode21 As New System.Windows.Forms.TreeNode("节点25")
        Dim treeNode22 As New System.Windows.Forms.TreeNode("节点19", New System.Windows.Forms.TreeNode() {treeNode20, treeNode21})
        Dim treeNode23 As New System.Windows.Forms.TreeNode("节点22")
        Dim treeNode24 As New System.Windows.Forms.TreeNode("节点23")
        Dim treeNode25 As New System.Windows.Forms.TreeNode("节点20", New System.Windows.Forms.TreeNode() {treeNode23, treeNode24})
        Dim treeNode26 As New System.Windows.Forms.TreeNode("节点26")
        Dim treeNode27 As New System.Windows.Forms.TreeNode("节点43")
        Dim treeNode28 As New System.Windows.Forms.TreeNode("节点42", New System.Windows.Forms.TreeNode() {treeNode27})
        Dim treeNode29 As New System.Windows.Forms.TreeNode("节点41", New System.Windows.Forms.TreeNode() {treeNode28})
        Dim treeNode30 As New System.Windows.Forms.TreeNode("节点40", New System.Windows.Forms.TreeNode() {treeNode29})
        Dim treeNode31 As New System.Windows.Forms.TreeNode("节点39", New System.Windows.Forms.TreeNode() {treeNode30})
        Dim treeNode32 As New System.Windows.Forms.TreeNode("节点38", New System.Windows.Forms.TreeNode() {treeNode31})
        Dim treeNode33 As New System.Windows.Forms.TreeNode("节点37", New System.Windows.Forms.TreeNode() {treeNode32})
        Dim treeNode34 As New System.Windows.Forms.TreeNode("节点36", New System.Windows.Forms.TreeNode() {treeNode33})
        Dim treeNode35 As New System.Windows.Forms.TreeNode("节点32", New System.Windows.Forms.TreeNode() {treeNode34})
        Dim treeNode36 As New System.Windows.Forms.TreeNode("节点35")
        Dim treeNode37 As New System.Windows.Forms.TreeNode("节点34", New System.Windows.Forms.TreeNode() {treeNode36})
        Dim treeNode38 As New System.Windows.Forms.TreeNode("节点33", New System.Windows.Forms.TreeNode() {treeNode37})
        Dim treeNode39 As New System.Windows.Forms.TreeNode("节点30", New System.Windows.Forms.TreeNode() {treeNode35, treeNode38})
        Dim treeNode40 As New System.Windows.Forms.TreeNode("节点29", New System.Windows.Forms.TreeNode() {treeNode39})
        Dim treeNode41 As New System.Windows.Forms.TreeNode("节点28", New System.Windows.Forms.TreeNode() {treeNode40})
        Dim treeNode42 As New System.Windows.Forms.TreeNode("节点27", New System.Windows.Forms.TreeNode() {treeNode41})
        Dim treeNode43 As New System.Windows.Forms.TreeNode("节点21", New System.Windows.Forms.TreeNode() {treeNode26, treeNode42})
        Dim treeNode44 As New System.Windows.Forms.TreeNode("节点31")
        Me.button3 = New System.Windows.Forms.Button
        Me.button2 = New System.Windows.Forms.Button
        Me.button1 = New System.Windows.Forms.Button
        Me.pictureBox1 = New System.Windows.Forms.PictureBox
        Me.textBox1 = New System.Windows.Forms.TextBox
        Me.vScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.checkBox2 = New System.Windows.Forms.CheckBox
        Me.progressBar1 = New System.Windows.Forms.ProgressBar
        Me.dateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.comboBox1 = New System.Windows.Forms.ComboBox
        Me.checkBox3 = New System.Windows.Forms.CheckBox
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel
        Me.checkBox1 = New System.Windows.Forms.CheckBox
        Me.radioButton4 = New System.Windows.Forms.RadioButton
        Me.comboBox2 = New System.Windows.Forms.ComboBox
        Me.radioButton3 = New System.Windows.Forms.RadioButton
        Me.checkBox4 = New System.Windows.Forms.CheckBox
        Me.hScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.radioButton2 = New System.Windows.Forms.RadioButton
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.radioButton1 = New System.Windows.Forms.RadioButton
        Me.trackBar6 = New System.Windows.Forms.TrackBar
        Me.trackBar5 = New System.Windows.Forms.TrackBar
        Me.trackBar4 = New System.Windows.Forms.TrackBar
        Me.trackBar3 = New System.Windows.Forms.TrackBar
        Me.trackBar2 = New System.Windows.Forms.TrackBar
        Me.numericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.domainUpDown1 = New System.Windows.Forms.DomainUpDown
        Me.trackBar1 = New System.Windows.Forms.TrackBar
        Me.numericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.button6 = New System.Windows.Forms.Button
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabPage2 = New System.Windows.Forms.TabPage
        Me.button5 = New System.Windows.Forms.Button
        Me.button4 = New System.Windows.Forms.Button
        Me.label1 = New System.Windows.Forms.Label
        Me.tabPage3 = New System.Windows.Forms.TabPage
        Me.listView1 = New System.Windows.Forms.ListView
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.tabPage4 = New System.Windows.Forms.TabPage
        Me.tabPage5 = New System.Windows.Forms.TabPage
        Me.treeView1 = New System.Windows.Forms.TreeView
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.label2 = New System.Windows.Forms.Label
        linkLabel2 = New System.Windows.Forms.LinkLabel
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox1.SuspendLayout()
        CType(Me.trackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPage1.SuspendLayout()
        Me.tabControl1.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.tabPage4.SuspendLayout()
        Me.tabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'linkLabel2
        '
        linkLabel2.Image = CType(resources.GetObject("linkLabel2.Image"), System.Drawing.Image)
        linkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        linkLabel2.Location = New System.Drawing.Point(52, 17)
        linkLabel2.Name = "linkLabel2"
        linkLabel2.Size = New System.Drawing.Size(68, 69)
        linkLabel2.TabIndex = 21
        linkLabel2.TabStop = True
        linkLabel2.Text = "linkLabel2"
        '
        'button3
        '
        Me.button3.Enabled = False
        Me.button3.Location = New System.Drawing.Point(411, 359)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(75, 23)
        Me.button3.TabIndex = 28
        Me.button3.Text = "Disabled"
        Me.button3.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(492, 359)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(75, 23)
        Me.button2.TabIndex = 27
        Me.button2.Text = "Exit"
        Me.button2.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(288, 359)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(117, 23)
        Me.button1.TabIndex = 25
        Me.button1.Text = "Choose Skin"
        Me.button1.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(12, 341)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(62, 62)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox1.TabIndex = 29
        Me.pictureBox1.TabStop = False
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(394, 288)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(141, 21)
        Me.textBox1.TabIndex = 20
        '
        'vScrollBar1
        '
        Me.vScrollBar1.Location = New System.Drawing.Point(550, 15)
        Me.vScrollBar1.Name = "vScrollBar1"
        Me.vScrollBar1.Size = New System.Drawing.Size(17, 323)
        Me.vScrollBar1.TabIndex = 26
        '
        'checkBox2
        '
        Me.checkBox2.AutoSize = True
        Me.checkBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkBox2.Location = New System.Drawing.Point(102, 52)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Size = New System.Drawing.Size(45, 16)
        Me.checkBox2.TabIndex = 30
        Me.checkBox2.Text = "Flat"
        Me.checkBox2.UseVisualStyleBackColor = True
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(267, 315)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(268, 23)
        Me.progressBar1.TabIndex = 19
        '
        'dateTimePicker1
        '
        Me.dateTimePicker1.Location = New System.Drawing.Point(267, 288)
        Me.dateTimePicker1.Name = "dateTimePicker1"
        Me.dateTimePicker1.Size = New System.Drawing.Size(121, 21)
        Me.dateTimePicker1.TabIndex = 24
        '
        'comboBox1
        '
        Me.comboBox1.FormattingEnabled = True
        Me.comboBox1.Items.AddRange(New Object() {"lorlato's feature:", resources.GetString("comboBox1.Items"), "Smart skinning ! ", "Easy to use ! ", "Free skin creator ! ", "Free skins available ! ", "Simple to distribute !", "Super compatibility !", "Super small ! ", "Theme color ! ", "skin the application UI with 2 lines source code ! "})
        Me.comboBox1.Location = New System.Drawing.Point(13, 289)
        Me.comboBox1.Name = "comboBox1"
        Me.comboBox1.Size = New System.Drawing.Size(121, 20)
        Me.comboBox1.TabIndex = 21
        '
        'checkBox3
        '
        Me.checkBox3.AutoSize = True
        Me.checkBox3.Checked = True
        Me.checkBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkBox3.Location = New System.Drawing.Point(102, 74)
        Me.checkBox3.Name = "checkBox3"
        Me.checkBox3.Size = New System.Drawing.Size(66, 17)
        Me.checkBox3.TabIndex = 31
        Me.checkBox3.Text = "System"
        Me.checkBox3.UseVisualStyleBackColor = True
        '
        'linkLabel1
        '
        Me.linkLabel1.Location = New System.Drawing.Point(80, 370)
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.Size = New System.Drawing.Size(175, 12)
        Me.linkLabel1.TabIndex = 30
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.Text = "http://www.lorlato.com"
        '
        'checkBox1
        '
        Me.checkBox1.AutoSize = True
        Me.checkBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkBox1.Location = New System.Drawing.Point(102, 28)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(78, 17)
        Me.checkBox1.TabIndex = 29
        Me.checkBox1.Text = "Standard"
        Me.checkBox1.UseVisualStyleBackColor = True
        '
        'radioButton4
        '
        Me.radioButton4.AutoSize = True
        Me.radioButton4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radioButton4.Location = New System.Drawing.Point(25, 97)
        Me.radioButton4.Name = "radioButton4"
        Me.radioButton4.Size = New System.Drawing.Size(52, 16)
        Me.radioButton4.TabIndex = 28
        Me.radioButton4.Text = "Popup"
        Me.radioButton4.UseVisualStyleBackColor = True
        '
        'comboBox2
        '
        Me.comboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.comboBox2.FormattingEnabled = True
        Me.comboBox2.Items.AddRange(New Object() {"lorlato's feature:", resources.GetString("comboBox2.Items"), "Smart skinning ! ", "Easy to use ! ", "Free skin creator ! ", "Free skins available ! ", "Simple to distribute !", "Super compatibility !", "Super small ! ", "Theme color ! ", "skin the application UI with 2 lines source code ! "})
        Me.comboBox2.Location = New System.Drawing.Point(140, 289)
        Me.comboBox2.Name = "comboBox2"
        Me.comboBox2.Size = New System.Drawing.Size(121, 20)
        Me.comboBox2.TabIndex = 23
        '
        'radioButton3
        '
        Me.radioButton3.AutoSize = True
        Me.radioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton3.Location = New System.Drawing.Point(25, 74)
        Me.radioButton3.Name = "radioButton3"
        Me.radioButton3.Size = New System.Drawing.Size(65, 17)
        Me.radioButton3.TabIndex = 27
        Me.radioButton3.Text = "System"
        Me.radioButton3.UseVisualStyleBackColor = True
        '
        'checkBox4
        '
        Me.checkBox4.AutoSize = True
        Me.checkBox4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.checkBox4.Location = New System.Drawing.Point(102, 97)
        Me.checkBox4.Name = "checkBox4"
        Me.checkBox4.Size = New System.Drawing.Size(52, 16)
        Me.checkBox4.TabIndex = 32
        Me.checkBox4.Text = "Popup"
        Me.checkBox4.UseVisualStyleBackColor = True
        '
        'hScrollBar1
        '
        Me.hScrollBar1.Location = New System.Drawing.Point(13, 321)
        Me.hScrollBar1.Name = "hScrollBar1"
        Me.hScrollBar1.Size = New System.Drawing.Size(242, 17)
        Me.hScrollBar1.TabIndex = 22
        Me.hScrollBar1.Value = 40
        '
        'radioButton2
        '
        Me.radioButton2.AutoSize = True
        Me.radioButton2.Checked = True
        Me.radioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton2.Location = New System.Drawing.Point(25, 51)
        Me.radioButton2.Name = "radioButton2"
        Me.radioButton2.Size = New System.Drawing.Size(46, 16)
        Me.radioButton2.TabIndex = 26
        Me.radioButton2.TabStop = True
        Me.radioButton2.Text = "Flat"
        Me.radioButton2.UseVisualStyleBackColor = True
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.checkBox4)
        Me.groupBox1.Controls.Add(Me.checkBox3)
        Me.groupBox1.Controls.Add(Me.checkBox2)
        Me.groupBox1.Controls.Add(Me.checkBox1)
        Me.groupBox1.Controls.Add(Me.radioButton4)
        Me.groupBox1.Controls.Add(Me.radioButton3)
        Me.groupBox1.Controls.Add(Me.radioButton2)
        Me.groupBox1.Controls.Add(Me.radioButton1)
        Me.groupBox1.Controls.Add(Me.trackBar6)
        Me.groupBox1.Controls.Add(Me.trackBar5)
        Me.groupBox1.Controls.Add(Me.trackBar4)
        Me.groupBox1.Controls.Add(Me.trackBar3)
        Me.groupBox1.Controls.Add(Me.trackBar2)
        Me.groupBox1.Controls.Add(Me.numericUpDown2)
        Me.groupBox1.Controls.Add(Me.domainUpDown1)
        Me.groupBox1.Controls.Add(Me.trackBar1)
        Me.groupBox1.Controls.Add(Me.numericUpDown1)
        Me.groupBox1.Location = New System.Drawing.Point(12, 143)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(523, 139)
        Me.groupBox1.TabIndex = 18
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "groupBox1"
        '
        'radioButton1
        '
        Me.radioButton1.AutoSize = True
        Me.radioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton1.Location = New System.Drawing.Point(25, 28)
        Me.radioButton1.Name = "radioButton1"
        Me.radioButton1.Size = New System.Drawing.Size(77, 17)
        Me.radioButton1.TabIndex = 25
        Me.radioButton1.Text = "Standard"
        Me.radioButton1.UseVisualStyleBackColor = True
        '
        'trackBar6
        '
        Me.trackBar6.Location = New System.Drawing.Point(382, 20)
        Me.trackBar6.Name = "trackBar6"
        Me.trackBar6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trackBar6.Size = New System.Drawing.Size(45, 104)
        Me.trackBar6.TabIndex = 24
        Me.trackBar6.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'trackBar5
        '
        Me.trackBar5.Location = New System.Drawing.Point(421, 20)
        Me.trackBar5.Name = "trackBar5"
        Me.trackBar5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trackBar5.Size = New System.Drawing.Size(45, 104)
        Me.trackBar5.TabIndex = 23
        Me.trackBar5.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'trackBar4
        '
        Me.trackBar4.Location = New System.Drawing.Point(354, 20)
        Me.trackBar4.Name = "trackBar4"
        Me.trackBar4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trackBar4.Size = New System.Drawing.Size(45, 104)
        Me.trackBar4.TabIndex = 22
        '
        'trackBar3
        '
        Me.trackBar3.Location = New System.Drawing.Point(244, 56)
        Me.trackBar3.Name = "trackBar3"
        Me.trackBar3.Size = New System.Drawing.Size(104, 45)
        Me.trackBar3.TabIndex = 21
        Me.trackBar3.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'trackBar2
        '
        Me.trackBar2.Location = New System.Drawing.Point(244, 94)
        Me.trackBar2.Name = "trackBar2"
        Me.trackBar2.Size = New System.Drawing.Size(104, 45)
        Me.trackBar2.TabIndex = 20
        Me.trackBar2.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'numericUpDown2
        '
        Me.numericUpDown2.Hexadecimal = True
        Me.numericUpDown2.Location = New System.Drawing.Point(180, 83)
        Me.numericUpDown2.Name = "numericUpDown2"
        Me.numericUpDown2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.numericUpDown2.Size = New System.Drawing.Size(50, 21)
        Me.numericUpDown2.TabIndex = 17
        '
        'domainUpDown1
        '
        Me.domainUpDown1.Items.Add("item1")
        Me.domainUpDown1.Items.Add("item2")
        Me.domainUpDown1.Items.Add("item3")
        Me.domainUpDown1.Items.Add("item4")
        Me.domainUpDown1.Items.Add("item5")
        Me.domainUpDown1.Items.Add("item6")
        Me.domainUpDown1.Items.Add("item7")
        Me.domainUpDown1.Items.Add("item8")
        Me.domainUpDown1.Location = New System.Drawing.Point(180, 56)
        Me.domainUpDown1.Name = "domainUpDown1"
        Me.domainUpDown1.Size = New System.Drawing.Size(50, 21)
        Me.domainUpDown1.TabIndex = 16
        Me.domainUpDown1.Text = "domainUpDown1"
        '
        'trackBar1
        '
        Me.trackBar1.Location = New System.Drawing.Point(244, 27)
        Me.trackBar1.Name = "trackBar1"
        Me.trackBar1.Size = New System.Drawing.Size(104, 45)
        Me.trackBar1.TabIndex = 7
        '
        'numericUpDown1
        '
        Me.numericUpDown1.Location = New System.Drawing.Point(180, 28)
        Me.numericUpDown1.Name = "numericUpDown1"
        Me.numericUpDown1.Size = New System.Drawing.Size(50, 21)
        Me.numericUpDown1.TabIndex = 14
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.label2)
        Me.tabPage1.Location = New System.Drawing.Point(4, 21)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage1.Size = New System.Drawing.Size(372, 99)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "tabPage1"
        Me.tabPage1.UseVisualStyleBackColor = True
        '
        'button6
        '
        Me.button6.Location = New System.Drawing.Point(187, 67)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(75, 23)
        Me.button6.TabIndex = 14
        Me.button6.Text = "button6"
        Me.button6.UseVisualStyleBackColor = True
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Controls.Add(Me.tabPage4)
        Me.tabControl1.Controls.Add(Me.tabPage5)
        Me.tabControl1.Location = New System.Drawing.Point(155, 12)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(380, 124)
        Me.tabControl1.TabIndex = 17
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.RichTextBox2)
        Me.tabPage2.Controls.Add(Me.button6)
        Me.tabPage2.Controls.Add(Me.button5)
        Me.tabPage2.Controls.Add(Me.button4)
        Me.tabPage2.Controls.Add(Me.label1)
        Me.tabPage2.Location = New System.Drawing.Point(4, 21)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage2.Size = New System.Drawing.Size(372, 99)
        Me.tabPage2.TabIndex = 1
        Me.tabPage2.Text = "tabPage2"
        Me.tabPage2.UseVisualStyleBackColor = True
        '
        'button5
        '
        Me.button5.Location = New System.Drawing.Point(187, 37)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(75, 23)
        Me.button5.TabIndex = 13
        Me.button5.Text = "button5"
        Me.button5.UseVisualStyleBackColor = True
        '
        'button4
        '
        Me.button4.Location = New System.Drawing.Point(187, 7)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(75, 23)
        Me.button4.TabIndex = 12
        Me.button4.Text = "button4"
        Me.button4.UseVisualStyleBackColor = True
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(276, 12)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(41, 12)
        Me.label1.TabIndex = 18
        Me.label1.Text = "label1"
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.listView1)
        Me.tabPage3.Location = New System.Drawing.Point(4, 21)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage3.Size = New System.Drawing.Size(372, 99)
        Me.tabPage3.TabIndex = 2
        Me.tabPage3.Text = "tabPage3"
        Me.tabPage3.UseVisualStyleBackColor = True
        '
        'listView1
        '
        Me.listView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader1, Me.columnHeader2, Me.columnHeader3})
        Me.listView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {listViewItem14, listViewItem15, listViewItem10, listViewItem11, listViewItem12, listViewItem13, listViewItem16})
        Me.listView1.Location = New System.Drawing.Point(10, 6)
        Me.listView1.Name = "listView1"
        Me.listView1.Size = New System.Drawing.Size(347, 87)
        Me.listView1.TabIndex = 0
        Me.listView1.UseCompatibleStateImageBehavior = False
        Me.listView1.View = System.Windows.Forms.View.Details
        '
        'columnHeader1
        '
        Me.columnHeader1.Width = 139
        '
        'columnHeader2
        '
        Me.columnHeader2.Width = 88
        '
        'columnHeader3
        '
        Me.columnHeader3.Width = 96
        '
        'tabPage4
        '
        Me.tabPage4.Controls.Add(linkLabel2)
        Me.tabPage4.Location = New System.Drawing.Point(4, 21)
        Me.tabPage4.Name = "tabPage4"
        Me.tabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage4.Size = New System.Drawing.Size(372, 99)
        Me.tabPage4.TabIndex = 3
        Me.tabPage4.Text = "tabPage4"
        Me.tabPage4.UseVisualStyleBackColor = True
        '
        'tabPage5
        '
        Me.tabPage5.Controls.Add(Me.treeView1)
        Me.tabPage5.Location = New System.Drawing.Point(4, 21)
        Me.tabPage5.Name = "tabPage5"
        Me.tabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage5.Size = New System.Drawing.Size(372, 99)
        Me.tabPage5.TabIndex = 4
        Me.tabPage5.Text = "tabPage5"
        Me.tabPage5.UseVisualStyleBackColor = True
        '
        'treeView1
        '
        Me.treeView1.Location = New System.Drawing.Point(11, 12)
        Me.treeView1.Name = "treeView1"
        treeNode1.Name = "节点4"
        treeNode1.Text = "节点4"
        treeNode2.Name = "节点6"
        treeNode2.Text = "节点6"
        treeNode3.Name = "节点7"
        treeNode3.Text = "节点7"
        treeNode4.Name = "节点5"
        treeNode4.Text = "节点5"
        treeNode5.Name = "节点0"
        treeNode5.Text = "节点0"
        treeNode6.Name = "节点8"
        treeNode6.Text = "节点8"
        treeNode7.Name = "节点9"
        treeNode7.Text = "节点9"
        treeNode8.Name = "节点1"
        treeNode8.Text = "节点1"
        treeNode9.Name = "节点2"
        treeNode9.Text = "节点2"
        treeNode10.Name = "节点11"
        treeNode10.Text = "节点11"
        treeNode11.Name = "节点12"
        treeNode11.Text = "节点12"
        treeNode12.Name = "节点13"
        treeNode12.Text = "节点13"
        treeNode13.Name = "节点15"
        treeNode13.Text = "节点15"
        treeNode14.Name = "节点14"
        treeNode14.Text = "节点14"
        treeNode15.Name = "节点3"
        treeNode15.Text = "节点3"
        treeNode16.Name = "节点16"
        treeNode16.Text = "节点16"
        treeNode17.Name = "节点18"
        treeNode17.Text = "节点18"
        treeNode18.Name = "节点17"
        treeNode18.Text = "节点17"
        treeNode19.Name = "节点10"
        treeNode19.Text = "节点10"
        treeNode20.Name = "节点24"
        treeNode20.Text = "节点24"
        treeNode21.Name = "节点25"
        treeNode21.Text = "节点25"
        treeNode22.Name = "节点19"
        treeNode22.Text = "节点19"
        treeNode23.Name = "节点22"
        treeNode23.Text = "节点22"
        treeNode24.Name = "节点23"
        treeNode24.Text = "节点23"
        treeNode25.Name = "节点20"
        treeNode25.Text = "节点20"
        treeNode26.Name = "节点26"
        treeNode26.Text = "节点26"
        treeNode27.Name = "节点43"
        treeNode27.Text = "节点43"
        treeNode28.Name = "节点42"
        treeNode28.Text = "节点42"
        treeNode29.Name = "节点41"
        treeNode29.Text = "节点41"
        treeNode30.Name = "节点40"
        treeNode30.Text = "节点40"
        treeNode31.Name = "节点39"
        treeNode31.Text = "节点39"
        treeNode32.Name = "节点38"
        treeNode32.Text = "节点38"
        treeNode33.Name = "节点37"
        treeNode33.Text = "节点37"
        treeNode34.Name = "节点36"
        treeNode34.Text = "节点36"
        treeNode35.Name = "节点32"
        treeNode35.Text = "节点32"
        treeNode36.Name = "节点35"
        treeNode36.Text = "节点35"
        treeNode37.Name = "节点34"
        treeNode37.Text = "节点34"
        treeNode38.Name = "节点33"
        treeNode38.Text = "节点33"
        treeNode39.Name = "节点30"
        treeNode39.Text = "节点30"
        treeNode40.Name = "节点29"
        treeNode40.Text = "节点29"
        treeNode41.Name = "节点28"
        treeNode41.Text = "节点28"
        treeNode42.Name = "节点27"
        treeNode42.Text = "节点27"
        treeNode43.Name = "节点21"
        treeNode43.Text = "节点21"
        treeNode44.Name = "节点31"
        treeNode44.Text = "节点31"
        Me.treeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode5, treeNode8, treeNode9, treeNode15, treeNode19, treeNode22, treeNode25, treeNode43, treeNode44})
        Me.treeView1.Size = New System.Drawing.Size(188, 75)
        Me.treeView1.TabIndex = 0
        '
        'openFileDialog1
        '
        Me.openFileDialog1.FileName = "openFileDialog1"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(13, 15)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(136, 122)
        Me.RichTextBox1.TabIndex = 31
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(20, 6)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(161, 84)
        Me.RichTextBox2.TabIndex = 32
        Me.RichTextBox2.Text = resources.GetString("RichTextBox2.Text")
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(45, 28)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(282, 46)
        Me.label2.TabIndex = 1
        Me.label2.Text = "lorlato for VB.NET 程序员预留一个Listbox BUG, 使用会提示错误.购买正式版取消BUG"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(593, 424)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.textBox1)
        Me.Controls.Add(Me.vScrollBar1)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.dateTimePicker1)
        Me.Controls.Add(Me.comboBox1)
        Me.Controls.Add(Me.linkLabel1)
        Me.Controls.Add(Me.comboBox2)
        Me.Controls.Add(Me.hScrollBar1)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.trackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage1.ResumeLayout(False)
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage2.PerformLayout()
        Me.tabPage3.ResumeLayout(False)
        Me.tabPage4.ResumeLayout(False)
        Me.tabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Private WithEvents vScrollBar1 As System.Windows.Forms.VScrollBar
    Private WithEvents checkBox2 As System.Windows.Forms.CheckBox
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents dateTimePicker1 As System.Windows.Forms.DateTimePicker
    Private WithEvents comboBox1 As System.Windows.Forms.ComboBox
    Private WithEvents checkBox3 As System.Windows.Forms.CheckBox
    Private WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
    Private WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Private WithEvents radioButton4 As System.Windows.Forms.RadioButton
    Private WithEvents comboBox2 As System.Windows.Forms.ComboBox
    Private WithEvents radioButton3 As System.Windows.Forms.RadioButton
    Private WithEvents checkBox4 As System.Windows.Forms.CheckBox
    Private WithEvents hScrollBar1 As System.Windows.Forms.HScrollBar
    Private WithEvents radioButton2 As System.Windows.Forms.RadioButton
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton1 As System.Windows.Forms.RadioButton
    Private WithEvents trackBar6 As System.Windows.Forms.TrackBar
    Private WithEvents trackBar5 As System.Windows.Forms.TrackBar
    Private WithEvents trackBar4 As System.Windows.Forms.TrackBar
    Private WithEvents trackBar3 As System.Windows.Forms.TrackBar
    Private WithEvents trackBar2 As System.Windows.Forms.TrackBar
    Private WithEvents numericUpDown2 As System.Windows.Forms.NumericUpDown
    Private WithEvents domainUpDown1 As System.Windows.Forms.DomainUpDown
    Private WithEvents trackBar1 As System.Windows.Forms.TrackBar
    Private WithEvents numericUpDown1 As System.Windows.Forms.NumericUpDown
    Private WithEvents tabPage1 As System.Windows.Forms.TabPage
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents tabControl1 As System.Windows.Forms.TabControl
    Private WithEvents tabPage2 As System.Windows.Forms.TabPage
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents tabPage3 As System.Windows.Forms.TabPage
    Private WithEvents listView1 As System.Windows.Forms.ListView
    Private WithEvents columnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents columnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents columnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents tabPage4 As System.Windows.Forms.TabPage
    Private WithEvents tabPage5 As System.Windows.Forms.TabPage
    Private WithEvents treeView1 As System.Windows.Forms.TreeView
    Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Private WithEvents label2 As System.Windows.Forms.Label


End Class
