<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("UserName")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Windows", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Speed")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cores")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Processor", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5, TreeNode6})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Size")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Type")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RAM", New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Total Size:")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Hard-Disk", New System.Windows.Forms.TreeNode() {TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RAM")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Video Card", New System.Windows.Forms.TreeNode() {TreeNode13, TreeNode14})
        Me.tbPanel = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.tvCollection = New System.Windows.Forms.TreeView
        Me.imgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lstCollection = New System.Windows.Forms.ListView
        Me.ChComponent = New System.Windows.Forms.ColumnHeader
        Me.chLocal = New System.Windows.Forms.ColumnHeader
        Me.chWinRequirements = New System.Windows.Forms.ColumnHeader
        Me.ChStatus = New System.Windows.Forms.ColumnHeader
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDetect = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cbWindowsEdition = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAbout = New System.Windows.Forms.ToolStripButton
        Me.tbPanel.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbPanel
        '
        Me.tbPanel.Controls.Add(Me.TabPage1)
        Me.tbPanel.Controls.Add(Me.TabPage2)
        Me.tbPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPanel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tbPanel.Location = New System.Drawing.Point(0, 48)
        Me.tbPanel.Name = "tbPanel"
        Me.tbPanel.SelectedIndex = 0
        Me.tbPanel.Size = New System.Drawing.Size(674, 364)
        Me.tbPanel.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tvCollection)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(666, 336)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Computer Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tvCollection
        '
        Me.tvCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvCollection.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tvCollection.FullRowSelect = True
        Me.tvCollection.Location = New System.Drawing.Point(3, 3)
        Me.tvCollection.Name = "tvCollection"
        TreeNode1.Name = "Node1"
        TreeNode1.StateImageIndex = 5
        TreeNode1.Text = "Name"
        TreeNode2.Name = "Node2"
        TreeNode2.StateImageIndex = 5
        TreeNode2.Text = "UserName"
        TreeNode3.ForeColor = System.Drawing.Color.Blue
        TreeNode3.ImageKey = "Windows.png"
        TreeNode3.Name = "Node0"
        TreeNode3.SelectedImageIndex = -2
        TreeNode3.StateImageIndex = 2
        TreeNode3.Text = "Windows"
        TreeNode4.ImageKey = "Name.png"
        TreeNode4.Name = "Node3"
        TreeNode4.SelectedImageIndex = -2
        TreeNode4.StateImageIndex = 5
        TreeNode4.Text = "Name"
        TreeNode5.ImageKey = "Speed.png"
        TreeNode5.Name = "Node5"
        TreeNode5.SelectedImageIndex = -2
        TreeNode5.StateImageIndex = 6
        TreeNode5.Text = "Speed"
        TreeNode6.ImageKey = "Cores.png"
        TreeNode6.Name = "Node6"
        TreeNode6.SelectedImageIndex = -2
        TreeNode6.StateImageIndex = 4
        TreeNode6.Text = "Cores"
        TreeNode7.ForeColor = System.Drawing.Color.Blue
        TreeNode7.ImageKey = "Cpu.png"
        TreeNode7.Name = "Node2"
        TreeNode7.SelectedImageIndex = -2
        TreeNode7.StateImageIndex = 3
        TreeNode7.Text = "Processor"
        TreeNode8.Name = "Node9"
        TreeNode8.StateImageIndex = 8
        TreeNode8.Text = "Size"
        TreeNode9.Name = "Node10"
        TreeNode9.StateImageIndex = 9
        TreeNode9.Text = "Type"
        TreeNode10.ForeColor = System.Drawing.Color.Blue
        TreeNode10.Name = "Node8"
        TreeNode10.StateImageIndex = 7
        TreeNode10.Text = "RAM"
        TreeNode11.Name = "Node0"
        TreeNode11.StateImageIndex = 11
        TreeNode11.Text = "Total Size:"
        TreeNode12.ForeColor = System.Drawing.Color.Blue
        TreeNode12.Name = "Node0"
        TreeNode12.SelectedImageIndex = -2
        TreeNode12.StateImageIndex = 11
        TreeNode12.Text = "Hard-Disk"
        TreeNode13.Name = "Node4"
        TreeNode13.StateImageIndex = 5
        TreeNode13.Text = "Name"
        TreeNode14.Name = "Node6"
        TreeNode14.StateImageIndex = 8
        TreeNode14.Text = "RAM"
        TreeNode15.ForeColor = System.Drawing.Color.Blue
        TreeNode15.Name = "Node3"
        TreeNode15.SelectedImageIndex = -2
        TreeNode15.StateImageIndex = 10
        TreeNode15.Text = "Video Card"
        Me.tvCollection.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode7, TreeNode10, TreeNode12, TreeNode15})
        Me.tvCollection.PathSeparator = ""
        Me.tvCollection.ShowNodeToolTips = True
        Me.tvCollection.Size = New System.Drawing.Size(660, 330)
        Me.tvCollection.StateImageList = Me.imgLst
        Me.tvCollection.TabIndex = 1
        '
        'imgLst
        '
        Me.imgLst.ImageStream = CType(resources.GetObject("imgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLst.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLst.Images.SetKeyName(0, "compatible.png")
        Me.imgLst.Images.SetKeyName(1, "incompatible.png")
        Me.imgLst.Images.SetKeyName(2, "Windows.png")
        Me.imgLst.Images.SetKeyName(3, "Cpu.png")
        Me.imgLst.Images.SetKeyName(4, "Cores.png")
        Me.imgLst.Images.SetKeyName(5, "Name.png")
        Me.imgLst.Images.SetKeyName(6, "Speed.png")
        Me.imgLst.Images.SetKeyName(7, "Ram.png")
        Me.imgLst.Images.SetKeyName(8, "RamSize.png")
        Me.imgLst.Images.SetKeyName(9, "RamType.png")
        Me.imgLst.Images.SetKeyName(10, "VideoCard.png")
        Me.imgLst.Images.SetKeyName(11, "HardDisk.png")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstCollection)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(666, 336)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Test Result"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lstCollection
        '
        Me.lstCollection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChComponent, Me.chLocal, Me.chWinRequirements, Me.ChStatus})
        Me.lstCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCollection.FullRowSelect = True
        Me.lstCollection.GridLines = True
        Me.lstCollection.Location = New System.Drawing.Point(3, 3)
        Me.lstCollection.Name = "lstCollection"
        Me.lstCollection.Size = New System.Drawing.Size(660, 330)
        Me.lstCollection.SmallImageList = Me.imgLst
        Me.lstCollection.TabIndex = 0
        Me.lstCollection.UseCompatibleStateImageBehavior = False
        Me.lstCollection.View = System.Windows.Forms.View.Details
        '
        'ChComponent
        '
        Me.ChComponent.Text = "Component"
        Me.ChComponent.Width = 100
        '
        'chLocal
        '
        Me.chLocal.Text = "Local Hardware"
        Me.chLocal.Width = 200
        '
        'chWinRequirements
        '
        Me.chWinRequirements.Text = "Windows Requirements"
        Me.chWinRequirements.Width = 200
        '
        'ChStatus
        '
        Me.ChStatus.Text = "Status"
        Me.ChStatus.Width = 130
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(26, 26)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnDetect, Me.ToolStripSeparator2, Me.cbWindowsEdition, Me.ToolStripSeparator3, Me.btnAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(674, 48)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 48)
        '
        'btnDetect
        '
        Me.btnDetect.Image = CType(resources.GetObject("btnDetect.Image"), System.Drawing.Image)
        Me.btnDetect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDetect.Name = "btnDetect"
        Me.btnDetect.Size = New System.Drawing.Size(59, 45)
        Me.btnDetect.Text = "Compare"
        Me.btnDetect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 48)
        '
        'cbWindowsEdition
        '
        Me.cbWindowsEdition.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cbWindowsEdition.Items.AddRange(New Object() {"Windows XP Home Edition", "Windows XP Professional Edition", "Windows XP Media Center Edition", "Windows XP Professional x64 Edition", "Windows Vista Home Basic", "Windows Vista Home Premium", "Windows Vista Business", "Windows Vista Ultimate", "Windows 7 Home Basic", "Windows 7 Home Premium", "Windows 7 Professional", "Windows 7 Enterprise", "Windows 7 Ultimate"})
        Me.cbWindowsEdition.Name = "cbWindowsEdition"
        Me.cbWindowsEdition.Size = New System.Drawing.Size(250, 48)
        Me.cbWindowsEdition.Text = "Windows 7 Ultimate"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 48)
        '
        'btnAbout
        '
        Me.btnAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(96, 45)
        Me.btnAbout.Text = "PelleTra"
        Me.btnAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 412)
        Me.Controls.Add(Me.tbPanel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows Hardware Compatibility Tester"
        Me.tbPanel.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbPanel As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDetect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbWindowsEdition As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lstCollection As System.Windows.Forms.ListView
    Friend WithEvents ChComponent As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLocal As System.Windows.Forms.ColumnHeader
    Friend WithEvents chWinRequirements As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgLst As System.Windows.Forms.ImageList
    Friend WithEvents tvCollection As System.Windows.Forms.TreeView
    Friend WithEvents ChStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAbout As System.Windows.Forms.ToolStripButton

End Class
