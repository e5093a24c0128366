<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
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
        Dim uTabH As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Users Tab")
        Dim cTabH As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Controllers Tab")
        Dim iTabH As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Interface Tab")
        Dim rlyTabH As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Relays Tab")
        Dim logTabH As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Logs Tab")
        Dim MainNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Model 430 Controller", New System.Windows.Forms.TreeNode() {uTabH, cTabH, iTabH, rlyTabH, logTabH})
        Dim conOperH As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Controller Operation")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.helpTree = New System.Windows.Forms.TreeView()
        Me.HelpBox = New System.Windows.Forms.RichTextBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.helpTree)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.HelpBox)
        Me.SplitContainer1.Size = New System.Drawing.Size(554, 300)
        Me.SplitContainer1.SplitterDistance = 183
        Me.SplitContainer1.TabIndex = 0
        '
        'helpTree
        '
        Me.helpTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.helpTree.Location = New System.Drawing.Point(3, 3)
        Me.helpTree.Name = "helpTree"
        uTabH.Name = "uTabH"
        uTabH.Text = "Users Tab"
        cTabH.Name = "cTabH"
        cTabH.Text = "Controllers Tab"
        iTabH.Name = "iTabH"
        iTabH.Text = "Interface Tab"
        rlyTabH.Name = "rlyTabH"
        rlyTabH.Text = "Relays Tab"
        logTabH.Name = "logTabH"
        logTabH.Text = "Logs Tab"
        MainNode.Name = "MainNode"
        MainNode.Text = "Model 430 Controller"
        conOperH.Name = "conOperH"
        conOperH.Text = "Controller Operation"
        Me.helpTree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {MainNode, conOperH})
        Me.helpTree.Size = New System.Drawing.Size(178, 295)
        Me.helpTree.TabIndex = 0
        '
        'HelpBox
        '
        Me.HelpBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpBox.Location = New System.Drawing.Point(-1, 3)
        Me.HelpBox.Name = "HelpBox"
        Me.HelpBox.Size = New System.Drawing.Size(365, 294)
        Me.HelpBox.TabIndex = 0
        Me.HelpBox.Text = ""
        '
        'Help
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 300)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Help"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents helpTree As TreeView
    Friend WithEvents HelpBox As RichTextBox
End Class
