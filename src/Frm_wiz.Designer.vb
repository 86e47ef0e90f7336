<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_wiz
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_wiz))
        Me.rad_manual = New System.Windows.Forms.RadioButton
        Me.rad_auto = New System.Windows.Forms.RadioButton
        Me.TooltipDefault = New System.Windows.Forms.ToolTip(Me.components)
        Me.rad_ssd = New System.Windows.Forms.RadioButton
        Me.rad_hdd = New System.Windows.Forms.RadioButton
        Me.rad_gaming = New System.Windows.Forms.RadioButton
        Me.rad_business = New System.Windows.Forms.RadioButton
        Me.cmd_detect = New DevComponents.DotNetBar.ButtonX
        Me.cmd_apply = New DevComponents.DotNetBar.ButtonX
        Me.lbl_superfetch = New System.Windows.Forms.Label
        Me.lbl_prefetch = New System.Windows.Forms.Label
        Me.txt_memory = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.grp_memory = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.grp_hdd = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.grp_usage = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.grp_recommended = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.lbl_Papp = New DevComponents.DotNetBar.LabelX
        Me.pict_Papp = New System.Windows.Forms.PictureBox
        Me.pict_Pboot = New System.Windows.Forms.PictureBox
        Me.lbl_Pboot = New DevComponents.DotNetBar.LabelX
        Me.pict_Sapp = New System.Windows.Forms.PictureBox
        Me.lbl_Sapp = New DevComponents.DotNetBar.LabelX
        Me.pict_Sboot = New System.Windows.Forms.PictureBox
        Me.lbl_Sboot = New DevComponents.DotNetBar.LabelX
        Me.grp_memory.SuspendLayout()
        Me.grp_hdd.SuspendLayout()
        Me.grp_usage.SuspendLayout()
        Me.grp_recommended.SuspendLayout()
        CType(Me.pict_Papp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pict_Pboot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pict_Sapp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pict_Sboot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rad_manual
        '
        Me.rad_manual.AutoSize = True
        Me.rad_manual.BackColor = System.Drawing.Color.Transparent
        Me.rad_manual.ForeColor = System.Drawing.Color.Navy
        Me.rad_manual.Location = New System.Drawing.Point(59, 3)
        Me.rad_manual.Name = "rad_manual"
        Me.rad_manual.Size = New System.Drawing.Size(60, 17)
        Me.rad_manual.TabIndex = 1
        Me.rad_manual.Text = "Manual"
        Me.TooltipDefault.SetToolTip(Me.rad_manual, "Manually define the amount of usable system memory.")
        Me.rad_manual.UseVisualStyleBackColor = False
        '
        'rad_auto
        '
        Me.rad_auto.AutoSize = True
        Me.rad_auto.BackColor = System.Drawing.Color.Transparent
        Me.rad_auto.Checked = True
        Me.rad_auto.ForeColor = System.Drawing.Color.Navy
        Me.rad_auto.Location = New System.Drawing.Point(5, 3)
        Me.rad_auto.Name = "rad_auto"
        Me.rad_auto.Size = New System.Drawing.Size(47, 17)
        Me.rad_auto.TabIndex = 0
        Me.rad_auto.TabStop = True
        Me.rad_auto.Text = "Auto"
        Me.TooltipDefault.SetToolTip(Me.rad_auto, "Automatically detect the amount of installed system memory.")
        Me.rad_auto.UseVisualStyleBackColor = False
        '
        'TooltipDefault
        '
        Me.TooltipDefault.AutoPopDelay = 10000
        Me.TooltipDefault.InitialDelay = 500
        Me.TooltipDefault.ReshowDelay = 100
        '
        'rad_ssd
        '
        Me.rad_ssd.AutoSize = True
        Me.rad_ssd.BackColor = System.Drawing.Color.Transparent
        Me.rad_ssd.ForeColor = System.Drawing.Color.Navy
        Me.rad_ssd.Location = New System.Drawing.Point(4, 26)
        Me.rad_ssd.Name = "rad_ssd"
        Me.rad_ssd.Size = New System.Drawing.Size(104, 17)
        Me.rad_ssd.TabIndex = 5
        Me.rad_ssd.Text = "Solid State Drive"
        Me.TooltipDefault.SetToolTip(Me.rad_ssd, "Check if your OS drive is a solid state drive.")
        Me.rad_ssd.UseVisualStyleBackColor = False
        '
        'rad_hdd
        '
        Me.rad_hdd.AutoSize = True
        Me.rad_hdd.BackColor = System.Drawing.Color.Transparent
        Me.rad_hdd.Checked = True
        Me.rad_hdd.ForeColor = System.Drawing.Color.Navy
        Me.rad_hdd.Location = New System.Drawing.Point(4, 3)
        Me.rad_hdd.Name = "rad_hdd"
        Me.rad_hdd.Size = New System.Drawing.Size(100, 17)
        Me.rad_hdd.TabIndex = 4
        Me.rad_hdd.TabStop = True
        Me.rad_hdd.Text = "Hard Disk Drive"
        Me.TooltipDefault.SetToolTip(Me.rad_hdd, "Check if your OS drive is a hard disk drive.")
        Me.rad_hdd.UseVisualStyleBackColor = False
        '
        'rad_gaming
        '
        Me.rad_gaming.AutoSize = True
        Me.rad_gaming.BackColor = System.Drawing.Color.Transparent
        Me.rad_gaming.ForeColor = System.Drawing.Color.Navy
        Me.rad_gaming.Location = New System.Drawing.Point(5, 26)
        Me.rad_gaming.Name = "rad_gaming"
        Me.rad_gaming.Size = New System.Drawing.Size(61, 17)
        Me.rad_gaming.TabIndex = 7
        Me.rad_gaming.Text = "Gaming"
        Me.TooltipDefault.SetToolTip(Me.rad_gaming, "Check if you mostly use this machine for gaming purposes.")
        Me.rad_gaming.UseVisualStyleBackColor = False
        '
        'rad_business
        '
        Me.rad_business.AutoSize = True
        Me.rad_business.BackColor = System.Drawing.Color.Transparent
        Me.rad_business.Checked = True
        Me.rad_business.ForeColor = System.Drawing.Color.Navy
        Me.rad_business.Location = New System.Drawing.Point(5, 3)
        Me.rad_business.Name = "rad_business"
        Me.rad_business.Size = New System.Drawing.Size(67, 17)
        Me.rad_business.TabIndex = 6
        Me.rad_business.TabStop = True
        Me.rad_business.Text = "Business"
        Me.TooltipDefault.SetToolTip(Me.rad_business, "Check if you mostly use this machine for business purposes.")
        Me.rad_business.UseVisualStyleBackColor = False
        '
        'cmd_detect
        '
        Me.cmd_detect.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_detect.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_detect.FocusCuesEnabled = False
        Me.cmd_detect.Location = New System.Drawing.Point(164, 170)
        Me.cmd_detect.Name = "cmd_detect"
        Me.cmd_detect.Size = New System.Drawing.Size(105, 25)
        Me.cmd_detect.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_detect.TabIndex = 0
        Me.cmd_detect.TabStop = False
        Me.cmd_detect.Text = "&Detect"
        Me.TooltipDefault.SetToolTip(Me.cmd_detect, "Detect the recommended settings for this machine.")
        '
        'cmd_apply
        '
        Me.cmd_apply.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_apply.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_apply.FocusCuesEnabled = False
        Me.cmd_apply.Location = New System.Drawing.Point(164, 201)
        Me.cmd_apply.Name = "cmd_apply"
        Me.cmd_apply.Size = New System.Drawing.Size(105, 25)
        Me.cmd_apply.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_apply.TabIndex = 0
        Me.cmd_apply.TabStop = False
        Me.cmd_apply.Text = "&Apply"
        Me.TooltipDefault.SetToolTip(Me.cmd_apply, "Apply the recommended settings for this machine.")
        '
        'lbl_superfetch
        '
        Me.lbl_superfetch.AutoSize = True
        Me.lbl_superfetch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_superfetch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_superfetch.Location = New System.Drawing.Point(20, 64)
        Me.lbl_superfetch.Name = "lbl_superfetch"
        Me.lbl_superfetch.Size = New System.Drawing.Size(62, 13)
        Me.lbl_superfetch.TabIndex = 0
        Me.lbl_superfetch.Text = "Superfetch:"
        '
        'lbl_prefetch
        '
        Me.lbl_prefetch.AutoSize = True
        Me.lbl_prefetch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_prefetch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_prefetch.Location = New System.Drawing.Point(20, 5)
        Me.lbl_prefetch.Name = "lbl_prefetch"
        Me.lbl_prefetch.Size = New System.Drawing.Size(50, 13)
        Me.lbl_prefetch.TabIndex = 0
        Me.lbl_prefetch.Text = "Prefetch:"
        '
        'txt_memory
        '
        '
        '
        '
        Me.txt_memory.Border.Class = "TextBoxBorder"
        Me.txt_memory.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_memory.Enabled = False
        Me.txt_memory.FocusHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_memory.FocusHighlightEnabled = True
        Me.txt_memory.Location = New System.Drawing.Point(16, 26)
        Me.txt_memory.MaxLength = 9
        Me.txt_memory.Name = "txt_memory"
        Me.txt_memory.ReadOnly = True
        Me.txt_memory.Size = New System.Drawing.Size(88, 20)
        Me.txt_memory.TabIndex = 3
        Me.txt_memory.Text = "0"
        Me.txt_memory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_memory
        '
        Me.grp_memory.AntiAlias = False
        Me.grp_memory.CanvasColor = System.Drawing.SystemColors.Control
        Me.grp_memory.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grp_memory.Controls.Add(Me.txt_memory)
        Me.grp_memory.Controls.Add(Me.rad_manual)
        Me.grp_memory.Controls.Add(Me.rad_auto)
        Me.grp_memory.Location = New System.Drawing.Point(12, 12)
        Me.grp_memory.Name = "grp_memory"
        Me.grp_memory.Size = New System.Drawing.Size(126, 69)
        '
        '
        '
        Me.grp_memory.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grp_memory.Style.BackColorGradientAngle = 90
        Me.grp_memory.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grp_memory.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_memory.Style.BorderBottomWidth = 1
        Me.grp_memory.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grp_memory.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_memory.Style.BorderLeftWidth = 1
        Me.grp_memory.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_memory.Style.BorderRightWidth = 1
        Me.grp_memory.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_memory.Style.BorderTopWidth = 1
        Me.grp_memory.Style.Class = ""
        Me.grp_memory.Style.CornerDiameter = 4
        Me.grp_memory.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grp_memory.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grp_memory.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grp_memory.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grp_memory.StyleMouseDown.Class = ""
        Me.grp_memory.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grp_memory.StyleMouseOver.Class = ""
        Me.grp_memory.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grp_memory.TabIndex = 4
        Me.grp_memory.Text = "System Memory (MiB)"
        '
        'grp_hdd
        '
        Me.grp_hdd.AntiAlias = False
        Me.grp_hdd.CanvasColor = System.Drawing.SystemColors.Control
        Me.grp_hdd.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grp_hdd.Controls.Add(Me.rad_ssd)
        Me.grp_hdd.Controls.Add(Me.rad_hdd)
        Me.grp_hdd.Location = New System.Drawing.Point(12, 87)
        Me.grp_hdd.Name = "grp_hdd"
        Me.grp_hdd.Size = New System.Drawing.Size(126, 69)
        '
        '
        '
        Me.grp_hdd.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grp_hdd.Style.BackColorGradientAngle = 90
        Me.grp_hdd.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grp_hdd.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_hdd.Style.BorderBottomWidth = 1
        Me.grp_hdd.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grp_hdd.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_hdd.Style.BorderLeftWidth = 1
        Me.grp_hdd.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_hdd.Style.BorderRightWidth = 1
        Me.grp_hdd.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_hdd.Style.BorderTopWidth = 1
        Me.grp_hdd.Style.Class = ""
        Me.grp_hdd.Style.CornerDiameter = 4
        Me.grp_hdd.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grp_hdd.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grp_hdd.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grp_hdd.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grp_hdd.StyleMouseDown.Class = ""
        Me.grp_hdd.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grp_hdd.StyleMouseOver.Class = ""
        Me.grp_hdd.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grp_hdd.TabIndex = 3
        Me.grp_hdd.Text = "Main Storage Device"
        '
        'grp_usage
        '
        Me.grp_usage.AntiAlias = False
        Me.grp_usage.CanvasColor = System.Drawing.SystemColors.Control
        Me.grp_usage.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grp_usage.Controls.Add(Me.rad_gaming)
        Me.grp_usage.Controls.Add(Me.rad_business)
        Me.grp_usage.Location = New System.Drawing.Point(12, 162)
        Me.grp_usage.Name = "grp_usage"
        Me.grp_usage.Size = New System.Drawing.Size(126, 69)
        '
        '
        '
        Me.grp_usage.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grp_usage.Style.BackColorGradientAngle = 90
        Me.grp_usage.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grp_usage.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_usage.Style.BorderBottomWidth = 1
        Me.grp_usage.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grp_usage.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_usage.Style.BorderLeftWidth = 1
        Me.grp_usage.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_usage.Style.BorderRightWidth = 1
        Me.grp_usage.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_usage.Style.BorderTopWidth = 1
        Me.grp_usage.Style.Class = ""
        Me.grp_usage.Style.CornerDiameter = 4
        Me.grp_usage.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grp_usage.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grp_usage.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grp_usage.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grp_usage.StyleMouseDown.Class = ""
        Me.grp_usage.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grp_usage.StyleMouseOver.Class = ""
        Me.grp_usage.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grp_usage.TabIndex = 3
        Me.grp_usage.Text = "Main Computer Usage"
        '
        'grp_recommended
        '
        Me.grp_recommended.AntiAlias = False
        Me.grp_recommended.CanvasColor = System.Drawing.SystemColors.Control
        Me.grp_recommended.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grp_recommended.Controls.Add(Me.pict_Sboot)
        Me.grp_recommended.Controls.Add(Me.lbl_Sboot)
        Me.grp_recommended.Controls.Add(Me.pict_Sapp)
        Me.grp_recommended.Controls.Add(Me.lbl_Sapp)
        Me.grp_recommended.Controls.Add(Me.pict_Pboot)
        Me.grp_recommended.Controls.Add(Me.pict_Papp)
        Me.grp_recommended.Controls.Add(Me.lbl_Pboot)
        Me.grp_recommended.Controls.Add(Me.lbl_Papp)
        Me.grp_recommended.Controls.Add(Me.lbl_superfetch)
        Me.grp_recommended.Controls.Add(Me.lbl_prefetch)
        Me.grp_recommended.Location = New System.Drawing.Point(147, 12)
        Me.grp_recommended.Name = "grp_recommended"
        Me.grp_recommended.Size = New System.Drawing.Size(137, 144)
        '
        '
        '
        Me.grp_recommended.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grp_recommended.Style.BackColorGradientAngle = 90
        Me.grp_recommended.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grp_recommended.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_recommended.Style.BorderBottomWidth = 1
        Me.grp_recommended.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grp_recommended.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_recommended.Style.BorderLeftWidth = 1
        Me.grp_recommended.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_recommended.Style.BorderRightWidth = 1
        Me.grp_recommended.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grp_recommended.Style.BorderTopWidth = 1
        Me.grp_recommended.Style.Class = ""
        Me.grp_recommended.Style.CornerDiameter = 4
        Me.grp_recommended.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grp_recommended.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grp_recommended.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grp_recommended.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grp_recommended.StyleMouseDown.Class = ""
        Me.grp_recommended.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grp_recommended.StyleMouseOver.Class = ""
        Me.grp_recommended.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grp_recommended.TabIndex = 6
        Me.grp_recommended.Text = "Recommended Settings"
        '
        'lbl_Papp
        '
        Me.lbl_Papp.AntiAlias = False
        Me.lbl_Papp.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_Papp.BackgroundStyle.Class = ""
        Me.lbl_Papp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_Papp.Location = New System.Drawing.Point(40, 18)
        Me.lbl_Papp.Name = "lbl_Papp"
        Me.lbl_Papp.Size = New System.Drawing.Size(91, 20)
        Me.lbl_Papp.TabIndex = 1
        Me.lbl_Papp.Text = "Applications"
        '
        'pict_Papp
        '
        Me.pict_Papp.BackColor = System.Drawing.Color.Transparent
        Me.pict_Papp.Image = My.Resources.Resources.Yes
        Me.pict_Papp.Location = New System.Drawing.Point(20, 23)
        Me.pict_Papp.Name = "pict_Papp"
        Me.pict_Papp.Size = New System.Drawing.Size(15, 15)
        Me.pict_Papp.TabIndex = 2
        Me.pict_Papp.TabStop = False
        '
        'pict_Pboot
        '
        Me.pict_Pboot.BackColor = System.Drawing.Color.Transparent
        Me.pict_Pboot.Image = My.Resources.Resources.Yes
        Me.pict_Pboot.Location = New System.Drawing.Point(20, 43)
        Me.pict_Pboot.Name = "pict_Pboot"
        Me.pict_Pboot.Size = New System.Drawing.Size(15, 15)
        Me.pict_Pboot.TabIndex = 8
        Me.pict_Pboot.TabStop = False
        '
        'lbl_Pboot
        '
        Me.lbl_Pboot.AntiAlias = False
        Me.lbl_Pboot.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_Pboot.BackgroundStyle.Class = ""
        Me.lbl_Pboot.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_Pboot.Location = New System.Drawing.Point(40, 39)
        Me.lbl_Pboot.Name = "lbl_Pboot"
        Me.lbl_Pboot.Size = New System.Drawing.Size(91, 20)
        Me.lbl_Pboot.TabIndex = 7
        Me.lbl_Pboot.Text = "Boot Files"
        '
        'pict_Sapp
        '
        Me.pict_Sapp.BackColor = System.Drawing.Color.Transparent
        Me.pict_Sapp.Image = My.Resources.Resources.Yes
        Me.pict_Sapp.Location = New System.Drawing.Point(20, 82)
        Me.pict_Sapp.Name = "pict_Sapp"
        Me.pict_Sapp.Size = New System.Drawing.Size(15, 15)
        Me.pict_Sapp.TabIndex = 10
        Me.pict_Sapp.TabStop = False
        '
        'lbl_Sapp
        '
        Me.lbl_Sapp.AntiAlias = False
        Me.lbl_Sapp.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_Sapp.BackgroundStyle.Class = ""
        Me.lbl_Sapp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_Sapp.Location = New System.Drawing.Point(40, 77)
        Me.lbl_Sapp.Name = "lbl_Sapp"
        Me.lbl_Sapp.Size = New System.Drawing.Size(91, 20)
        Me.lbl_Sapp.TabIndex = 9
        Me.lbl_Sapp.Text = "Applications"
        '
        'pict_Sboot
        '
        Me.pict_Sboot.BackColor = System.Drawing.Color.Transparent
        Me.pict_Sboot.Image = My.Resources.Resources.Yes
        Me.pict_Sboot.Location = New System.Drawing.Point(20, 102)
        Me.pict_Sboot.Name = "pict_Sboot"
        Me.pict_Sboot.Size = New System.Drawing.Size(15, 15)
        Me.pict_Sboot.TabIndex = 12
        Me.pict_Sboot.TabStop = False
        '
        'lbl_Sboot
        '
        Me.lbl_Sboot.AntiAlias = False
        Me.lbl_Sboot.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_Sboot.BackgroundStyle.Class = ""
        Me.lbl_Sboot.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_Sboot.Location = New System.Drawing.Point(40, 98)
        Me.lbl_Sboot.Name = "lbl_Sboot"
        Me.lbl_Sboot.Size = New System.Drawing.Size(91, 20)
        Me.lbl_Sboot.TabIndex = 11
        Me.lbl_Sboot.Text = "Boot Files"
        '
        'Frm_wiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.tile
        Me.ClientSize = New System.Drawing.Size(296, 243)
        Me.Controls.Add(Me.cmd_apply)
        Me.Controls.Add(Me.cmd_detect)
        Me.Controls.Add(Me.grp_recommended)
        Me.Controls.Add(Me.grp_usage)
        Me.Controls.Add(Me.grp_hdd)
        Me.Controls.Add(Me.grp_memory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_wiz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fetch Configuration Wizard"
        Me.grp_memory.ResumeLayout(False)
        Me.grp_memory.PerformLayout()
        Me.grp_hdd.ResumeLayout(False)
        Me.grp_hdd.PerformLayout()
        Me.grp_usage.ResumeLayout(False)
        Me.grp_usage.PerformLayout()
        Me.grp_recommended.ResumeLayout(False)
        Me.grp_recommended.PerformLayout()
        CType(Me.pict_Papp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pict_Pboot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pict_Sapp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pict_Sboot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rad_manual As System.Windows.Forms.RadioButton
    Friend WithEvents rad_auto As System.Windows.Forms.RadioButton
    Friend WithEvents TooltipDefault As System.Windows.Forms.ToolTip
    Friend WithEvents rad_ssd As System.Windows.Forms.RadioButton
    Friend WithEvents rad_hdd As System.Windows.Forms.RadioButton
    Friend WithEvents rad_gaming As System.Windows.Forms.RadioButton
    Friend WithEvents rad_business As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_prefetch As System.Windows.Forms.Label
    Friend WithEvents lbl_superfetch As System.Windows.Forms.Label
    Friend WithEvents txt_memory As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents grp_memory As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents grp_hdd As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents grp_usage As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents grp_recommended As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents cmd_detect As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd_apply As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pict_Papp As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Papp As DevComponents.DotNetBar.LabelX
    Friend WithEvents pict_Sboot As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Sboot As DevComponents.DotNetBar.LabelX
    Friend WithEvents pict_Sapp As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Sapp As DevComponents.DotNetBar.LabelX
    Friend WithEvents pict_Pboot As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Pboot As DevComponents.DotNetBar.LabelX
End Class
