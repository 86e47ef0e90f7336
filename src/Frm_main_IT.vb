' Shows and edits the Windows prefetch and Superfetch settings kept under the PrefetchParameters
' registry key, in an Italian-language window. On load and on Refresh, the EnablePrefetcher and
' EnableSuperfetch values are read into two groups of radio buttons numbered 0 to 3. Apply writes
' the checked radio back and keeps the SysMain service's Start value in step: 3 when Superfetch is
' 0, and 2 otherwise. Superfetch is handled only when the OS name contains "Vista" or "Windows 7";
' on XP its group is disabled. Other commands empty the Prefetch folder, restore the value 3, or
' rebuild Layout.ini by running a temporary PIT.bat whose Exited event unlocks the window again.
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Imports System.Diagnostics.Process
Imports System.IO
''' <summary>
''' The form keeps no copy of the settings of its own. The radio buttons hold the chosen values
''' between a read and Apply, and a group with nothing checked stands for "no valid value", which
''' Apply handles separately.
''' </summary>
Public Class Frm_main_IT
    ''' <summary>
    ''' A single Process is reused for every Layout.ini rebuild. Its Exited handler is attached
    ''' before each start and detached in PITComplete, so handlers do not pile up across runs.
    ''' </summary>
    Dim p1 As New Process
    ''' <summary>
    ''' This relative name is resolved against the current working directory, the same place where
    ''' File.WriteAllText and File.Delete put PIT.bat, so the file that is written, run and deleted
    ''' is the same file.
    ''' </summary>
    Dim pi As New ProcessStartInfo("PIT.bat")
    ''' <summary>
    ''' The walk is depth-first: first the files of this folder, then each subfolder recursively.
    ''' Subfolders are emptied but kept, so empty folders remain. The first Delete that throws stops
    ''' the whole walk and the exception goes to the caller; files already removed stay removed.
    ''' </summary>
    Sub DeleteDirContents(ByVal dir As DirectoryInfo)
        'This procedure deletes the directory's contents but not the directory itself.
        For Each currentFile As FileInfo In dir.GetFiles
            currentFile.Delete()
        Next
        For Each currentSubDir As DirectoryInfo In dir.GetDirectories
            DeleteDirContents(currentSubDir)
        Next
    End Sub
    ''' <summary>
    ''' PIT.bat is removed on every close. File.Delete does not throw for a file that is absent, so
    ''' closing without ever running a rebuild is fine.
    ''' </summary>
    Private Sub Frm_main_IT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        File.Delete("PIT.bat")
    End Sub
    ''' <summary>
    ''' The branch is chosen by a substring of the OS name: XP, then Vista or Windows 7, and any
    ''' other name leads to exit. Each value follows the same pattern: if it is missing, the user is
    ''' offered to create it as 3; 0 to 3 checks the matching radio; anything else brings an offer
    ''' to reset it to 3. Declining either offer clears the whole group.
    ''' </summary>
    Private Sub Frm_main_IT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Vedo in che OS sta girando
        If InStr(My.Computer.Info.OSFullName, "XP") Then
            'XP non supporta superfetch
            Grp_Superfetch.Enabled = False

            ' GetValue returns Nothing both when the value is missing and when the key itself does
            ' not exist, so both cases lead to the create offer.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing) Is Nothing Then
                If MsgBox("La chiave di registro ""EnablePrefetcher"" è inesistente. Vuoi crearla?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                    ' Registry.SetValue creates the key path when needed. Because the kind is
                    ' given explicitly, the string "3" is stored as a DWORD.
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "3", RegistryValueKind.DWord)
                    ' Checking one radio unchecks the others in the same container, so only option
                    ' 3 shows as selected.
                    Rad_prefetch3.Checked = True
                Else
                    Rad_prefetch0.Checked = False
                    Rad_prefetch1.Checked = False
                    Rad_prefetch2.Checked = False
                    Rad_prefetch3.Checked = False
                End If
            Else
                ' The value is read again here instead of reusing the first read. A DWORD comes
                ' back as an Integer, so the Case labels compare numerically; a stored 4, for
                ' example, falls to Case Else.
                Select Case My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing)
                    Case 0
                        Rad_prefetch0.Checked = True
                    Case 1
                        Rad_prefetch1.Checked = True
                    Case 2
                        Rad_prefetch2.Checked = True
                    Case 3
                        Rad_prefetch3.Checked = True
                    Case Else
                        If MsgBox("La chiave di registro ""EnablePrefetcher"" ha un valore errato. Vuoi correggerlo?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                            Dim sk0 As Microsoft.Win32.RegistryKey
                            ' OpenSubKey with True opens the key for writing. An Integer passed to
                            ' SetValue without a kind is stored as a DWORD, so the value ends up
                            ' as the number 3.
                            sk0 = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                            sk0.SetValue("EnablePrefetcher", 3)
                            sk0.Close()
                            Rad_prefetch3.Checked = True
                        Else
                            Rad_prefetch0.Checked = False
                            Rad_prefetch1.Checked = False
                            Rad_prefetch2.Checked = False
                            Rad_prefetch3.Checked = False
                        End If
                End Select
            End If

        ElseIf InStr(My.Computer.Info.OSFullName, "Vista") Or InStr(My.Computer.Info.OSFullName, "Windows 7") Then
            'Vista e 7 (quasi uguale a XP con il check su Superfetch)
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing) Is Nothing Then
                If MsgBox("La chiave di registro ""EnablePrefetcher"" è inesistente. Vuoi crearla?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "3", RegistryValueKind.DWord)
                    Rad_prefetch3.Checked = True
                Else
                    Rad_prefetch0.Checked = False
                    Rad_prefetch1.Checked = False
                    Rad_prefetch2.Checked = False
                    Rad_prefetch3.Checked = False
                End If
            Else
                ' The mapping matches the XP branch exactly, so prefetch is handled the same way
                ' on every supported OS.
                Select Case My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing)
                    Case 0
                        Rad_prefetch0.Checked = True
                    Case 1
                        Rad_prefetch1.Checked = True
                    Case 2
                        Rad_prefetch2.Checked = True
                    Case 3
                        Rad_prefetch3.Checked = True
                    Case Else
                        If MsgBox("La chiave di registro ""EnablePrefetcher"" ha un valore errato. Vuoi correggerlo?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                            Dim sk0 As Microsoft.Win32.RegistryKey
                            sk0 = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                            sk0.SetValue("EnablePrefetcher", 3)
                            sk0.Close()
                            Rad_prefetch3.Checked = True
                        Else
                            Rad_prefetch0.Checked = False
                            Rad_prefetch1.Checked = False
                            Rad_prefetch2.Checked = False
                            Rad_prefetch3.Checked = False
                        End If
                End Select
            End If
            ' Superfetch is checked after prefetch, so on Vista or 7 two prompts can appear one
            ' after the other.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", Nothing) Is Nothing Then
                If MsgBox("La chiave di registro ""EnableSuperfetch"" è inesistente. Vuoi crearla?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "3", RegistryValueKind.DWord)
                    ' When the flag is created as 3, the SysMain service's Start value is also set
                    ' to 2, the automatic start type, so the service and the flag agree.
                    Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                    Rad_superfetch3.Checked = True
                Else
                    Rad_superfetch0.Checked = False
                    Rad_superfetch1.Checked = False
                    Rad_superfetch2.Checked = False
                    Rad_superfetch3.Checked = False
                End If
            Else
                ' Reading this value also writes to the service. 0 sets Start to 3, the manual
                ' start type, while 1, 2 or 3 set it to 2. Opening the window therefore brings
                ' SysMain in line with the flag; for example, a stored 0 turns an automatic
                ' SysMain into a manual one.
                Select Case My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", Nothing)
                    Case 0
                        Rad_superfetch0.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 3)
                        sk1.Close()
                    Case 1
                        Rad_superfetch1.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 2)
                        sk1.Close()
                    Case 2
                        Rad_superfetch2.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 2)
                        sk1.Close()
                    Case 3
                        Rad_superfetch3.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 2)
                        sk1.Close()
                    Case Else
                        If MsgBox("La chiave di registro ""EnableSuperfetch"" ha un valore errato. Vuoi correggerlo?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                            Dim sk0 As Microsoft.Win32.RegistryKey
                            sk0 = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                            sk0.SetValue("EnableSuperfetch", 3)
                            sk0.Close()
                            ' Resetting an invalid flag follows the same rule as creating it: the
                            ' flag becomes 3 and Start becomes 2.
                            Dim sk2 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                            sk2.SetValue("Start", 2)
                            sk2.Close()
                            Rad_superfetch3.Checked = True
                        Else
                            Rad_superfetch0.Checked = False
                            Rad_superfetch1.Checked = False
                            Rad_superfetch2.Checked = False
                            Rad_superfetch3.Checked = False
                        End If
                End Select
            End If
        Else
            'OS non supportato (95/98/ME/2000/VISTA BETA)
            MsgBox("Questo sistema operativo non è supportato.", MsgBoxStyle.Critical, "TweakPrefetch")
            Application.Exit()
        End If
        ' Status bar
        Status1.Text = "OS: " & My.Computer.Info.OSFullName
        ' Anti IllegalCrossThreadCalls
        CheckForIllegalCrossThreadCalls = False

    End Sub


#Region "MenuStrip"

    ''' <summary>
    ''' Close raises FormClosing, which removes PIT.bat.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike Load, a missing value is not offered for creation here; the group is simply cleared.
    ''' The prompt for an invalid value is kept. Prefetch is read with no OS check, and Superfetch
    ''' only on Vista or 7.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing) Is Nothing Then
            Rad_prefetch0.Checked = False
            Rad_prefetch1.Checked = False
            Rad_prefetch2.Checked = False
            Rad_prefetch3.Checked = False
        Else
            Select Case My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing)
                Case 0
                    Rad_prefetch0.Checked = True
                Case 1
                    Rad_prefetch1.Checked = True
                Case 2
                    Rad_prefetch2.Checked = True
                Case 3
                    Rad_prefetch3.Checked = True
                Case Else
                    If MsgBox("La chiave di registro ""EnablePrefetcher"" ha un valore errato. Vuoi correggerlo?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                        Dim sk0 As Microsoft.Win32.RegistryKey
                        sk0 = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                        sk0.SetValue("EnablePrefetcher", 3)
                        sk0.Close()
                        Rad_prefetch3.Checked = True
                    Else
                        Rad_prefetch0.Checked = False
                        Rad_prefetch1.Checked = False
                        Rad_prefetch2.Checked = False
                        Rad_prefetch3.Checked = False
                    End If
            End Select
        End If
        ' Or on two Integers is a bitwise Or of the two positions. It is nonzero whenever either
        ' substring occurs (for example, 0 Or 11 gives 11), so here it works as a logical Or.
        If InStr(My.Computer.Info.OSFullName, "Vista") Or InStr(My.Computer.Info.OSFullName, "Windows 7") Then

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", Nothing) Is Nothing Then
                Rad_superfetch0.Checked = False
                Rad_superfetch1.Checked = False
                Rad_superfetch2.Checked = False
                Rad_superfetch3.Checked = False
            Else
                ' As in Load, this read also rewrites SysMain's Start value, so Refresh can change
                ' the registry as well as read it.
                Select Case My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", Nothing)
                    Case 0
                        Rad_superfetch0.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 3)
                        sk1.Close()
                    Case 1
                        Rad_superfetch1.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 2)
                        sk1.Close()
                    Case 2
                        Rad_superfetch2.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 2)
                        sk1.Close()
                    Case 3
                        Rad_superfetch3.Checked = True
                        Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                        sk1.SetValue("Start", 2)
                        sk1.Close()
                    Case Else
                        If MsgBox("La chiave di registro ""EnableSuperfetch"" ha un valore errato. Vuoi correggerlo?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                            Dim sk0 As Microsoft.Win32.RegistryKey
                            sk0 = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                            sk0.SetValue("EnableSuperfetch", 3)
                            sk0.Close()
                            Dim sk2 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                            sk2.SetValue("Start", 2)
                            sk2.Close()
                            Rad_superfetch3.Checked = True
                        Else
                            Rad_superfetch0.Checked = False
                            Rad_superfetch1.Checked = False
                            Rad_superfetch2.Checked = False
                            Rad_superfetch3.Checked = False
                        End If
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' After one confirmation, writes 3 to EnablePrefetcher and, on Vista or 7, to
    ''' EnableSuperfetch, with SysMain's Start set to 2. It then checks the matching radios. The old
    ''' values are not checked before being overwritten.
    ''' </summary>
    Private Sub ResetDefaultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDefaultsToolStripMenuItem.Click
        If MsgBox("TweakPrefetch ripristinerà i valori default di Windows per Prefetch e Superfetch. Continuare?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
            ' A late-bound comparison with Nothing treats Nothing as the value's default. A stored
            ' 0 therefore compares equal and takes the Else branch, which writes the same 3
            ' through Registry.SetValue, so the result is the same either way.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing) <> Nothing Then
                Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                sk1.SetValue("EnablePrefetcher", 3)
                sk1.Close()
            Else
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "3", RegistryValueKind.DWord)
            End If
            Rad_prefetch3.Checked = True
            If InStr(My.Computer.Info.OSFullName, "Vista") Or InStr(My.Computer.Info.OSFullName, "Windows 7") Then
                If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", Nothing) <> Nothing Then
                    Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                    sk1.SetValue("EnableSuperfetch", 3)
                    sk1.Close()
                Else
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "3", RegistryValueKind.DWord)
                End If
                ' Start is set to 2 whether or not EnableSuperfetch existed before, matching the
                ' flag's new value of 3.
                Dim sk2 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
                sk2.SetValue("Start", 2)
                sk2.Close()
                Rad_superfetch3.Checked = True
            End If
            If MsgBox("Valori default ripristinati. Il sistema deve essere riavviato per applicare i cambiamenti. Vuoi riavviare adesso?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
                ' shutdown -r -t 00 asks Windows to restart with no delay. The form is closed
                ' straight after, which also removes PIT.bat through FormClosing.
                Process.Start("shutdown", "-r -t 00")
                Me.Close()
            End If
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' ShowDialog(Me) opens the about window modally with this form as its owner. It returns
        ' only once that window is closed, so the line after it runs only then.
        Dim frm1 As New frm_about
        frm1.lbl_version.Text = "v " & Application.ProductVersion
        frm1.ShowDialog(Me)
        frm1.Focus()
    End Sub

#End Region
#Region "Buttons"
    ''' <summary>
    ''' After one confirmation, empties the Prefetch folder under %windir% through
    ''' DeleteDirContents. The folder and its subfolders themselves remain.
    ''' </summary>
    Private Sub Cmd_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_reset.Click
        If MsgBox("Sei sicuro di voler eliminare i dati di prefetch di Windows?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
            ' The folder's existence is not checked first. If it is missing, GetFiles throws and
            ' the Catch below shows the message.
            Dim Dir As New DirectoryInfo(Environment.GetEnvironmentVariable("windir") & "\Prefetch")
            Try
                DeleteDirContents(Dir)
                MsgBox("Cartella Prefetch svuotata!", MsgBoxStyle.OkOnly, "TweakPrefetch")
            Catch ex As Exception
                ' A file that cannot be deleted ends the walk, and its error is shown instead.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "TweakPrefetch")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes prefetch first, then Superfetch on Vista or 7, then offers a restart. A missing value
    ''' is created, and if no radio is checked it defaults to 3 and that radio is checked. An
    ''' existing value is overwritten through a writable key, but is left alone when no radio is
    ''' checked. For example, if the user declined to fix an invalid 7 at load, the group is empty
    ''' and Apply keeps the 7.
    ''' </summary>
    Private Sub Cmd_apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_apply.Click
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", Nothing) Is Nothing Then
            If Rad_prefetch0.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "0", RegistryValueKind.DWord)
            ElseIf Rad_prefetch1.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "1", RegistryValueKind.DWord)
            ElseIf Rad_prefetch2.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "2", RegistryValueKind.DWord)
            ElseIf Rad_prefetch3.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "3", RegistryValueKind.DWord)
            Else
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "3", RegistryValueKind.DWord)
                Rad_prefetch3.Checked = True
            End If
        Else
            ' This branch writes only when a radio is checked, and sk1 is closed in every branch.
            Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
            If Rad_prefetch0.Checked = True Then
                sk1.SetValue("EnablePrefetcher", 0)
                sk1.Close()
            ElseIf Rad_prefetch1.Checked = True Then
                sk1.SetValue("EnablePrefetcher", 1)
                sk1.Close()
            ElseIf Rad_prefetch2.Checked = True Then
                sk1.SetValue("EnablePrefetcher", 2)
                sk1.Close()
            ElseIf Rad_prefetch3.Checked = True Then
                sk1.SetValue("EnablePrefetcher", 3)
                sk1.Close()
            Else
                sk1.Close()
            End If
        End If
        If InStr(My.Computer.Info.OSFullName, "Vista") Or InStr(My.Computer.Info.OSFullName, "Windows 7") Then
            ' The SysMain key is opened before the flag is looked at, and each branch below closes
            ' it. Superfetch 0 maps to Start 3, and 1 to 3 map to Start 2, the same rule Load and
            ' Refresh apply.
            Dim sk1 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SysMain", True)
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", Nothing) Is Nothing Then
                If Rad_superfetch0.Checked = True Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "0", RegistryValueKind.DWord)
                    sk1.SetValue("Start", 3)
                    sk1.Close()
                ElseIf Rad_superfetch1.Checked = True Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "1", RegistryValueKind.DWord)
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                ElseIf Rad_superfetch2.Checked = True Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "2", RegistryValueKind.DWord)
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                ElseIf Rad_superfetch3.Checked = True Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "3", RegistryValueKind.DWord)
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                Else
                    ' With no value present and no radio checked, the default 3 is created, Start
                    ' is set to 2, and radio 3 is checked so the window matches the registry.
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "3", RegistryValueKind.DWord)
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                    Rad_superfetch3.Checked = True
                End If
            Else
                ' Two keys are open here: sk2 for EnableSuperfetch and sk1 for the service. Each
                ' branch closes both, and nothing is written when no radio is checked.
                Dim sk2 As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                If Rad_superfetch0.Checked = True Then
                    sk2.SetValue("EnableSuperfetch", 0)
                    sk2.Close()
                    sk1.SetValue("Start", 3)
                    sk1.Close()
                ElseIf Rad_superfetch1.Checked = True Then
                    sk2.SetValue("EnableSuperfetch", 1)
                    sk2.Close()
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                ElseIf Rad_superfetch2.Checked = True Then
                    sk2.SetValue("EnableSuperfetch", 2)
                    sk2.Close()
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                ElseIf Rad_superfetch3.Checked = True Then
                    sk2.SetValue("EnableSuperfetch", 3)
                    sk2.Close()
                    sk1.SetValue("Start", 2)
                    sk1.Close()
                Else
                    sk2.Close()
                    sk1.Close()
                End If
            End If
        End If
        ' The restart offer appears even when nothing was written, for example when both values
        ' exist and both groups are cleared.
        If MsgBox("Il sistema deve essere riavviato per applicare i cambiamenti. Vuoi riavviare adesso?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
            Process.Start("shutdown", "-r -t 00")
            Me.Close()
        End If
    End Sub
#End Region

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ' The language choice is saved in the user settings before switching, so it is kept after
        ' the program is closed.
        My.Settings.EnglishCheck = True
        My.Settings.Save()
        ' Opens the default instance of the English form, then closes this one.
        Frm_main_EN.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes PIT.bat for the detected OS, deletes the existing Layout.ini, locks the window and
    ''' runs the batch hidden. PITComplete removes the lock when the process exits. On Vista and 7
    ''' the batch first starts the SysMain service and then runs the idle-task entry of advapi32.dll
    ''' through rundll32; on XP it runs only the second step.
    ''' </summary>
    Private Sub RebuildLayoutiniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RebuildLayoutiniToolStripMenuItem.Click
        If MsgBox("Il sistema eseguirà le operazioni che normalmente eseguirebbe quando l'utente è inattivo, in modo da ricostruire il file Layout.ini. Questo processo può durare parecchi minuti a seconda del sistema operativo in uso e della configurazione hardware. Continuare?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
            ' Vista is tested before XP and Windows 7. Each test is a substring check, so the
            ' first name that matches picks the batch contents.
            If InStr(My.Computer.Info.OSFullName, "Vista") Then
                'Vedi caso 7
                MsgBox("Rilevato sistema operativo Windows Vista. Prima di procedere è consigliabile avviare manualmente il servizio ""Ottimizzazione Avvio"" (o ""Superfetch"" per la versione inglese), se non è già avviato. Il programma tenterà comunque di avviare il servizio, ma in tal caso non si garantisce la riuscita dell'operazione.", MsgBoxStyle.Information, "TweakPrefetch")
                ' The two commands are joined with vbCrLf, so the batch runs net start first and
                ' rundll32 only after it returns.
                File.WriteAllText("PIT.bat", "net start ""SysMain""" & vbCrLf & "rundll32.exe advapi32.dll, ProcessIdleTasks")
            ElseIf InStr(My.Computer.Info.OSFullName, "XP") Then
                File.WriteAllText("PIT.bat", "rundll32.exe advapi32.dll, ProcessIdleTasks")
            ElseIf InStr(My.Computer.Info.OSFullName, "Windows 7") Then
                MsgBox("Rilevato sistema operativo Windows 7. Prima di procedere è consigliabile avviare manualmente il servizio ""Ottimizzazione Avvio"" (o ""Superfetch"" per la versione inglese), se non è già avviato. Il programma tenterà comunque di avviare il servizio, ma in tal caso non si garantisce la riuscita dell'operazione.", MsgBoxStyle.Information, "TweakPrefetch")
                File.WriteAllText("PIT.bat", "net start ""SysMain""" & vbCrLf & "rundll32.exe advapi32.dll, ProcessIdleTasks")
            Else
                MsgBox("Sistema Operativo non supportato.", MsgBoxStyle.Critical, "TweakPrefetch")
                Application.Exit()
            End If
            ' Every interactive control is disabled so that no second run or registry write can
            ' start while the batch is running. The Superfetch radios are changed only when the OS
            ' is not XP, because on XP their group stays disabled from Load.
            Cursor = Cursors.WaitCursor
            MenuStrip1.Enabled = False
            Rad_prefetch0.Enabled = False
            Rad_prefetch1.Enabled = False
            Rad_prefetch2.Enabled = False
            Rad_prefetch3.Enabled = False
            If InStr(My.Computer.Info.OSFullName, "XP") = 0 Then
                Rad_superfetch0.Enabled = False
                Rad_superfetch1.Enabled = False
                Rad_superfetch2.Enabled = False
                Rad_superfetch3.Enabled = False
            End If
            Cmd_reset.Enabled = False
            Cmd_apply.Enabled = False
            FileToolStripMenuItem.Enabled = False
            OptionsToolStripMenuItem.Enabled = False
            AboutToolStripMenuItem.Enabled = False
            ' Layout.ini is removed first, so any Layout.ini present afterwards has been written
            ' by the idle-task run.
            If File.Exists(Environment.GetEnvironmentVariable("windir") & "\Prefetch\Layout.ini") = True Then
                File.Delete(Environment.GetEnvironmentVariable("windir") & "\Prefetch\Layout.ini")
            End If

            ' EnableRaisingEvents must be True for Exited to be raised at all. Without it
            ' PITComplete would never run and the window would stay locked.
            p1.StartInfo = pi
            p1.EnableRaisingEvents = True
            ' The handler is attached for each run and detached in PITComplete, so each exit calls
            ' it once.
            AddHandler p1.Exited, AddressOf PITComplete
            p1.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            ' Exited is then raised on this window's thread.
            p1.SynchronizingObject = Me
            ' Start returns at once and this handler ends. The batch runs in the background while
            ' the disabled window keeps painting.
            p1.Start()
        End If
    End Sub
    ''' <summary>
    ''' Exited is raised on the window's thread, through p1's SynchronizingObject, so this handler
    ''' may change controls and the cursor directly.
    ''' </summary>
    Private Sub PITComplete(ByVal sender As Object, ByVal e As EventArgs)
        ' PIT.bat is deleted as soon as the batch exits. FormClosing deletes it again when the
        ' window closes, in case the window is closed while the batch runs.
        File.Delete("PIT.bat")
        ' Detaching here pairs with the AddHandler in the rebuild handler, so the next run starts
        ' with exactly one handler.
        RemoveHandler p1.Exited, AddressOf PITComplete
        Cursor = Cursors.Arrow
        MenuStrip1.Enabled = True
        Rad_prefetch0.Enabled = True
        Rad_prefetch1.Enabled = True
        Rad_prefetch2.Enabled = True
        Rad_prefetch3.Enabled = True
        ' This enable list mirrors the disable list in the rebuild handler; adding a control to
        ' one list needs the same change in the other.
        If InStr(My.Computer.Info.OSFullName, "XP") = 0 Then
            Rad_superfetch0.Enabled = True
            Rad_superfetch1.Enabled = True
            Rad_superfetch2.Enabled = True
            Rad_superfetch3.Enabled = True
        End If
        Cmd_reset.Enabled = True
        Cmd_apply.Enabled = True
        FileToolStripMenuItem.Enabled = True
        OptionsToolStripMenuItem.Enabled = True
        AboutToolStripMenuItem.Enabled = True
        ' The restart prompt comes only after every control is enabled again, so declining it
        ' leaves the window fully usable.
        If MsgBox("Operazione completata. Si consiglia di riavviare il computer. Riavviare ora?", MsgBoxStyle.YesNo, "TweakPrefetch") = vbYes Then
            Process.Start("shutdown", "-r -t 00")
            Me.Close()
        End If
    End Sub
End Class
