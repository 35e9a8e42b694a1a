Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context2ZoomIn = New System.Windows.Forms.ToolStripMenuItem
        Me.Context2ZoomOut = New System.Windows.Forms.ToolStripMenuItem
        Me.Context2Previous = New System.Windows.Forms.ToolStripMenuItem
        Me.Context2ShowAll = New System.Windows.Forms.ToolStripMenuItem
        Me.Context2Move = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.Context2CopyImage = New System.Windows.Forms.ToolStripMenuItem
        Me.Context2PrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.Context2PrintImage = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonFT = New System.Windows.Forms.Button
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonNK = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButtonAbs = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ToolStripGraph = New System.Windows.Forms.ToolStrip
        Me.TSButtonZoomIn = New System.Windows.Forms.ToolStripButton
        Me.TSButtonZoomOut = New System.Windows.Forms.ToolStripButton
        Me.TSButtonZoomBack = New System.Windows.Forms.ToolStripButton
        Me.TSButtonShowAll = New System.Windows.Forms.ToolStripButton
        Me.TSButtonHand = New System.Windows.Forms.ToolStripButton
        Me.TSButtonPos1 = New System.Windows.Forms.ToolStripButton
        Me.TSButtonPos2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSButtonOffset = New System.Windows.Forms.ToolStripButton
        Me.TSButtonOffsetRes = New System.Windows.Forms.ToolStripButton
        Me.TSButtonOffsetPlus = New System.Windows.Forms.ToolStripButton
        Me.TSButtonOffsetMinus = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuNewProject = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuOpenProject = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuSaveProject = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripOpenTDD = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripOpenFT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripCopyData = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripCopyImage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripFile = New System.Windows.Forms.ToolStrip
        Me.TSButtonNPJ = New System.Windows.Forms.ToolStripButton
        Me.TSButtonOPJ = New System.Windows.Forms.ToolStripButton
        Me.TSButtonSPJ = New System.Windows.Forms.ToolStripButton
        Me.TSButtonOTD = New System.Windows.Forms.ToolStripButton
        Me.TSButtonOFT = New System.Windows.Forms.ToolStripButton
        Me.TSButtonSave = New System.Windows.Forms.ToolStripButton
        Me.TSButtonPrint = New System.Windows.Forms.ToolStripButton
        Me.TSButtonSetting = New System.Windows.Forms.ToolStripButton
        Me.ToolStripCalc = New System.Windows.Forms.ToolStrip
        Me.TSButtonRemove = New System.Windows.Forms.ToolStripButton
        Me.TSButtonRemovePeak = New System.Windows.Forms.ToolStripButton
        Me.TSButtonFT = New System.Windows.Forms.ToolStripButton
        Me.TSButtonPhaseUP = New System.Windows.Forms.ToolStripButton
        Me.TSButtonPhaseDown = New System.Windows.Forms.ToolStripButton
        Me.TSButtonAbs = New System.Windows.Forms.ToolStripButton
        Me.TSButtonNK = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context1Show = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1Color = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C6 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C7 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1C8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1Save = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1CopyData = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1Remove = New System.Windows.Forms.ToolStripMenuItem
        Me.Context1Info = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.LeftToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.ToolStripGraph.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripFile.SuspendLayout()
        Me.ToolStripCalc.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        Me.ToolStripContainer1.BottomToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TableLayoutPanel1)
        resources.ApplyResources(Me.ToolStripContainer1.ContentPanel, "ToolStripContainer1.ContentPanel")
        resources.ApplyResources(Me.ToolStripContainer1, "ToolStripContainer1")
        '
        'ToolStripContainer1.LeftToolStripPanel
        '
        Me.ToolStripContainer1.LeftToolStripPanel.Controls.Add(Me.ToolStripGraph)
        Me.ToolStripContainer1.LeftToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        Me.ToolStripContainer1.RightToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStripCalc)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStripFile)
        Me.ToolStripContainer1.TopToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.StatusLabel1})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Step = 5
        '
        'StatusLabel1
        '
        Me.StatusLabel1.Name = "StatusLabel1"
        resources.ApplyResources(Me.StatusLabel1, "StatusLabel1")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AllowDrop = True
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.TreeView1)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1)
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageList = Me.ImageList2
        Me.TreeView1.LabelEdit = True
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.ToolTip1.SetToolTip(Me.TreeView1, resources.GetString("TreeView1.ToolTip"))
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "data.ico")
        Me.ImageList2.Images.SetKeyName(1, "data.ico")
        Me.ImageList2.Images.SetKeyName(2, "data.ico")
        Me.ImageList2.Images.SetKeyName(3, "data.ico")
        Me.ImageList2.Images.SetKeyName(4, "data.ico")
        Me.ImageList2.Images.SetKeyName(5, "data.ico")
        Me.ImageList2.Images.SetKeyName(6, "data.ico")
        Me.ImageList2.Images.SetKeyName(7, "data.ico")
        Me.ImageList2.Images.SetKeyName(8, "dataTD.ico")
        Me.ImageList2.Images.SetKeyName(9, "dataSB.ico")
        Me.ImageList2.Images.SetKeyName(10, "dataPS.ico")
        Me.ImageList2.Images.SetKeyName(11, "dataAB.ico")
        Me.ImageList2.Images.SetKeyName(12, "datan.ico")
        Me.ImageList2.Images.SetKeyName(13, "datak.ico")
        '
        'TabControl1
        '
        Me.TabControl1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context2ZoomIn, Me.Context2ZoomOut, Me.Context2Previous, Me.Context2ShowAll, Me.Context2Move, Me.ToolStripSeparator6, Me.Context2CopyImage, Me.Context2PrintPreview, Me.Context2PrintImage})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        resources.ApplyResources(Me.ContextMenuStrip2, "ContextMenuStrip2")
        '
        'Context2ZoomIn
        '
        Me.Context2ZoomIn.CheckOnClick = True
        resources.ApplyResources(Me.Context2ZoomIn, "Context2ZoomIn")
        Me.Context2ZoomIn.Name = "Context2ZoomIn"
        '
        'Context2ZoomOut
        '
        Me.Context2ZoomOut.CheckOnClick = True
        resources.ApplyResources(Me.Context2ZoomOut, "Context2ZoomOut")
        Me.Context2ZoomOut.Name = "Context2ZoomOut"
        '
        'Context2Previous
        '
        resources.ApplyResources(Me.Context2Previous, "Context2Previous")
        Me.Context2Previous.Name = "Context2Previous"
        '
        'Context2ShowAll
        '
        resources.ApplyResources(Me.Context2ShowAll, "Context2ShowAll")
        Me.Context2ShowAll.Name = "Context2ShowAll"
        '
        'Context2Move
        '
        Me.Context2Move.CheckOnClick = True
        resources.ApplyResources(Me.Context2Move, "Context2Move")
        Me.Context2Move.Name = "Context2Move"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'Context2CopyImage
        '
        resources.ApplyResources(Me.Context2CopyImage, "Context2CopyImage")
        Me.Context2CopyImage.Name = "Context2CopyImage"
        '
        'Context2PrintPreview
        '
        resources.ApplyResources(Me.Context2PrintPreview, "Context2PrintPreview")
        Me.Context2PrintPreview.Name = "Context2PrintPreview"
        '
        'Context2PrintImage
        '
        resources.ApplyResources(Me.Context2PrintImage, "Context2PrintImage")
        Me.Context2PrintImage.Name = "Context2PrintImage"
        '
        'TabPage1
        '
        Me.TabPage1.AllowDrop = True
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonFT)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ButtonFT
        '
        Me.ButtonFT.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ButtonFT, "ButtonFT")
        Me.ButtonFT.Name = "ButtonFT"
        Me.ButtonFT.UseVisualStyleBackColor = False
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {resources.GetString("ComboBox3.Items"), resources.GetString("ComboBox3.Items1"), resources.GetString("ComboBox3.Items2"), resources.GetString("ComboBox3.Items3"), resources.GetString("ComboBox3.Items4"), resources.GetString("ComboBox3.Items5"), resources.GetString("ComboBox3.Items6")})
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.Name = "ComboBox3"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 1
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        resources.ApplyResources(Me.NumericUpDown3, "NumericUpDown3")
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Value = New Decimal(New Integer() {50, 0, 0, 65536})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown4, "NumericUpDown4")
        Me.NumericUpDown4.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        resources.ApplyResources(Me.NumericUpDown2, "NumericUpDown2")
        Me.NumericUpDown2.Name = "NumericUpDown2"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2"), resources.GetString("ComboBox1.Items3"), resources.GetString("ComboBox1.Items4")})
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TabPage2
        '
        Me.TabPage2.AllowDrop = True
        Me.TabPage2.Controls.Add(Me.SplitContainer2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox2)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.ButtonNK)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.ComboBox4)
        Me.GroupBox3.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'NumericUpDown5
        '
        resources.ApplyResources(Me.NumericUpDown5, "NumericUpDown5")
        Me.NumericUpDown5.Name = "NumericUpDown5"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'ButtonNK
        '
        Me.ButtonNK.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ButtonNK, "ButtonNK")
        Me.ButtonNK.Name = "ButtonNK"
        Me.ButtonNK.UseVisualStyleBackColor = False
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonAbs)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'ButtonAbs
        '
        Me.ButtonAbs.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ButtonAbs, "ButtonAbs")
        Me.ButtonAbs.Name = "ButtonAbs"
        Me.ButtonAbs.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'TabPage3
        '
        Me.TabPage3.AllowDrop = True
        Me.TabPage3.Controls.Add(Me.SplitContainer3)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        resources.ApplyResources(Me.SplitContainer3, "SplitContainer3")
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'TabPage5
        '
        Me.TabPage5.AllowDrop = True
        Me.TabPage5.Controls.Add(Me.SplitContainer4)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'SplitContainer4
        '
        resources.ApplyResources(Me.SplitContainer4, "SplitContainer4")
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.AllowDrop = True
        Me.TabPage6.Controls.Add(Me.SplitContainer5)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'SplitContainer5
        '
        resources.ApplyResources(Me.SplitContainer5, "SplitContainer5")
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.AllowDrop = True
        Me.TabPage7.Controls.Add(Me.SplitContainer6)
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'SplitContainer6
        '
        resources.ApplyResources(Me.SplitContainer6, "SplitContainer6")
        Me.SplitContainer6.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.GroupBox6)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'ToolStripGraph
        '
        Me.ToolStripGraph.AllowItemReorder = True
        resources.ApplyResources(Me.ToolStripGraph, "ToolStripGraph")
        Me.ToolStripGraph.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSButtonZoomIn, Me.TSButtonZoomOut, Me.TSButtonZoomBack, Me.TSButtonShowAll, Me.TSButtonHand, Me.TSButtonPos1, Me.TSButtonPos2, Me.ToolStripSeparator5, Me.TSButtonOffset, Me.TSButtonOffsetRes, Me.TSButtonOffsetPlus, Me.TSButtonOffsetMinus})
        Me.ToolStripGraph.Name = "ToolStripGraph"
        Me.ToolStripGraph.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'TSButtonZoomIn
        '
        Me.TSButtonZoomIn.CheckOnClick = True
        Me.TSButtonZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonZoomIn, "TSButtonZoomIn")
        Me.TSButtonZoomIn.Name = "TSButtonZoomIn"
        '
        'TSButtonZoomOut
        '
        Me.TSButtonZoomOut.CheckOnClick = True
        Me.TSButtonZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonZoomOut, "TSButtonZoomOut")
        Me.TSButtonZoomOut.Name = "TSButtonZoomOut"
        '
        'TSButtonZoomBack
        '
        Me.TSButtonZoomBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonZoomBack, "TSButtonZoomBack")
        Me.TSButtonZoomBack.Name = "TSButtonZoomBack"
        '
        'TSButtonShowAll
        '
        Me.TSButtonShowAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonShowAll, "TSButtonShowAll")
        Me.TSButtonShowAll.Name = "TSButtonShowAll"
        '
        'TSButtonHand
        '
        Me.TSButtonHand.CheckOnClick = True
        Me.TSButtonHand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonHand, "TSButtonHand")
        Me.TSButtonHand.Name = "TSButtonHand"
        '
        'TSButtonPos1
        '
        Me.TSButtonPos1.CheckOnClick = True
        Me.TSButtonPos1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonPos1, "TSButtonPos1")
        Me.TSButtonPos1.Name = "TSButtonPos1"
        '
        'TSButtonPos2
        '
        Me.TSButtonPos2.CheckOnClick = True
        Me.TSButtonPos2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonPos2, "TSButtonPos2")
        Me.TSButtonPos2.Name = "TSButtonPos2"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'TSButtonOffset
        '
        Me.TSButtonOffset.CheckOnClick = True
        Me.TSButtonOffset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOffset, "TSButtonOffset")
        Me.TSButtonOffset.Name = "TSButtonOffset"
        '
        'TSButtonOffsetRes
        '
        Me.TSButtonOffsetRes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOffsetRes, "TSButtonOffsetRes")
        Me.TSButtonOffsetRes.Name = "TSButtonOffsetRes"
        '
        'TSButtonOffsetPlus
        '
        Me.TSButtonOffsetPlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOffsetPlus, "TSButtonOffsetPlus")
        Me.TSButtonOffsetPlus.Name = "TSButtonOffsetPlus"
        '
        'TSButtonOffsetMinus
        '
        Me.TSButtonOffsetMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOffsetMinus, "TSButtonOffsetMinus")
        Me.TSButtonOffsetMinus.Name = "TSButtonOffsetMinus"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuFile, Me.ToolStripMenuEdit, Me.ToolStripSetting, Me.ToolStripAbout})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'ToolStripMenuFile
        '
        Me.ToolStripMenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuNewProject, Me.ToolStripMenuOpenProject, Me.ToolStripMenuSaveProject, Me.ToolStripSeparator8, Me.ToolStripOpenTDD, Me.ToolStripOpenFT, Me.ToolStripSave, Me.ToolStripSeparator9, Me.ToolStripPrint, Me.ToolStripPreview, Me.ToolStripSeparator7, Me.ToolStripExit})
        Me.ToolStripMenuFile.Name = "ToolStripMenuFile"
        resources.ApplyResources(Me.ToolStripMenuFile, "ToolStripMenuFile")
        '
        'ToolStripMenuNewProject
        '
        resources.ApplyResources(Me.ToolStripMenuNewProject, "ToolStripMenuNewProject")
        Me.ToolStripMenuNewProject.Name = "ToolStripMenuNewProject"
        '
        'ToolStripMenuOpenProject
        '
        resources.ApplyResources(Me.ToolStripMenuOpenProject, "ToolStripMenuOpenProject")
        Me.ToolStripMenuOpenProject.Name = "ToolStripMenuOpenProject"
        '
        'ToolStripMenuSaveProject
        '
        resources.ApplyResources(Me.ToolStripMenuSaveProject, "ToolStripMenuSaveProject")
        Me.ToolStripMenuSaveProject.Name = "ToolStripMenuSaveProject"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'ToolStripOpenTDD
        '
        resources.ApplyResources(Me.ToolStripOpenTDD, "ToolStripOpenTDD")
        Me.ToolStripOpenTDD.Name = "ToolStripOpenTDD"
        '
        'ToolStripOpenFT
        '
        resources.ApplyResources(Me.ToolStripOpenFT, "ToolStripOpenFT")
        Me.ToolStripOpenFT.Name = "ToolStripOpenFT"
        '
        'ToolStripSave
        '
        resources.ApplyResources(Me.ToolStripSave, "ToolStripSave")
        Me.ToolStripSave.Name = "ToolStripSave"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ToolStripPrint
        '
        resources.ApplyResources(Me.ToolStripPrint, "ToolStripPrint")
        Me.ToolStripPrint.Name = "ToolStripPrint"
        '
        'ToolStripPreview
        '
        resources.ApplyResources(Me.ToolStripPreview, "ToolStripPreview")
        Me.ToolStripPreview.Name = "ToolStripPreview"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        resources.ApplyResources(Me.ToolStripExit, "ToolStripExit")
        '
        'ToolStripMenuEdit
        '
        Me.ToolStripMenuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripCopyData, Me.ToolStripCopyImage})
        Me.ToolStripMenuEdit.Name = "ToolStripMenuEdit"
        resources.ApplyResources(Me.ToolStripMenuEdit, "ToolStripMenuEdit")
        '
        'ToolStripCopyData
        '
        resources.ApplyResources(Me.ToolStripCopyData, "ToolStripCopyData")
        Me.ToolStripCopyData.Name = "ToolStripCopyData"
        '
        'ToolStripCopyImage
        '
        resources.ApplyResources(Me.ToolStripCopyImage, "ToolStripCopyImage")
        Me.ToolStripCopyImage.Name = "ToolStripCopyImage"
        '
        'ToolStripSetting
        '
        Me.ToolStripSetting.Name = "ToolStripSetting"
        resources.ApplyResources(Me.ToolStripSetting, "ToolStripSetting")
        '
        'ToolStripAbout
        '
        Me.ToolStripAbout.Name = "ToolStripAbout"
        resources.ApplyResources(Me.ToolStripAbout, "ToolStripAbout")
        '
        'ToolStripFile
        '
        Me.ToolStripFile.AllowItemReorder = True
        Me.ToolStripFile.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ToolStripFile, "ToolStripFile")
        Me.ToolStripFile.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStripFile.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSButtonNPJ, Me.TSButtonOPJ, Me.TSButtonSPJ, Me.TSButtonOTD, Me.TSButtonOFT, Me.TSButtonSave, Me.TSButtonPrint, Me.TSButtonSetting})
        Me.ToolStripFile.Name = "ToolStripFile"
        Me.ToolStripFile.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'TSButtonNPJ
        '
        Me.TSButtonNPJ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonNPJ, "TSButtonNPJ")
        Me.TSButtonNPJ.Name = "TSButtonNPJ"
        '
        'TSButtonOPJ
        '
        Me.TSButtonOPJ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOPJ, "TSButtonOPJ")
        Me.TSButtonOPJ.Name = "TSButtonOPJ"
        '
        'TSButtonSPJ
        '
        Me.TSButtonSPJ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonSPJ, "TSButtonSPJ")
        Me.TSButtonSPJ.Name = "TSButtonSPJ"
        '
        'TSButtonOTD
        '
        Me.TSButtonOTD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOTD, "TSButtonOTD")
        Me.TSButtonOTD.Name = "TSButtonOTD"
        '
        'TSButtonOFT
        '
        Me.TSButtonOFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonOFT, "TSButtonOFT")
        Me.TSButtonOFT.Name = "TSButtonOFT"
        '
        'TSButtonSave
        '
        Me.TSButtonSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonSave, "TSButtonSave")
        Me.TSButtonSave.Name = "TSButtonSave"
        '
        'TSButtonPrint
        '
        Me.TSButtonPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonPrint, "TSButtonPrint")
        Me.TSButtonPrint.Name = "TSButtonPrint"
        '
        'TSButtonSetting
        '
        Me.TSButtonSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonSetting, "TSButtonSetting")
        Me.TSButtonSetting.Name = "TSButtonSetting"
        '
        'ToolStripCalc
        '
        Me.ToolStripCalc.AllowItemReorder = True
        resources.ApplyResources(Me.ToolStripCalc, "ToolStripCalc")
        Me.ToolStripCalc.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripCalc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSButtonRemove, Me.TSButtonRemovePeak, Me.TSButtonFT, Me.TSButtonPhaseUP, Me.TSButtonPhaseDown, Me.TSButtonAbs, Me.TSButtonNK})
        Me.ToolStripCalc.Name = "ToolStripCalc"
        Me.ToolStripCalc.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'TSButtonRemove
        '
        Me.TSButtonRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonRemove, "TSButtonRemove")
        Me.TSButtonRemove.Name = "TSButtonRemove"
        '
        'TSButtonRemovePeak
        '
        Me.TSButtonRemovePeak.CheckOnClick = True
        Me.TSButtonRemovePeak.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonRemovePeak, "TSButtonRemovePeak")
        Me.TSButtonRemovePeak.Name = "TSButtonRemovePeak"
        '
        'TSButtonFT
        '
        Me.TSButtonFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonFT, "TSButtonFT")
        Me.TSButtonFT.Name = "TSButtonFT"
        '
        'TSButtonPhaseUP
        '
        Me.TSButtonPhaseUP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonPhaseUP, "TSButtonPhaseUP")
        Me.TSButtonPhaseUP.Name = "TSButtonPhaseUP"
        '
        'TSButtonPhaseDown
        '
        Me.TSButtonPhaseDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonPhaseDown, "TSButtonPhaseDown")
        Me.TSButtonPhaseDown.Name = "TSButtonPhaseDown"
        '
        'TSButtonAbs
        '
        Me.TSButtonAbs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonAbs, "TSButtonAbs")
        Me.TSButtonAbs.Name = "TSButtonAbs"
        '
        'TSButtonNK
        '
        Me.TSButtonNK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSButtonNK, "TSButtonNK")
        Me.TSButtonNK.Name = "TSButtonNK"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        resources.ApplyResources(Me.toolStripSeparator1, "toolStripSeparator1")
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        resources.ApplyResources(Me.toolStripSeparator2, "toolStripSeparator2")
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        resources.ApplyResources(Me.toolStripSeparator3, "toolStripSeparator3")
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        resources.ApplyResources(Me.toolStripSeparator4, "toolStripSeparator4")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context1Show, Me.Context1Color, Me.Context1Save, Me.Context1CopyData, Me.Context1Remove, Me.Context1Info})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'Context1Show
        '
        Me.Context1Show.Checked = True
        Me.Context1Show.CheckOnClick = True
        Me.Context1Show.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Context1Show.Name = "Context1Show"
        resources.ApplyResources(Me.Context1Show, "Context1Show")
        '
        'Context1Color
        '
        Me.Context1Color.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context1C1, Me.Context1C2, Me.Context1C3, Me.Context1C4, Me.Context1C5, Me.Context1C6, Me.Context1C7, Me.Context1C8})
        Me.Context1Color.Name = "Context1Color"
        resources.ApplyResources(Me.Context1Color, "Context1Color")
        '
        'Context1C1
        '
        Me.Context1C1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C1.Name = "Context1C1"
        resources.ApplyResources(Me.Context1C1, "Context1C1")
        Me.Context1C1.Tag = "0"
        '
        'Context1C2
        '
        Me.Context1C2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C2.Name = "Context1C2"
        resources.ApplyResources(Me.Context1C2, "Context1C2")
        Me.Context1C2.Tag = "1"
        '
        'Context1C3
        '
        Me.Context1C3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C3.Name = "Context1C3"
        resources.ApplyResources(Me.Context1C3, "Context1C3")
        Me.Context1C3.Tag = "2"
        '
        'Context1C4
        '
        Me.Context1C4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C4.Name = "Context1C4"
        resources.ApplyResources(Me.Context1C4, "Context1C4")
        Me.Context1C4.Tag = "3"
        '
        'Context1C5
        '
        Me.Context1C5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C5.Name = "Context1C5"
        resources.ApplyResources(Me.Context1C5, "Context1C5")
        Me.Context1C5.Tag = "4"
        '
        'Context1C6
        '
        Me.Context1C6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C6.Name = "Context1C6"
        resources.ApplyResources(Me.Context1C6, "Context1C6")
        Me.Context1C6.Tag = "5"
        '
        'Context1C7
        '
        Me.Context1C7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C7.Name = "Context1C7"
        resources.ApplyResources(Me.Context1C7, "Context1C7")
        Me.Context1C7.Tag = "6"
        '
        'Context1C8
        '
        Me.Context1C8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Context1C8.Name = "Context1C8"
        resources.ApplyResources(Me.Context1C8, "Context1C8")
        Me.Context1C8.Tag = "7"
        '
        'Context1Save
        '
        resources.ApplyResources(Me.Context1Save, "Context1Save")
        Me.Context1Save.Name = "Context1Save"
        '
        'Context1CopyData
        '
        resources.ApplyResources(Me.Context1CopyData, "Context1CopyData")
        Me.Context1CopyData.Name = "Context1CopyData"
        '
        'Context1Remove
        '
        resources.ApplyResources(Me.Context1Remove, "Context1Remove")
        Me.Context1Remove.Name = "Context1Remove"
        '
        'Context1Info
        '
        resources.ApplyResources(Me.Context1Info, "Context1Info")
        Me.Context1Info.Name = "Context1Info"
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.LeftToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.LeftToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.ResumeLayout(False)
        Me.ToolStripGraph.ResumeLayout(False)
        Me.ToolStripGraph.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripFile.ResumeLayout(False)
        Me.ToolStripFile.PerformLayout()
        Me.ToolStripCalc.ResumeLayout(False)
        Me.ToolStripCalc.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
