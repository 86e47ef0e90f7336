Public Class Frm_wiz
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim mem As Integer

#Region "-Form events-"

    Private Sub Frm_wiz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load 'Loads the window.
        ' Converts bytes to MiB, so 4294967296 bytes becomes 4096. Setting Text also fires
        ' TextChanged, which seeds mem.
        Me.txt_memory.Text = CInt(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024) 'Sets the initial amount of system memory.
        ' OSVersion is matched by substring, not by parsed version numbers.
        If InStr(My.Computer.Info.OSVersion, "5.1") <> 0 Or InStr(My.Computer.Info.OSVersion, "5.2") <> 0 Then 'If a windows XP system was detected, some options are disabled.
            Me.pict_Sapp.Image = My.Resources.No
            Me.pict_Sboot.Image = My.Resources.No
        End If
    End Sub

    Private Sub Frm_wiz_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing 'Actions are performed when the window gets closed.
        ' Also runs after Apply, because Close raises this event.
        Frm_main_EN.FormRefresh() 'Performs a full refresh of the subwindow elements.
    End Sub

    Private Sub txt_memory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_memory.TextChanged 'Management of the value entered by the user.
        If Me.txt_memory.Text = "" Then 'Error check.
            Exit Sub
        End If
        ' A lone space is cleared, and the re-entered call then leaves through the empty-text
        ' check.
        If Me.txt_memory.Text = " " Then 'Error check.
            Me.txt_memory.Text = ""
        ElseIf IsNumeric(Me.txt_memory.Text) = True AndAlso Math.Abs(CDbl(Me.txt_memory.Text)) <= Integer.MaxValue Then
            If Me.txt_memory.Text >= 0 Then 'Error check: negative values are excluded.
                ' The implicit conversion rounds fractions, so "2048.6" becomes 2049. A number
                ' beyond the Integer range, such as "9e9", is handled as non-numeric text.
                mem = Me.txt_memory.Text
                Me.txt_memory.Text = mem
            Else
                ' Negative input is turned positive, not rejected, so "-512" becomes 512.
                ' Rewriting Text re-enters this handler once, and the loop stops because the text
                ' then matches mem.
                mem = -CInt(Me.txt_memory.Text)
                Me.txt_memory.Text = mem
            End If
        Else
            ' Non-numeric text is replaced with the last accepted value. That value is 0 if
            ' nothing numeric has been accepted yet.
            Me.txt_memory.Text = mem
        End If
    End Sub

    Private Sub rad_auto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_auto.CheckedChanged 'Manages the checked state of each radio button. 
        If Me.rad_auto.Checked = True Then
            With Me.txt_memory
                .Enabled = False
                .ReadOnly = True
                ' Switching back to Auto discards any manual entry.
                .Text = CInt(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024)
            End With
        Else
            With Me.txt_memory
                .Enabled = True
                .ReadOnly = False
                .Focus()
            End With
        End If
    End Sub

    Private Sub cmd_detect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_detect.Click 'Defines the recommended settings based on user input.
        'Microsoft OS (not having **Prefetch Support** and/or **Boot Prefetching** and/or **SuperFetch**
        If InStr(My.Computer.Info.OSVersion, "5.1") <> 0 Or InStr(My.Computer.Info.OSVersion, "5.2") <> 0 Then
            If Me.rad_ssd.Checked = True Then 'If an ssd is found.
                Me.pict_Papp.Image = My.Resources.No
                Me.pict_Pboot.Image = My.Resources.No
                Frm_main_EN.Rad_prefetch0.Checked = True
            Else
                Me.pict_Papp.Image = My.Resources.Yes
                Me.pict_Pboot.Image = My.Resources.Yes
                Frm_main_EN.Rad_prefetch3.Checked = True
            End If
            Me.cmd_apply.Enabled = True
            Exit Sub
            'Microsoft OS (not having **Boot Prefetching** and/or **SuperFetch Support**
        ElseIf InStr(My.Computer.Info.OSVersion, "6.0") <> 0 Or InStr(My.Computer.Info.OSVersion, "6.1") <> 0 Then
            If IsNumeric(Me.txt_memory.Text) Then
                mem = Me.txt_memory.Text
            Else
                mem = 0
            End If
            ' Memory is only checked on this OS branch; the XP branch ignores it.
            If mem <= 0 Then 'Error check.
                DevComponents.DotNetBar.MessageBoxEx.Show("Please insert a valid amount of system memory.", "TweakPrefetch", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Me.rad_ssd.Checked = True Then 'If an ssd is found.
                Me.pict_Papp.Image = My.Resources.No
                Me.pict_Pboot.Image = My.Resources.No
                Me.pict_Sapp.Image = My.Resources.No
                Me.pict_Sboot.Image = My.Resources.No
                With Frm_main_EN
                    .Rad_prefetch0.Checked = True
                    .Rad_superfetch0.Checked = True
                    .chk_superfetchservice.Checked = True
                End With
            Else
                ' Memory tiers for hard disks: up to 1024 turns superfetch off, 1025 to 2048
                ' depends on usage, and above 2048 turns it fully on.
                If mem <= 1024 Then
                    Me.pict_Papp.Image = My.Resources.Yes
                    Me.pict_Pboot.Image = My.Resources.Yes
                    Me.pict_Sapp.Image = My.Resources.No
                    Me.pict_Sboot.Image = My.Resources.No
                    With Frm_main_EN
                        .Rad_prefetch3.Checked = True
                        .Rad_superfetch0.Checked = True
                    End With
                ElseIf mem > 1024 And mem <= 2048 Then
                    If Me.rad_business.Checked = True Then 'Business setup.
                        Me.pict_Papp.Image = My.Resources.Yes
                        Me.pict_Pboot.Image = My.Resources.Yes
                        Me.pict_Sapp.Image = My.Resources.Yes
                        Me.pict_Sboot.Image = My.Resources.Yes
                        With Frm_main_EN
                            .Rad_prefetch3.Checked = True
                            .Rad_superfetch3.Checked = True
                        End With
                    Else 'Gaming setup.
                        Me.pict_Papp.Image = My.Resources.Yes
                        Me.pict_Pboot.Image = My.Resources.Yes
                        Me.pict_Sapp.Image = My.Resources.No
                        Me.pict_Sboot.Image = My.Resources.Yes
                        With Frm_main_EN
                            .Rad_prefetch3.Checked = True
                            .Rad_superfetch2.Checked = True
                        End With
                    End If
                ElseIf mem > 2048 Then 'Multi purpose setup.
                    Me.pict_Papp.Image = My.Resources.Yes
                    Me.pict_Pboot.Image = My.Resources.Yes
                    Me.pict_Sapp.Image = My.Resources.Yes
                    Me.pict_Sboot.Image = My.Resources.Yes
                    With Frm_main_EN
                        .Rad_prefetch3.Checked = True
                        .Rad_superfetch3.Checked = True
                    End With
                End If
                ' The hard disk path always clears the service option, while the solid state path
                ' sets it.
                Frm_main_EN.chk_superfetchservice.Checked = False 'Unchecks the superfetch service option.
            End If
            Me.cmd_apply.Enabled = True
            Exit Sub
        Else
            DevComponents.DotNetBar.MessageBoxEx.Show("This operating system is not supported.", "TweakPrefetch", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub cmd_apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_apply.Click
        ' Applies whatever the main window's options hold, which detection may already have
        ' changed.
        Frm_main_EN.cmd_apply.PerformClick() 'Applies the recommended settings.
        Me.Close()
    End Sub

#End Region

End Class
