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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointOnMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OwnFlowFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MethodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Method1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Method2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.button_zoomin = New System.Windows.Forms.ToolStripButton()
        Me.button_zoomout = New System.Windows.Forms.ToolStripButton()
        Me.button_pan = New System.Windows.Forms.ToolStripButton()
        Me.button_zoom_full = New System.Windows.Forms.ToolStripButton()
        Me.button_select = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelMain = New System.Windows.Forms.ToolStripStatusLabel()
        Me.AxMap_mainform = New AxMapWinGIS.AxMap()
        Me.ToolTip_main = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog_flow = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolStripMenuItem, Me.MethodToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PointOnMapToolStripMenuItem, Me.OwnFlowFileToolStripMenuItem})
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.DataToolStripMenuItem.Text = "Data"
        '
        'PointOnMapToolStripMenuItem
        '
        Me.PointOnMapToolStripMenuItem.Name = "PointOnMapToolStripMenuItem"
        Me.PointOnMapToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.PointOnMapToolStripMenuItem.Text = "Select a Point on the Map"
        '
        'OwnFlowFileToolStripMenuItem
        '
        Me.OwnFlowFileToolStripMenuItem.Name = "OwnFlowFileToolStripMenuItem"
        Me.OwnFlowFileToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.OwnFlowFileToolStripMenuItem.Text = "Load Your Own Monthly Flow File..."
        '
        'MethodToolStripMenuItem
        '
        Me.MethodToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Method1ToolStripMenuItem, Me.Method2ToolStripMenuItem})
        Me.MethodToolStripMenuItem.Name = "MethodToolStripMenuItem"
        Me.MethodToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.MethodToolStripMenuItem.Text = "Method"
        '
        'Method1ToolStripMenuItem
        '
        Me.Method1ToolStripMenuItem.Name = "Method1ToolStripMenuItem"
        Me.Method1ToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.Method1ToolStripMenuItem.Text = "Method 1: Classes A and B (percentages of natural flow)"
        '
        'Method2ToolStripMenuItem
        '
        Me.Method2ToolStripMenuItem.Checked = True
        Me.Method2ToolStripMenuItem.Name = "Method2ToolStripMenuItem"
        Me.Method2ToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.Method2ToolStripMenuItem.Text = "Method 2: Classes A to F (shifted duration curves)"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.button_zoomin, Me.button_zoomout, Me.button_pan, Me.button_zoom_full, Me.button_select})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(800, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'button_zoomin
        '
        Me.button_zoomin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_zoomin.Enabled = False
        Me.button_zoomin.Name = "button_zoomin"
        Me.button_zoomin.Text = "Zoom In"
        '
        'button_zoomout
        '
        Me.button_zoomout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_zoomout.Enabled = False
        Me.button_zoomout.Name = "button_zoomout"
        Me.button_zoomout.Text = "Zoom Out"
        '
        'button_pan
        '
        Me.button_pan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_pan.Enabled = False
        Me.button_pan.Name = "button_pan"
        Me.button_pan.Text = "Pan"
        '
        'button_zoom_full
        '
        Me.button_zoom_full.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_zoom_full.Enabled = False
        Me.button_zoom_full.Name = "button_zoom_full"
        Me.button_zoom_full.Text = "Full Extent"
        '
        'button_select
        '
        Me.button_select.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_select.Enabled = False
        Me.button_select.Name = "button_select"
        Me.button_select.Text = "Select Point"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelMain})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelMain
        '
        Me.ToolStripStatusLabelMain.Name = "ToolStripStatusLabelMain"
        Me.ToolStripStatusLabelMain.Size = New System.Drawing.Size(250, 17)
        '
        'AxMap_mainform
        '
        Me.AxMap_mainform.BackColor = System.Drawing.Color.White
        Me.AxMap_mainform.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxMap_mainform.Location = New System.Drawing.Point(0, 49)
        Me.AxMap_mainform.Name = "AxMap_mainform"
        Me.AxMap_mainform.Size = New System.Drawing.Size(800, 529)
        Me.AxMap_mainform.TabIndex = 2
        '
        'OpenFileDialog_flow
        '
        Me.OpenFileDialog_flow.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.OpenFileDialog_flow.Title = "Select a Monthly Flow File"
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.AxMap_mainform)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Mainform"
        Me.Text = "SELECT DATA SOURCE AND LOCATION"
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
    Friend WithEvents DataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PointOnMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OwnFlowFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MethodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Method1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Method2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents button_zoomin As System.Windows.Forms.ToolStripButton
    Friend WithEvents button_zoomout As System.Windows.Forms.ToolStripButton
    Friend WithEvents button_pan As System.Windows.Forms.ToolStripButton
    Friend WithEvents button_zoom_full As System.Windows.Forms.ToolStripButton
    Friend WithEvents button_select As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelMain As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AxMap_mainform As AxMapWinGIS.AxMap
    Friend WithEvents ToolTip_main As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog_flow As System.Windows.Forms.OpenFileDialog
End Class
