<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lateral_FDC_NEP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lateral_FDC_NEP))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainScreen_lateralMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.previous_Lateralmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helptab = New System.Windows.Forms.ToolStripMenuItem()
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisclaimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxsELECT_EMC = New System.Windows.Forms.GroupBox()
        Me.TextBoxF = New System.Windows.Forms.TextBox()
        Me.TextBoxE = New System.Windows.Forms.TextBox()
        Me.TextBoxD = New System.Windows.Forms.TextBox()
        Me.TextBoxC = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButtonF = New System.Windows.Forms.RadioButton()
        Me.RadioButtonE = New System.Windows.Forms.RadioButton()
        Me.RadioButtonD = New System.Windows.Forms.RadioButton()
        Me.RadioButtonC = New System.Windows.Forms.RadioButton()
        Me.TextBoxB = New System.Windows.Forms.TextBox()
        Me.TextBoxA = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButtonB = New System.Windows.Forms.RadioButton()
        Me.RadioButtonA = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelFDC_class = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.LabelFDCX2 = New System.Windows.Forms.Label()
        Me.Panel_labely_FDC2 = New System.Windows.Forms.Panel()
        Me.LabelFDC = New System.Windows.Forms.Label()
        Me.DataGridView_classes = New System.Windows.Forms.DataGridView()
        Me.Percentage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.classA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClassB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClassC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClassD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClassE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClassF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lateral_label = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBoxsELECT_EMC.SuspendLayout()
        Me.PanelFDC_class.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_classes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.DisplayTSToolStripMenuItem, Me.MainScreen_lateralMenu, Me.previous_Lateralmenu, Me.Helptab})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(872, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveAllToolStripMenuItem, Me.SaveSelectionToolStripMenuItem})
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAllToolStripMenuItem
        '
        Me.SaveAllToolStripMenuItem.Name = "SaveAllToolStripMenuItem"
        Me.SaveAllToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.SaveAllToolStripMenuItem.Text = "Save All"
        '
        'SaveSelectionToolStripMenuItem
        '
        Me.SaveSelectionToolStripMenuItem.Name = "SaveSelectionToolStripMenuItem"
        Me.SaveSelectionToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.SaveSelectionToolStripMenuItem.Text = "Save Selection"
        '
        'DisplayTSToolStripMenuItem
        '
        Me.DisplayTSToolStripMenuItem.Name = "DisplayTSToolStripMenuItem"
        Me.DisplayTSToolStripMenuItem.Size = New System.Drawing.Size(120, 20)
        Me.DisplayTSToolStripMenuItem.Text = "Display Time Series"
        '
        'MainScreen_lateralMenu
        '
        Me.MainScreen_lateralMenu.Name = "MainScreen_lateralMenu"
        Me.MainScreen_lateralMenu.Size = New System.Drawing.Size(84, 20)
        Me.MainScreen_lateralMenu.Text = "Main Screen"
        '
        'previous_Lateralmenu
        '
        Me.previous_Lateralmenu.Name = "previous_Lateralmenu"
        Me.previous_Lateralmenu.Size = New System.Drawing.Size(64, 20)
        Me.previous_Lateralmenu.Text = "Previous"
        '
        'Helptab
        '
        Me.Helptab.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem, Me.DisclaimerToolStripMenuItem, Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem})
        Me.Helptab.Name = "Helptab"
        Me.Helptab.Size = New System.Drawing.Size(44, 20)
        Me.Helptab.Text = "Help"
        '
        'GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem
        '
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Name = "GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem"
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Text = "Western Nepal Environmental Flow Calculator Help"
        '
        'DisclaimerToolStripMenuItem
        '
        Me.DisclaimerToolStripMenuItem.Name = "DisclaimerToolStripMenuItem"
        Me.DisclaimerToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.DisclaimerToolStripMenuItem.Text = "Disclaimer"
        '
        'AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem
        '
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Name = "AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem"
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Text = "About Western Nepal Environmental Flow Calculator"
        '
        'GroupBoxsELECT_EMC
        '
        Me.GroupBoxsELECT_EMC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.TextBoxF)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.TextBoxE)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.TextBoxD)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.TextBoxC)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label7)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label6)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label4)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label3)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.RadioButtonF)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.RadioButtonE)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.RadioButtonD)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.RadioButtonC)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.TextBoxB)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.TextBoxA)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label2)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label1)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.RadioButtonB)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.RadioButtonA)
        Me.GroupBoxsELECT_EMC.Controls.Add(Me.Label5)
        Me.GroupBoxsELECT_EMC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxsELECT_EMC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxsELECT_EMC.ForeColor = System.Drawing.Color.Teal
        Me.GroupBoxsELECT_EMC.Location = New System.Drawing.Point(22, 51)
        Me.GroupBoxsELECT_EMC.Name = "GroupBoxsELECT_EMC"
        Me.GroupBoxsELECT_EMC.Size = New System.Drawing.Size(817, 238)
        Me.GroupBoxsELECT_EMC.TabIndex = 21
        Me.GroupBoxsELECT_EMC.TabStop = False
        Me.GroupBoxsELECT_EMC.Text = "DEFAULT ENVIRONMENTAL MANAGEMENT CLASSES"
        '
        'TextBoxF
        '
        Me.TextBoxF.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxF.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxF.Location = New System.Drawing.Point(732, 184)
        Me.TextBoxF.Name = "TextBoxF"
        Me.TextBoxF.ReadOnly = True
        Me.TextBoxF.Size = New System.Drawing.Size(70, 22)
        Me.TextBoxF.TabIndex = 30
        Me.TextBoxF.TabStop = False
        Me.TextBoxF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxE
        '
        Me.TextBoxE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxE.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxE.Location = New System.Drawing.Point(732, 152)
        Me.TextBoxE.Name = "TextBoxE"
        Me.TextBoxE.ReadOnly = True
        Me.TextBoxE.Size = New System.Drawing.Size(70, 22)
        Me.TextBoxE.TabIndex = 29
        Me.TextBoxE.TabStop = False
        Me.TextBoxE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxD
        '
        Me.TextBoxD.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxD.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxD.Location = New System.Drawing.Point(732, 120)
        Me.TextBoxD.Name = "TextBoxD"
        Me.TextBoxD.ReadOnly = True
        Me.TextBoxD.Size = New System.Drawing.Size(70, 22)
        Me.TextBoxD.TabIndex = 28
        Me.TextBoxD.TabStop = False
        Me.TextBoxD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxC
        '
        Me.TextBoxC.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxC.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxC.Location = New System.Drawing.Point(732, 88)
        Me.TextBoxC.Name = "TextBoxC"
        Me.TextBoxC.ReadOnly = True
        Me.TextBoxC.Size = New System.Drawing.Size(70, 22)
        Me.TextBoxC.TabIndex = 27
        Me.TextBoxC.TabStop = False
        Me.TextBoxC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(185, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(536, 39)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(185, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(537, 26)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(185, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(497, 26)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(185, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(522, 26)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "-The habitats and dynamics of the biota have been disturbed, but basic ecosystem " & _
            "functions are still intact." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Some sensitive species are lost and/or reduce" & _
            "d in extent.  Alien species present."
        '
        'RadioButtonF
        '
        Me.RadioButtonF.AutoSize = True
        Me.RadioButtonF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonF.Location = New System.Drawing.Point(15, 184)
        Me.RadioButtonF.Name = "RadioButtonF"
        Me.RadioButtonF.Size = New System.Drawing.Size(124, 17)
        Me.RadioButtonF.TabIndex = 22
        Me.RadioButtonF.Text = "F:  Critically Modified"
        Me.RadioButtonF.UseVisualStyleBackColor = True
        '
        'RadioButtonE
        '
        Me.RadioButtonE.AutoSize = True
        Me.RadioButtonE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonE.Location = New System.Drawing.Point(15, 152)
        Me.RadioButtonE.Name = "RadioButtonE"
        Me.RadioButtonE.Size = New System.Drawing.Size(127, 17)
        Me.RadioButtonE.TabIndex = 21
        Me.RadioButtonE.Text = "E:  Seriously Modified"
        Me.RadioButtonE.UseVisualStyleBackColor = True
        '
        'RadioButtonD
        '
        Me.RadioButtonD.AutoSize = True
        Me.RadioButtonD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonD.Location = New System.Drawing.Point(15, 120)
        Me.RadioButtonD.Name = "RadioButtonD"
        Me.RadioButtonD.Size = New System.Drawing.Size(120, 17)
        Me.RadioButtonD.TabIndex = 20
        Me.RadioButtonD.Text = "D:  Largely Modified"
        Me.RadioButtonD.UseVisualStyleBackColor = True
        '
        'RadioButtonC
        '
        Me.RadioButtonC.AutoSize = True
        Me.RadioButtonC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonC.Location = New System.Drawing.Point(15, 88)
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.Size = New System.Drawing.Size(139, 17)
        Me.RadioButtonC.TabIndex = 19
        Me.RadioButtonC.Text = "C:  Moderately Modified"
        Me.RadioButtonC.UseVisualStyleBackColor = True
        '
        'TextBoxB
        '
        Me.TextBoxB.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxB.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxB.Location = New System.Drawing.Point(732, 55)
        Me.TextBoxB.Name = "TextBoxB"
        Me.TextBoxB.ReadOnly = True
        Me.TextBoxB.Size = New System.Drawing.Size(70, 22)
        Me.TextBoxB.TabIndex = 14
        Me.TextBoxB.TabStop = False
        Me.TextBoxB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxA
        '
        Me.TextBoxA.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxA.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxA.Location = New System.Drawing.Point(732, 23)
        Me.TextBoxA.Name = "TextBoxA"
        Me.TextBoxA.ReadOnly = True
        Me.TextBoxA.Size = New System.Drawing.Size(70, 22)
        Me.TextBoxA.TabIndex = 13
        Me.TextBoxA.TabStop = False
        Me.TextBoxA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(185, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(514, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "-Largely intact biodiversity and habitata despite water resources development and/" & _
            "or basin modifications."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(185, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "-Pristine condition or minor modification of in-stream and riparian habitat"
        '
        'RadioButtonB
        '
        Me.RadioButtonB.AutoSize = True
        Me.RadioButtonB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonB.Location = New System.Drawing.Point(15, 55)
        Me.RadioButtonB.Name = "RadioButtonB"
        Me.RadioButtonB.Size = New System.Drawing.Size(118, 17)
        Me.RadioButtonB.TabIndex = 2
        Me.RadioButtonB.Text = "B:  Slightly Modified"
        Me.RadioButtonB.UseVisualStyleBackColor = True
        '
        'RadioButtonA
        '
        Me.RadioButtonA.AutoSize = True
        Me.RadioButtonA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonA.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonA.Name = "RadioButtonA"
        Me.RadioButtonA.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonA.TabIndex = 1
        Me.RadioButtonA.Text = "A:  Natural"
        Me.RadioButtonA.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(707, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 14)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "% NATURAL MAR"
        '
        'PanelFDC_class
        '
        Me.PanelFDC_class.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelFDC_class.AutoScroll = True
        Me.PanelFDC_class.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelFDC_class.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFDC_class.Controls.Add(Me.PictureBox5)
        Me.PanelFDC_class.Controls.Add(Me.PictureBox6)
        Me.PanelFDC_class.Controls.Add(Me.LabelFDCX2)
        Me.PanelFDC_class.Controls.Add(Me.Panel_labely_FDC2)
        Me.PanelFDC_class.Controls.Add(Me.LabelFDC)
        Me.PanelFDC_class.Location = New System.Drawing.Point(22, 305)
        Me.PanelFDC_class.Name = "PanelFDC_class"
        Me.PanelFDC_class.Size = New System.Drawing.Size(474, 271)
        Me.PanelFDC_class.TabIndex = 22
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(143, 47)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(0, 0)
        Me.PictureBox5.TabIndex = 6
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(-76, 161)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        '
        'LabelFDCX2
        '
        Me.LabelFDCX2.AutoSize = True
        Me.LabelFDCX2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFDCX2.Location = New System.Drawing.Point(201, 247)
        Me.LabelFDCX2.Name = "LabelFDCX2"
        Me.LabelFDCX2.Size = New System.Drawing.Size(101, 11)
        Me.LabelFDCX2.TabIndex = 3
        Me.LabelFDCX2.Text = "% Time flow exceeded"
        '
        'Panel_labely_FDC2
        '
        Me.Panel_labely_FDC2.Location = New System.Drawing.Point(4, 88)
        Me.Panel_labely_FDC2.Name = "Panel_labely_FDC2"
        Me.Panel_labely_FDC2.Size = New System.Drawing.Size(25, 125)
        Me.Panel_labely_FDC2.TabIndex = 1
        '
        'LabelFDC
        '
        Me.LabelFDC.AutoSize = True
        Me.LabelFDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFDC.ForeColor = System.Drawing.Color.Teal
        Me.LabelFDC.Location = New System.Drawing.Point(3, 2)
        Me.LabelFDC.Name = "LabelFDC"
        Me.LabelFDC.Size = New System.Drawing.Size(139, 13)
        Me.LabelFDC.TabIndex = 0
        Me.LabelFDC.Text = "FLOW DURATION CURVE"
        '
        'DataGridView_classes
        '
        Me.DataGridView_classes.AllowUserToAddRows = False
        Me.DataGridView_classes.AllowUserToDeleteRows = False
        Me.DataGridView_classes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_classes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_classes.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DataGridView_classes.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_classes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView_classes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView_classes.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView_classes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_classes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView_classes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_classes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Percentage, Me.Ref, Me.classA, Me.ClassB, Me.ClassC, Me.ClassD, Me.ClassE, Me.ClassF})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_classes.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView_classes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView_classes.Enabled = False
        Me.DataGridView_classes.EnableHeadersVisualStyles = False
        Me.DataGridView_classes.GridColor = System.Drawing.SystemColors.Window
        Me.DataGridView_classes.Location = New System.Drawing.Point(513, 305)
        Me.DataGridView_classes.MultiSelect = False
        Me.DataGridView_classes.Name = "DataGridView_classes"
        Me.DataGridView_classes.ReadOnly = True
        Me.DataGridView_classes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_classes.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView_classes.RowHeadersVisible = False
        Me.DataGridView_classes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_classes.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView_classes.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView_classes.ShowCellErrors = False
        Me.DataGridView_classes.ShowCellToolTips = False
        Me.DataGridView_classes.ShowEditingIcon = False
        Me.DataGridView_classes.ShowRowErrors = False
        Me.DataGridView_classes.Size = New System.Drawing.Size(320, 271)
        Me.DataGridView_classes.TabIndex = 25
        '
        'Percentage
        '
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Percentage.DefaultCellStyle = DataGridViewCellStyle1
        Me.Percentage.HeaderText = "%"
        Me.Percentage.Name = "Percentage"
        Me.Percentage.ReadOnly = True
        Me.Percentage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Percentage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Ref
        '
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ref.DefaultCellStyle = DataGridViewCellStyle2
        Me.Ref.HeaderText = "REF"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ref.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'classA
        '
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.classA.DefaultCellStyle = DataGridViewCellStyle4
        Me.classA.HeaderText = "A"
        Me.classA.Name = "classA"
        Me.classA.ReadOnly = True
        Me.classA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.classA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClassB
        '
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassB.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClassB.HeaderText = "B"
        Me.ClassB.Name = "ClassB"
        Me.ClassB.ReadOnly = True
        Me.ClassB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClassC
        '
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassC.DefaultCellStyle = DataGridViewCellStyle10
        Me.ClassC.HeaderText = "C"
        Me.ClassC.Name = "ClassC"
        Me.ClassC.ReadOnly = True
        Me.ClassC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClassD
        '
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassD.DefaultCellStyle = DataGridViewCellStyle11
        Me.ClassD.HeaderText = "D"
        Me.ClassD.Name = "ClassD"
        Me.ClassD.ReadOnly = True
        Me.ClassD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClassE
        '
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassE.DefaultCellStyle = DataGridViewCellStyle12
        Me.ClassE.HeaderText = "E"
        Me.ClassE.Name = "ClassE"
        Me.ClassE.ReadOnly = True
        Me.ClassE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClassF
        '
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassF.DefaultCellStyle = DataGridViewCellStyle13
        Me.ClassF.HeaderText = "F"
        Me.ClassF.Name = "ClassF"
        Me.ClassF.ReadOnly = True
        Me.ClassF.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClassF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lateral_label})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 584)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(872, 22)
        Me.StatusStrip1.TabIndex = 26
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lateral_label
        '
        Me.lateral_label.Name = "lateral_label"
        Me.lateral_label.Size = New System.Drawing.Size(120, 17)
        Me.lateral_label.Text = "ToolStripStatusLabel1"
        '
        'Lateral_FDC_NEP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 606)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.DataGridView_classes)
        Me.Controls.Add(Me.PanelFDC_class)
        Me.Controls.Add(Me.GroupBoxsELECT_EMC)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Lateral_FDC_NEP"
        Me.Text = "DURATION CURVES OF ENVIRONMENTAL FLOWS FOR DEFAULT ENVIRONMENTAL MANAGEMENT " & _
            "CLASSES"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBoxsELECT_EMC.ResumeLayout(False)
        Me.GroupBoxsELECT_EMC.PerformLayout()
        Me.PanelFDC_class.ResumeLayout(False)
        Me.PanelFDC_class.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_classes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainScreen_lateralMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents previous_Lateralmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Helptab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisclaimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxsELECT_EMC As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxF As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxE As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxD As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxC As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonE As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonD As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonC As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxB As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonB As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonA As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PanelFDC_class As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelFDCX2 As System.Windows.Forms.Label
    Friend WithEvents Panel_labely_FDC2 As System.Windows.Forms.Panel
    Friend WithEvents LabelFDC As System.Windows.Forms.Label
    Friend WithEvents DataGridView_classes As System.Windows.Forms.DataGridView
    Friend WithEvents Percentage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents classA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClassB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClassC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClassD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClassE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClassF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lateral_label As System.Windows.Forms.ToolStripStatusLabel
End Class
