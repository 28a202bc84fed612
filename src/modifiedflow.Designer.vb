<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class modifiedFlow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(modifiedFlow))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisclaimerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Save_menuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainscreen_menuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Previous_menuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisclaimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.btnModfZoom = New System.Windows.Forms.ToolStripButton()
        Me.btnModZoomall = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabel_moflow = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ZedGraph_modifiedFlow = New ZedGraph.ZedGraphControl()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.MainScreenToolStripMenuItem, Me.PreviousToolStripMenuItem, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(892, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'MainScreenToolStripMenuItem
        '
        Me.MainScreenToolStripMenuItem.Name = "MainScreenToolStripMenuItem"
        Me.MainScreenToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.MainScreenToolStripMenuItem.Text = "Main Screen"
        '
        'PreviousToolStripMenuItem
        '
        Me.PreviousToolStripMenuItem.Name = "PreviousToolStripMenuItem"
        Me.PreviousToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.PreviousToolStripMenuItem.Text = "Previous"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem, Me.DisclaimerToolStripMenuItem1, Me.AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem
        '
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Name = "GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem"
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Text = "Western Nepal Environmental Flow Calculator Help"
        '
        'DisclaimerToolStripMenuItem1
        '
        Me.DisclaimerToolStripMenuItem1.Name = "DisclaimerToolStripMenuItem1"
        Me.DisclaimerToolStripMenuItem1.Size = New System.Drawing.Size(352, 22)
        Me.DisclaimerToolStripMenuItem1.Text = "Disclaimer"
        '
        'AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem
        '
        Me.AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem.Name = "AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem"
        Me.AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem.Text = "About Western Nepal Environmental Flow Calculator"
        '
        'Save_menuItem
        '
        Me.Save_menuItem.Name = "Save_menuItem"
        Me.Save_menuItem.Size = New System.Drawing.Size(43, 20)
        Me.Save_menuItem.Text = "Save"
        '
        'mainscreen_menuItem
        '
        Me.mainscreen_menuItem.Name = "mainscreen_menuItem"
        Me.mainscreen_menuItem.Size = New System.Drawing.Size(84, 20)
        Me.mainscreen_menuItem.Text = "Main Screen"
        '
        'Previous_menuItem
        '
        Me.Previous_menuItem.Name = "Previous_menuItem"
        Me.Previous_menuItem.Size = New System.Drawing.Size(64, 20)
        Me.Previous_menuItem.Text = "Previous"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem
        '
        Me.GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem.Name = "GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem"
        Me.GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem.Text = "Ganga Environmental Flow Calculator Help"
        '
        'DisclaimerToolStripMenuItem
        '
        Me.DisclaimerToolStripMenuItem.Name = "DisclaimerToolStripMenuItem"
        Me.DisclaimerToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.DisclaimerToolStripMenuItem.Text = "Disclaimer"
        '
        'AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem
        '
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Name = "AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem"
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Text = "About Ganga Environmental Flow Calculator"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(892, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.Zoom_outtest
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Zoom out"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.zoom_full_extent_test
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Zoom full"
        '
        'btnModfZoom
        '
        Me.btnModfZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnModfZoom.Image = My.Resources.Resources.Zoom_outtest
        Me.btnModfZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModfZoom.Name = "btnModfZoom"
        Me.btnModfZoom.Size = New System.Drawing.Size(23, 22)
        Me.btnModfZoom.Text = "ToolStripButton1"
        '
        'btnModZoomall
        '
        Me.btnModZoomall.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnModZoomall.Image = My.Resources.Resources.zoom_full_extent_test
        Me.btnModZoomall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModZoomall.Name = "btnModZoomall"
        Me.btnModZoomall.Size = New System.Drawing.Size(23, 22)
        Me.btnModZoomall.Text = "ToolStripButton2"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 442)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(892, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'StatusLabel_moflow
        '
        Me.StatusLabel_moflow.Name = "StatusLabel_moflow"
        Me.StatusLabel_moflow.Size = New System.Drawing.Size(113, 17)
        Me.StatusLabel_moflow.Text = "StatusLabel_moflow"
        '
        'ZedGraph_modifiedFlow
        '
        Me.ZedGraph_modifiedFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZedGraph_modifiedFlow.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.ZedGraph_modifiedFlow.IsShowPointValues = True
        Me.ZedGraph_modifiedFlow.Location = New System.Drawing.Point(0, 49)
        Me.ZedGraph_modifiedFlow.Name = "ZedGraph_modifiedFlow"
        Me.ZedGraph_modifiedFlow.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.ZedGraph_modifiedFlow.ScrollGrace = 0R
        Me.ZedGraph_modifiedFlow.ScrollMaxX = 0R
        Me.ZedGraph_modifiedFlow.ScrollMaxY = 0R
        Me.ZedGraph_modifiedFlow.ScrollMaxY2 = 0R
        Me.ZedGraph_modifiedFlow.ScrollMinX = 0R
        Me.ZedGraph_modifiedFlow.ScrollMinY = 0R
        Me.ZedGraph_modifiedFlow.ScrollMinY2 = 0R
        Me.ZedGraph_modifiedFlow.Size = New System.Drawing.Size(892, 393)
        Me.ZedGraph_modifiedFlow.TabIndex = 3
        '
        'modifiedFlow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 464)
        Me.Controls.Add(Me.ZedGraph_modifiedFlow)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "modifiedFlow"
        Me.Text = "DISPLAY OF ESTIMATED REFERENCE AND ENVIRONMENTAL MONTHLY FLOW TIME SERIES"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Save_menuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainscreen_menuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previous_menuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnModfZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModZoomall As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel_moflow As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ZedGraph_modifiedFlow As ZedGraph.ZedGraphControl
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisclaimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisclaimerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
