<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main_IT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_main_IT))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RebuildLayoutiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Status1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Grp_Prefetch = New System.Windows.Forms.GroupBox
        Me.Rad_prefetch3 = New System.Windows.Forms.RadioButton
        Me.Rad_prefetch2 = New System.Windows.Forms.RadioButton
        Me.Rad_prefetch1 = New System.Windows.Forms.RadioButton
        Me.Rad_prefetch0 = New System.Windows.Forms.RadioButton
        Me.Grp_Superfetch = New System.Windows.Forms.GroupBox
        Me.Rad_superfetch3 = New System.Windows.Forms.RadioButton
        Me.Rad_superfetch2 = New System.Windows.Forms.RadioButton
        Me.Rad_superfetch1 = New System.Windows.Forms.RadioButton
        Me.Rad_superfetch0 = New System.Windows.Forms.RadioButton
        Me.Cmd_reset = New System.Windows.Forms.Button
        Me.Cmd_apply = New System.Windows.Forms.Button
        Me.TooltipDefault = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Grp_Prefetch.SuspendLayout()
        Me.Grp_Superfetch.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(296, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.ExitToolStripMenuItem.Text = "&Esci"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ResetDefaultsToolStripMenuItem, Me.RebuildLayoutiniToolStripMenuItem, Me.ToolStripMenuItem1, Me.LanguageToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.OptionsToolStripMenuItem.Text = "&Opzioni"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.RefreshToolStripMenuItem.Text = "&Aggiorna"
        '
        'ResetDefaultsToolStripMenuItem
        '
        Me.ResetDefaultsToolStripMenuItem.Name = "ResetDefaultsToolStripMenuItem"
        Me.ResetDefaultsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ResetDefaultsToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ResetDefaultsToolStripMenuItem.Text = "&Ripristina valori di default"
        '
        'RebuildLayoutiniToolStripMenuItem
        '
        Me.RebuildLayoutiniToolStripMenuItem.Name = "RebuildLayoutiniToolStripMenuItem"
        Me.RebuildLayoutiniToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.RebuildLayoutiniToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.RebuildLayoutiniToolStripMenuItem.Text = "R&icostruisci Layout.ini"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(255, 6)
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.ItalianToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.LanguageToolStripMenuItem.Text = "&Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EnglishToolStripMenuItem.Text = "&English"
        '
        'ItalianToolStripMenuItem
        '
        Me.ItalianToolStripMenuItem.Checked = True
        Me.ItalianToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ItalianToolStripMenuItem.Name = "ItalianToolStripMenuItem"
        Me.ItalianToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.ItalianToolStripMenuItem.Text = "&Italian"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 176)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(296, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Status1
        '
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(39, 17)
        Me.Status1.Text = "Ready"
        '
        'Grp_Prefetch
        '
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch3)
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch2)
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch1)
        Me.Grp_Prefetch.Controls.Add(Me.Rad_prefetch0)
        Me.Grp_Prefetch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grp_Prefetch.Location = New System.Drawing.Point(8, 32)
        Me.Grp_Prefetch.Name = "Grp_Prefetch"
        Me.Grp_Prefetch.Size = New System.Drawing.Size(136, 112)
        Me.Grp_Prefetch.TabIndex = 2
        Me.Grp_Prefetch.TabStop = False
        Me.Grp_Prefetch.Text = "Prefetch"
        '
        'Rad_prefetch3
        '
        Me.Rad_prefetch3.AutoSize = True
        Me.Rad_prefetch3.Location = New System.Drawing.Point(8, 88)
        Me.Rad_prefetch3.Name = "Rad_prefetch3"
        Me.Rad_prefetch3.Size = New System.Drawing.Size(115, 17)
        Me.Rad_prefetch3.TabIndex = 3
        Me.Rad_prefetch3.TabStop = True
        Me.Rad_prefetch3.Text = "Applicazioni && Boot"
        Me.TooltipDefault.SetToolTip(Me.Rad_prefetch3, "Prefetch applicato alle applicazioni ed ai file di boot (default di Windows).")
        Me.Rad_prefetch3.UseVisualStyleBackColor = True
        '
        'Rad_prefetch2
        '
        Me.Rad_prefetch2.AutoSize = True
        Me.Rad_prefetch2.Location = New System.Drawing.Point(8, 64)
        Me.Rad_prefetch2.Name = "Rad_prefetch2"
        Me.Rad_prefetch2.Size = New System.Drawing.Size(71, 17)
        Me.Rad_prefetch2.TabIndex = 2
        Me.Rad_prefetch2.TabStop = True
        Me.Rad_prefetch2.Text = "Solo Boot"
        Me.TooltipDefault.SetToolTip(Me.Rad_prefetch2, "Prefetch applicato ai file di boot, ma non alle applicazioni.")
        Me.Rad_prefetch2.UseVisualStyleBackColor = True
        '
        'Rad_prefetch1
        '
        Me.Rad_prefetch1.AutoSize = True
        Me.Rad_prefetch1.Location = New System.Drawing.Point(8, 40)
        Me.Rad_prefetch1.Name = "Rad_prefetch1"
        Me.Rad_prefetch1.Size = New System.Drawing.Size(105, 17)
        Me.Rad_prefetch1.TabIndex = 1
        Me.Rad_prefetch1.TabStop = True
        Me.Rad_prefetch1.Text = "Solo Applicazioni"
        Me.TooltipDefault.SetToolTip(Me.Rad_prefetch1, "Prefetch applicato alle applicazioni, ma non ai file di boot.")
        Me.Rad_prefetch1.UseVisualStyleBackColor = True
        '
        'Rad_prefetch0
        '
        Me.Rad_prefetch0.AutoSize = True
        Me.Rad_prefetch0.Location = New System.Drawing.Point(8, 16)
        Me.Rad_prefetch0.Name = "Rad_prefetch0"
        Me.Rad_prefetch0.Size = New System.Drawing.Size(76, 17)
        Me.Rad_prefetch0.TabIndex = 0
        Me.Rad_prefetch0.TabStop = True
        Me.Rad_prefetch0.Text = "Disabilitato"
        Me.TooltipDefault.SetToolTip(Me.Rad_prefetch0, "Disabilita il Prefetch.")
        Me.Rad_prefetch0.UseVisualStyleBackColor = True
        '
        'Grp_Superfetch
        '
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch3)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch2)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch1)
        Me.Grp_Superfetch.Controls.Add(Me.Rad_superfetch0)
        Me.Grp_Superfetch.Location = New System.Drawing.Point(152, 32)
        Me.Grp_Superfetch.Name = "Grp_Superfetch"
        Me.Grp_Superfetch.Size = New System.Drawing.Size(136, 112)
        Me.Grp_Superfetch.TabIndex = 3
        Me.Grp_Superfetch.TabStop = False
        Me.Grp_Superfetch.Text = "Superfetch"
        '
        'Rad_superfetch3
        '
        Me.Rad_superfetch3.AutoSize = True
        Me.Rad_superfetch3.Location = New System.Drawing.Point(8, 88)
        Me.Rad_superfetch3.Name = "Rad_superfetch3"
        Me.Rad_superfetch3.Size = New System.Drawing.Size(115, 17)
        Me.Rad_superfetch3.TabIndex = 3
        Me.Rad_superfetch3.TabStop = True
        Me.Rad_superfetch3.Text = "Applicazioni && Boot"
        Me.TooltipDefault.SetToolTip(Me.Rad_superfetch3, "Superfetch applicato alle applicazioni ed ai file di boot (default di Windows).")
        Me.Rad_superfetch3.UseVisualStyleBackColor = True
        '
        'Rad_superfetch2
        '
        Me.Rad_superfetch2.AutoSize = True
        Me.Rad_superfetch2.Location = New System.Drawing.Point(8, 64)
        Me.Rad_superfetch2.Name = "Rad_superfetch2"
        Me.Rad_superfetch2.Size = New System.Drawing.Size(71, 17)
        Me.Rad_superfetch2.TabIndex = 2
        Me.Rad_superfetch2.TabStop = True
        Me.Rad_superfetch2.Text = "Solo Boot"
        Me.TooltipDefault.SetToolTip(Me.Rad_superfetch2, "Superfetch applicato ai file di boot, ma non alle applicazioni.")
        Me.Rad_superfetch2.UseVisualStyleBackColor = True
        '
        'Rad_superfetch1
        '
        Me.Rad_superfetch1.AutoSize = True
        Me.Rad_superfetch1.Location = New System.Drawing.Point(8, 40)
        Me.Rad_superfetch1.Name = "Rad_superfetch1"
        Me.Rad_superfetch1.Size = New System.Drawing.Size(105, 17)
        Me.Rad_superfetch1.TabIndex = 1
        Me.Rad_superfetch1.TabStop = True
        Me.Rad_superfetch1.Text = "Solo Applicazioni"
        Me.TooltipDefault.SetToolTip(Me.Rad_superfetch1, "Superfetch applicato alle applicazioni, ma non ai file di boot.")
        Me.Rad_superfetch1.UseVisualStyleBackColor = True
        '
        'Rad_superfetch0
        '
        Me.Rad_superfetch0.AutoSize = True
        Me.Rad_superfetch0.Location = New System.Drawing.Point(8, 16)
        Me.Rad_superfetch0.Name = "Rad_superfetch0"
        Me.Rad_superfetch0.Size = New System.Drawing.Size(76, 17)
        Me.Rad_superfetch0.TabIndex = 0
        Me.Rad_superfetch0.TabStop = True
        Me.Rad_superfetch0.Text = "Disabilitato"
        Me.TooltipDefault.SetToolTip(Me.Rad_superfetch0, "Disabilita il Superfetch.")
        Me.Rad_superfetch0.UseVisualStyleBackColor = True
        '
        'Cmd_reset
        '
        Me.Cmd_reset.Location = New System.Drawing.Point(32, 147)
        Me.Cmd_reset.Name = "Cmd_reset"
        Me.Cmd_reset.Size = New System.Drawing.Size(88, 24)
        Me.Cmd_reset.TabIndex = 4
        Me.Cmd_reset.Text = "Pulisci Prefetch"
        Me.TooltipDefault.SetToolTip(Me.Cmd_reset, "Svuota la cartella di Prefetch.")
        Me.Cmd_reset.UseVisualStyleBackColor = True
        '
        'Cmd_apply
        '
        Me.Cmd_apply.Location = New System.Drawing.Point(176, 147)
        Me.Cmd_apply.Name = "Cmd_apply"
        Me.Cmd_apply.Size = New System.Drawing.Size(88, 24)
        Me.Cmd_apply.TabIndex = 5
        Me.Cmd_apply.Text = "Applica"
        Me.TooltipDefault.SetToolTip(Me.Cmd_apply, "Applica le impostazioni di Prefetch e Superfetch.")
        Me.Cmd_apply.UseVisualStyleBackColor = True
        '
        'TooltipDefault
        '
        Me.TooltipDefault.AutoPopDelay = 10000
        Me.TooltipDefault.InitialDelay = 500
        Me.TooltipDefault.ReshowDelay = 100
        '
        'Frm_main_IT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 198)
        Me.Controls.Add(Me.Cmd_apply)
        Me.Controls.Add(Me.Cmd_reset)
        Me.Controls.Add(Me.Grp_Superfetch)
        Me.Controls.Add(Me.Grp_Prefetch)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Frm_main_IT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TweakPrefetch"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Grp_Prefetch.ResumeLayout(False)
        Me.Grp_Prefetch.PerformLayout()
        Me.Grp_Superfetch.ResumeLayout(False)
        Me.Grp_Superfetch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Status1 As System.Windows.Forms.ToolStripStatusLabel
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
    Friend WithEvents Cmd_reset As System.Windows.Forms.Button
    Friend WithEvents Cmd_apply As System.Windows.Forms.Button
    Friend WithEvents ResetDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TooltipDefault As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RebuildLayoutiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
