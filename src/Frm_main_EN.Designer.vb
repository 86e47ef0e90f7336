<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main_EN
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Grp_Prefetch = New System.Windows.Forms.GroupBox
        Me.Rad_prefetch3 = New System.Windows.Forms.RadioButton
        Me.Rad_prefetch2 = New System.Windows.Forms.RadioButton
        Me.Rad_prefetch1 = New System.Windows.Forms.RadioButton
        Me.Rad_prefetch0 = New System.Windows.Forms.RadioButton
        Me.Grp_Superfetch = New System.Windows.Forms.GroupBox
        Me.chk_superfetchservice = New System.Windows.Forms.CheckBox
        Me.Rad_superfetch3 = New System.Windows.Forms.RadioButton
        Me.Rad_superfetch2 = New System.Windows.Forms.RadioButton
        Me.Rad_superfetch1 = New System.Windows.Forms.RadioButton
        Me.Rad_superfetch0 = New System.Windows.Forms.RadioButton
        Me.cmd_apply = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.Grp_Prefetch.SuspendLayout()
        Me.Grp_Superfetch.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(392, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LanguageToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.ItalianToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.LanguageToolStripMenuItem.Text = "&Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Checked = True
        Me.EnglishToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EnglishToolStripMenuItem.Text = "&English"
        '
        'ItalianToolStripMenuItem
        '
        Me.ItalianToolStripMenuItem.Name = "ItalianToolStripMenuItem"
        Me.ItalianToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.ItalianToolStripMenuItem.Text = "&Italian"
        '
        'Grp_Prefetch
        '
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch3)
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch2)
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch1)
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch0)
        Me.Grp_Prefetch.Location = New System.Drawing.Point(8, 32)
        Me.Grp_Prefetch.Name = "Grp_Prefetch"
        Me.Grp_Prefetch.Size = New System.Drawing.Size(184, 136)
        Me.Grp_Prefetch.TabIndex = 1
        Me.Grp_Prefetch.TabStop = False
        Me.Grp_Prefetch.Text = "Prefetch"
        '
        'Rad_prefetch3
        '
        Me.Rad_prefetch3.AutoSize = True
        Me.Rad_prefetch3.Location = New System.Drawing.Point(8, 88)
        Me.Rad_prefetch3.Name = "Rad_prefetch3"
        Me.Rad_prefetch3.TabIndex = 3
        Me.Rad_prefetch3.TabStop = True
        Me.Rad_prefetch3.Text = "Applications && Boot"
        Me.Rad_prefetch3.UseVisualStyleBackColor = True
        '
        'Rad_prefetch2
        '
        Me.Rad_prefetch2.AutoSize = True
        Me.Rad_prefetch2.Location = New System.Drawing.Point(8, 64)
        Me.Rad_prefetch2.Name = "Rad_prefetch2"
        Me.Rad_prefetch2.TabIndex = 2
        Me.Rad_prefetch2.TabStop = True
        Me.Rad_prefetch2.Text = "Boot only"
        Me.Rad_prefetch2.UseVisualStyleBackColor = True
        '
        'Rad_prefetch1
        '
        Me.Rad_prefetch1.AutoSize = True
        Me.Rad_prefetch1.Location = New System.Drawing.Point(8, 40)
        Me.Rad_prefetch1.Name = "Rad_prefetch1"
        Me.Rad_prefetch1.TabIndex = 1
        Me.Rad_prefetch1.TabStop = True
        Me.Rad_prefetch1.Text = "Applications only"
        Me.Rad_prefetch1.UseVisualStyleBackColor = True
        '
        'Rad_prefetch0
        '
        Me.Rad_prefetch0.AutoSize = True
        Me.Rad_prefetch0.Location = New System.Drawing.Point(8, 16)
        Me.Rad_prefetch0.Name = "Rad_prefetch0"
        Me.Rad_prefetch0.TabIndex = 0
        Me.Rad_prefetch0.TabStop = True
        Me.Rad_prefetch0.Text = "Disabled"
        Me.Rad_prefetch0.UseVisualStyleBackColor = True
        '
        'Grp_Superfetch
        '
        Me.Grp_Superfetch.Controls.Add(Me.chk_superfetchservice)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch3)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch2)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch1)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch0)
        Me.Grp_Superfetch.Location = New System.Drawing.Point(200, 32)
        Me.Grp_Superfetch.Name = "Grp_Superfetch"
        Me.Grp_Superfetch.Size = New System.Drawing.Size(184, 136)
        Me.Grp_Superfetch.TabIndex = 2
        Me.Grp_Superfetch.TabStop = False
        Me.Grp_Superfetch.Text = "Superfetch"
        '
        'chk_superfetchservice
        '
        Me.chk_superfetchservice.AutoSize = True
        Me.chk_superfetchservice.Location = New System.Drawing.Point(8, 112)
        Me.chk_superfetchservice.Name = "chk_superfetchservice"
        Me.chk_superfetchservice.TabIndex = 4
        Me.chk_superfetchservice.Text = "Disable Superfetch service"
        Me.chk_superfetchservice.UseVisualStyleBackColor = True
        '
        'Rad_superfetch3
        '
        Me.Rad_superfetch3.AutoSize = True
        Me.Rad_superfetch3.Location = New System.Drawing.Point(8, 88)
        Me.Rad_superfetch3.Name = "Rad_superfetch3"
        Me.Rad_superfetch3.TabIndex = 3
        Me.Rad_superfetch3.TabStop = True
        Me.Rad_superfetch3.Text = "Applications && Boot"
        Me.Rad_superfetch3.UseVisualStyleBackColor = True
        '
        'Rad_superfetch2
        '
        Me.Rad_superfetch2.AutoSize = True
        Me.Rad_superfetch2.Location = New System.Drawing.Point(8, 64)
        Me.Rad_superfetch2.Name = "Rad_superfetch2"
        Me.Rad_superfetch2.TabIndex = 2
        Me.Rad_superfetch2.TabStop = True
        Me.Rad_superfetch2.Text = "Boot only"
        Me.Rad_superfetch2.UseVisualStyleBackColor = True
        '
        'Rad_superfetch1
        '
        Me.Rad_superfetch1.AutoSize = True
        Me.Rad_superfetch1.Location = New System.Drawing.Point(8, 40)
        Me.Rad_superfetch1.Name = "Rad_superfetch1"
        Me.Rad_superfetch1.TabIndex = 1
        Me.Rad_superfetch1.TabStop = True
        Me.Rad_superfetch1.Text = "Applications only"
        Me.Rad_superfetch1.UseVisualStyleBackColor = True
        '
        'Rad_superfetch0
        '
        Me.Rad_superfetch0.AutoSize = True
        Me.Rad_superfetch0.Location = New System.Drawing.Point(8, 16)
        Me.Rad_superfetch0.Name = "Rad_superfetch0"
        Me.Rad_superfetch0.TabIndex = 0
        Me.Rad_superfetch0.TabStop = True
        Me.Rad_superfetch0.Text = "Disabled"
        Me.Rad_superfetch0.UseVisualStyleBackColor = True
        '
        'cmd_apply
        '
        Me.cmd_apply.Location = New System.Drawing.Point(152, 176)
        Me.cmd_apply.Name = "cmd_apply"
        Me.cmd_apply.Size = New System.Drawing.Size(88, 24)
        Me.cmd_apply.TabIndex = 3
        Me.cmd_apply.Text = "Apply"
        Me.cmd_apply.UseVisualStyleBackColor = True
        '
        'Frm_main_EN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 208)
        Me.Controls.Add(Me.cmd_apply)
        Me.Controls.Add(Me.Grp_Superfetch)
        Me.Controls.Add(Me.Grp_Prefetch)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Frm_main_EN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TweakPrefetch"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Grp_Prefetch.ResumeLayout(False)
        Me.Grp_Prefetch.PerformLayout()
        Me.Grp_Superfetch.ResumeLayout(False)
        Me.Grp_Superfetch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Grp_Prefetch As System.Windows.Forms.GroupBox
    Friend WithEvents Rad_prefetch3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_prefetch2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_prefetch1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_prefetch0 As System.Windows.Forms.RadioButton
    Friend WithEvents Grp_Superfetch As System.Windows.Forms.GroupBox
    Friend WithEvents Rad_superfetch3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_superfetch2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_superfetch1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_superfetch0 As System.Windows.Forms.RadioButton
    Friend WithEvents chk_superfetchservice As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_apply As System.Windows.Forms.Button

End Class
