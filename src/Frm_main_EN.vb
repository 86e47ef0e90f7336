Imports Microsoft.Win32
Public Class Frm_main_EN
    Const PrefetchParameters As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters"
    Const SysMain As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\SysMain"

    Private Sub Frm_main_EN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormRefresh()
    End Sub

    ''' <summary>
    ''' Reads the registry into the window. A value that is missing or not 0 to 3 leaves all of
    ''' its group's radios cleared. XP has no Superfetch, so its group is disabled there.
    ''' </summary>
    Public Sub FormRefresh()
        ShowValue(My.Computer.Registry.GetValue(PrefetchParameters, "EnablePrefetcher", Nothing), Rad_prefetch0, Rad_prefetch1, Rad_prefetch2, Rad_prefetch3)
        If InStr(My.Computer.Info.OSFullName, "Vista") Or InStr(My.Computer.Info.OSFullName, "Windows 7") Then
            ShowValue(My.Computer.Registry.GetValue(PrefetchParameters, "EnableSuperfetch", Nothing), Rad_superfetch0, Rad_superfetch1, Rad_superfetch2, Rad_superfetch3)
            ' Start 4 means that the SysMain service is disabled.
            chk_superfetchservice.Checked = (My.Computer.Registry.GetValue(SysMain, "Start", Nothing) = 4)
        End If
        Grp_Superfetch.Enabled = (InStr(My.Computer.Info.OSFullName, "XP") = 0)
    End Sub

    ''' <summary>
    ''' The value equals the index of the radio to check, as in Frm_main_IT.
    ''' </summary>
    Private Sub ShowValue(ByVal value As Object, ByVal ParamArray radios() As RadioButton)
        Dim index As Integer = If(TypeOf value Is Integer, CInt(value), -1)
        For i As Integer = 0 To 3
            radios(i).Checked = (i = index)
        Next
    End Sub

    ''' <summary>
    ''' Writes the index of the checked radio, as Frm_main_IT's Cmd_apply does: a missing value is
    ''' created, as 3 with its radio checked when no radio is checked, while an existing value is
    ''' left as it is when no radio is checked. Returns the index written, or -1.
    ''' </summary>
    Private Function WriteValue(ByVal name As String, ByVal ParamArray radios() As RadioButton) As Integer
        Dim index As Integer = Array.FindIndex(radios, Function(r) r.Checked)
        If index < 0 AndAlso My.Computer.Registry.GetValue(PrefetchParameters, name, Nothing) Is Nothing Then
            index = 3
            radios(3).Checked = True
        End If
        If index >= 0 Then
            My.Computer.Registry.SetValue(PrefetchParameters, name, index, RegistryValueKind.DWord)
        End If
        Return index
    End Function

    Private Sub cmd_apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_apply.Click
        WriteValue("EnablePrefetcher", Rad_prefetch0, Rad_prefetch1, Rad_prefetch2, Rad_prefetch3)
        If InStr(My.Computer.Info.OSFullName, "Vista") Or InStr(My.Computer.Info.OSFullName, "Windows 7") Then
            Dim superfetch As Integer = WriteValue("EnableSuperfetch", Rad_superfetch0, Rad_superfetch1, Rad_superfetch2, Rad_superfetch3)
            ' SysMain's Start: 4 (disabled) when asked for, else 3 (manual) with Superfetch
            ' disabled and 2 (automatic) otherwise.
            If chk_superfetchservice.Checked Then
                My.Computer.Registry.SetValue(SysMain, "Start", 4, RegistryValueKind.DWord)
            ElseIf superfetch = 0 Then
                My.Computer.Registry.SetValue(SysMain, "Start", 3, RegistryValueKind.DWord)
            ElseIf superfetch > 0 Then
                My.Computer.Registry.SetValue(SysMain, "Start", 2, RegistryValueKind.DWord)
            End If
        End If
        If MsgBox("The system must be restarted to apply the changes. Do you want to restart now?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
            Process.Start("shutdown", "-r -t 00")
            Me.Close()
        End If
    End Sub

    Private Sub ItalianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianToolStripMenuItem.Click
        ' The way back: later starts open the Italian window again.
        My.Settings.EnglishCheck = False
        My.Settings.Save()
        Frm_main_IT.Show()
        Me.Close()
    End Sub
End Class
