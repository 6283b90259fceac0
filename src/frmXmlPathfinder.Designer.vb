<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXmlPathfinder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXmlPathfinder))
        Me.copyFullPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tspNodeType = New System.Windows.Forms.ToolStripStatusLabel
        Me.copyFullPathAsIsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.copyTextToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.statusPath = New System.Windows.Forms.ToolStripStatusLabel
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip
        Me.statusType = New System.Windows.Forms.ToolStripStatusLabel
        Me.treeXml = New System.Windows.Forms.TreeView
        Me.tspOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.tspOpenHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tspFile = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tspExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tspHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tspOpenTest = New System.Windows.Forms.ToolStripMenuItem
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tspTestXpathExpressionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuStrip1.SuspendLayout()
        Me.statusStrip1.SuspendLayout()
        Me.menuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'copyFullPathToolStripMenuItem
        '
        Me.copyFullPathToolStripMenuItem.Name = "copyFullPathToolStripMenuItem"
        Me.copyFullPathToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.copyFullPathToolStripMenuItem.Text = "Copy Full Path to Query an Attribute"
        '
        'tspNodeType
        '
        Me.tspNodeType.Name = "tspNodeType"
        Me.tspNodeType.Size = New System.Drawing.Size(0, 17)
        '
        'copyFullPathAsIsToolStripMenuItem
        '
        Me.copyFullPathAsIsToolStripMenuItem.Name = "copyFullPathAsIsToolStripMenuItem"
        Me.copyFullPathAsIsToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.copyFullPathAsIsToolStripMenuItem.Text = "Copy Full Path Exactly"
        '
        'copyTextToClipboardToolStripMenuItem
        '
        Me.copyTextToClipboardToolStripMenuItem.Name = "copyTextToClipboardToolStripMenuItem"
        Me.copyTextToClipboardToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.copyTextToClipboardToolStripMenuItem.Text = "Copy Node Text"
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.imageList1.Images.SetKeyName(0, "bullet_black.png")
        Me.imageList1.Images.SetKeyName(1, "bullet_blue.png")
        Me.imageList1.Images.SetKeyName(2, "bullet_green.png")
        Me.imageList1.Images.SetKeyName(3, "bullet_orange.png")
        Me.imageList1.Images.SetKeyName(4, "bullet_red.png")
        Me.imageList1.Images.SetKeyName(5, "bullet_pink.png")
        Me.imageList1.Images.SetKeyName(6, "bullet_purple.png")
        Me.imageList1.Images.SetKeyName(7, "bullet_yellow.png")
        Me.imageList1.Images.SetKeyName(8, "bullet_white.png")
        '
        'statusPath
        '
        Me.statusPath.Name = "statusPath"
        Me.statusPath.Size = New System.Drawing.Size(0, 17)
        '
        'openFileDialog1
        '
        Me.openFileDialog1.FileName = "openFileDialog1"
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.copyTextToClipboardToolStripMenuItem, Me.copyFullPathToolStripMenuItem, Me.copyFullPathAsIsToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(262, 70)
        '
        'statusStrip1
        '
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusPath, Me.tspNodeType, Me.statusType})
        Me.statusStrip1.Location = New System.Drawing.Point(0, 419)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(592, 22)
        Me.statusStrip1.TabIndex = 5
        Me.statusStrip1.Text = "statusStrip1"
        '
        'statusType
        '
        Me.statusType.Name = "statusType"
        Me.statusType.Size = New System.Drawing.Size(0, 17)
        '
        'treeXml
        '
        Me.treeXml.ContextMenuStrip = Me.contextMenuStrip1
        Me.treeXml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeXml.ImageIndex = 0
        Me.treeXml.ImageList = Me.imageList1
        Me.treeXml.Location = New System.Drawing.Point(0, 24)
        Me.treeXml.Name = "treeXml"
        Me.treeXml.PathSeparator = "/"
        Me.treeXml.SelectedImageIndex = 0
        Me.treeXml.ShowLines = False
        Me.treeXml.ShowPlusMinus = False
        Me.treeXml.Size = New System.Drawing.Size(592, 417)
        Me.treeXml.TabIndex = 4
        '
        'tspOpen
        '
        Me.tspOpen.Image = CType(resources.GetObject("tspOpen.Image"), System.Drawing.Image)
        Me.tspOpen.Name = "tspOpen"
        Me.tspOpen.Size = New System.Drawing.Size(152, 22)
        Me.tspOpen.Text = "&Open..."
        '
        'tspOpenHelp
        '
        Me.tspOpenHelp.Image = CType(resources.GetObject("tspOpenHelp.Image"), System.Drawing.Image)
        Me.tspOpenHelp.Name = "tspOpenHelp"
        Me.tspOpenHelp.Size = New System.Drawing.Size(152, 22)
        Me.tspOpenHelp.Text = "&Help"
        '
        'tspFile
        '
        Me.tspFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspOpen, Me.toolStripMenuItem1, Me.tspExit})
        Me.tspFile.Name = "tspFile"
        Me.tspFile.Size = New System.Drawing.Size(35, 20)
        Me.tspFile.Text = "&File"
        '
        'toolStripMenuItem1
        '
        Me.toolStripMenuItem1.Name = "toolStripMenuItem1"
        Me.toolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'tspExit
        '
        Me.tspExit.Image = CType(resources.GetObject("tspExit.Image"), System.Drawing.Image)
        Me.tspExit.Name = "tspExit"
        Me.tspExit.Size = New System.Drawing.Size(152, 22)
        Me.tspExit.Text = "E&xit"
        '
        'tspHelp
        '
        Me.tspHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspOpenHelp})
        Me.tspHelp.Name = "tspHelp"
        Me.tspHelp.Size = New System.Drawing.Size(40, 20)
        Me.tspHelp.Text = "&Help"
        '
        'tspOpenTest
        '
        Me.tspOpenTest.Image = CType(resources.GetObject("tspOpenTest.Image"), System.Drawing.Image)
        Me.tspOpenTest.Name = "tspOpenTest"
        Me.tspOpenTest.Size = New System.Drawing.Size(176, 22)
        Me.tspOpenTest.Text = "Open Test Window"
        '
        'menuStrip1
        '
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspFile, Me.tspTestXpathExpressionToolStripMenuItem, Me.tspHelp})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(592, 24)
        Me.menuStrip1.TabIndex = 3
        Me.menuStrip1.Text = "menuStrip1"
        '
        'tspTestXpathExpressionToolStripMenuItem
        '
        Me.tspTestXpathExpressionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspOpenTest})
        Me.tspTestXpathExpressionToolStripMenuItem.Name = "tspTestXpathExpressionToolStripMenuItem"
        Me.tspTestXpathExpressionToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.tspTestXpathExpressionToolStripMenuItem.Text = "Test Expression"
        '
        'frmXmlPathfinder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 441)
        Me.Controls.Add(Me.statusStrip1)
        Me.Controls.Add(Me.treeXml)
        Me.Controls.Add(Me.menuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmXmlPathfinder"
        Me.Text = "XML Pathfinder"
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents copyFullPathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspNodeType As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents copyFullPathAsIsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents copyTextToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents imageList1 As System.Windows.Forms.ImageList
    Private WithEvents statusPath As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Private WithEvents statusType As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents treeXml As System.Windows.Forms.TreeView
    Private WithEvents tspOpen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspOpenHelp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents tspExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspHelp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspOpenTest As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Private WithEvents tspTestXpathExpressionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
