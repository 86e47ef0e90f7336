Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Drives Frm_main_IT through its buttons and menus, starting from Harness's Windows 7 registry.
''' Each test gets a new default instance, since Harness's Dispose clears the old one.
''' </summary>
Public Class MainItalianTests
    Inherits Harness

    Const Unsupported As String = "Questo sistema operativo non è supportato."

    ''' <summary>
    ''' The radios as Load leaves them: when no radio of a group is checked, Mono's Show checks the
    ''' first one as it gives it the focus.
    ''' </summary>
    Private loaded As String

    ''' <summary>
    ''' Shows the default instance while Answer replies, in order, to the windows that Load opens.
    ''' It records in loaded the radios as Load leaves them.
    ''' </summary>
    Private Function Italian(ByVal ParamArray replies() As Object) As TweakPrefetch.Frm_main_IT
        Dim form As TweakPrefetch.Frm_main_IT = Forms.Frm_main_IT
        AddHandler form.Load, Sub() loaded = Radios(form)
        Answer(Sub() form.Show(), replies)
        Return form
    End Function

    <Fact>
    Public Sub Start_ReadsTheRegistryIntoTheWindow()
        Registry.SetValue(Prefetch, "EnablePrefetcher", 2)
        Registry.SetValue(Prefetch, "EnableSuperfetch", 1)
        Dim form = Italian()
        ' Status1 shows the name that Harness put in WINDOWS_NAME, after "OS: ".
        Assert.Equal("2 1", Radios(form))
        Assert.Equal("OS: Microsoft Windows 7 Professional", form.Status1.Text)
    End Sub

    <Fact>
    Public Sub Applica_WritesTheRadiosAndRestarts()
        Dim form = Italian()
        form.Rad_prefetch1.Checked = True
        form.Rad_superfetch0.Checked = True
        ' Answering Yes to the restart question means the shutdown report must hold its arguments
        ' and the window must close. Superfetch 0 with the service box clear is expected to give
        ' Start 3.
        Answer(Sub() form.Cmd_apply.PerformClick(), DialogResult.Yes)
        Assert.Equal("1 0 3", Values())
        Assert.Equal("-r -t 00", Shutdowns())
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Aggiorna_ShowsTheRegistryAgain()
        Dim form = Italian()
        Registry.SetValue(Prefetch, "EnablePrefetcher", 0)
        Registry.SetValue(Prefetch, "EnableSuperfetch", 2)
        ' The values change after Load, so only the refresh menu can bring 0 and 2 into the
        ' radios.
        form.RefreshToolStripMenuItem.PerformClick()
        Assert.Equal("0 2", Radios(form))
    End Sub

    <Fact>
    Public Sub RipristinaValoriDiDefault_Writes3And3AndStart2()
        Registry.SetValue(Prefetch, "EnablePrefetcher", 1)
        Registry.SetValue(Prefetch, "EnableSuperfetch", 0)
        Dim form = Italian()
        ' The test answers Yes to the first window and No to the second. The empty report, after
        ' Shutdowns' full 3 s wait, shows that no restart began.
        Answer(Sub() form.ResetDefaultsToolStripMenuItem.PerformClick(), DialogResult.Yes, DialogResult.No)
        Assert.Equal("3 3 2", Values())
        Assert.Equal("3 3", Radios(form))
        Assert.Equal("", Shutdowns())
    End Sub

    <Fact>
    Public Sub PulisciPrefetch_DeletesEveryFileAndKeepsTheFolders()
        Dim deeper As String = Path.Combine(PrefetchDir, "sub", "deeper")
        Directory.CreateDirectory(deeper)
        ' The same file name goes in the top folder and two levels down, so the clearing has to
        ' walk into subfolders.
        For Each folder In {PrefetchDir, deeper}
            File.WriteAllText(Path.Combine(folder, "A.EXE-1234.pf"), "")
        Next
        Dim form = Italian()
        ' texts(0) is the first window, answered Yes. texts(1) is the message shown after the
        ' clearing, answered OK.
        Dim texts = Answer(Sub() form.Cmd_reset.PerformClick(), DialogResult.Yes, DialogResult.OK)
        Assert.Equal("Cartella Prefetch svuotata!", texts(1))
        Assert.Empty(Directory.GetFiles(PrefetchDir, "*", SearchOption.AllDirectories))
        Assert.True(Directory.Exists(deeper))

        ' A file that may not be deleted (immutable, as root runs the tests) stops the walk with a
        ' message, and the window stays.
        Dim locked As String = Path.Combine(deeper, "B.EXE-5678.pf")
        File.WriteAllText(locked, "")
        ' +i makes the file immutable. The Finally clears the flag again even if the click throws,
        ' so the file can still be removed later.
        Process.Start("chattr", "+i " & locked).WaitForExit()
        Try
            texts = Answer(Sub() form.Cmd_reset.PerformClick(), DialogResult.Yes, DialogResult.OK)
        Finally
            Process.Start("chattr", "-i " & locked).WaitForExit()
        End Try
        ' The second message names the file that stopped the walk.
        Assert.Contains("B.EXE-5678.pf", texts(1))
        Assert.True(File.Exists(locked) AndAlso form.Visible)
    End Sub

    ''' <summary>
    ''' Rebuilds Layout.ini with PIT.bat made beforehand as an executable link, so that Mono starts
    ''' it and the batch's text outlives PIT.bat's removal. Returns the batch's text.
    ''' </summary>
    Private Function Rebuild(ByVal form As TweakPrefetch.Frm_main_IT, ByVal ParamArray replies() As Object) As String
        ' Removes what an earlier run left, makes an empty executable batch and links PIT.bat to
        ' it. Writes to PIT.bat land in batch, and deleting PIT.bat deletes only the link.
        Process.Start("sh", "-c ""rm -f PIT.bat batch && touch batch && chmod +x batch && ln -s batch PIT.bat""").WaitForExit()
        Directory.CreateDirectory(PrefetchDir)
        ' An empty Layout.ini is made so that its deletion can be checked below.
        File.WriteAllText(Path.Combine(PrefetchDir, "Layout.ini"), "")
        Dim disabled As Boolean
        Dim elsewhere As Boolean
        AddHandler form.AboutToolStripMenuItem.EnabledChanged,
            Sub()
                ' This is true only when About, Applica, the first Prefetch radio and the menu
                ' strip were all disabled at one change. The Or keeps it true once set.
                disabled = disabled Or Not (form.AboutToolStripMenuItem.Enabled Or form.Cmd_apply.Enabled Or form.Rad_prefetch0.Enabled Or form.MenuStrip1.Enabled)
                ' Records whether any of these changes came from a thread other than the window's
                ' own.
                elsewhere = elsewhere Or form.InvokeRequired
            End Sub
        Answer(Sub() form.RebuildLayoutiniToolStripMenuItem.PerformClick(), replies)
        Assert.True(disabled)
        Assert.False(File.Exists(Path.Combine(PrefetchDir, "Layout.ini")))
        ' The completion question comes later, so AnswerUntil pumps messages for up to 10 s until
        ' one window appears, then declines the restart. Single demands exactly one window.
        Assert.Equal("Operazione completata. Si consiglia di riavviare il computer. Riavviare ora?", AnswerUntil(1, DialogResult.No).Single())
        Assert.False(File.Exists("PIT.bat"))
        ' Every control that was disabled must be enabled again once the batch has run.
        Assert.True(form.Cmd_apply.Enabled AndAlso form.AboutToolStripMenuItem.Enabled AndAlso form.MenuStrip1.Enabled)
        Assert.False(elsewhere, "the window was changed from another thread")
        Return File.ReadAllText("batch")
    End Function

    <Fact>
    Public Sub RicostruisciLayoutIni_RunsTheBatchWithTheWindowDisabled()
        Dim form = Italian()
        ' On Windows 7 the batch starts SysMain first, then runs the idle tasks, and the
        ' Superfetch radios come back enabled too.
        Assert.Equal("net start ""SysMain""" & vbCrLf & "rundll32.exe advapi32.dll, ProcessIdleTasks", Rebuild(form, DialogResult.Yes, DialogResult.OK))
        Assert.True(form.Rad_superfetch0.Enabled)
    End Sub

    <Fact>
    Public Sub About_ShowsTheVersion()
        Dim form = Italian()
        ' The about window is not a message box, so Answer closes it and records its controls'
        ' texts, joined by spaces.
        Dim texts = Answer(Sub() form.AboutToolStripMenuItem.PerformClick())
        ' The shown version must be the assembly's informational version, after "v ".
        Dim version = Reflection.CustomAttributeExtensions.GetCustomAttribute(Of Reflection.AssemblyInformationalVersionAttribute)(GetType(TweakPrefetch.Frm_main_IT).Assembly)
        Assert.Contains("v " & version.InformationalVersion, texts.Single())
    End Sub

    <Fact>
    Public Sub Language_SwitchesTheWindowAndTheStart()
        Dim form = Italian()
        ' The switch closes the Italian window, shows the English one and saves EnglishCheck as
        ' True. Reload rereads the saved settings, which proves the save, and the start then makes
        ' the English window.
        form.EnglishToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.True(Forms.Frm_main_EN.Visible)
        TweakPrefetch.My.MySettings.Default.Reload()
        Assert.True(TweakPrefetch.My.MySettings.Default.EnglishCheck)
        Assert.IsType(Of TweakPrefetch.Frm_main_EN)(StartWindow())

        Dim english = Forms.Frm_main_EN
        ' The way back, through Frm_main_EN's menu, undoes each of these steps.
        english.ItalianToolStripMenuItem.PerformClick()
        Assert.True(english.IsDisposed)
        Assert.True(Forms.Frm_main_IT.Visible)
        TweakPrefetch.My.MySettings.Default.Reload()
        Assert.False(TweakPrefetch.My.MySettings.Default.EnglishCheck)
        Assert.IsType(Of TweakPrefetch.Frm_main_IT)(StartWindow())
    End Sub

    ''' <summary>The main window that the program's start makes.</summary>
    Private Shared Function StartWindow() As Form
        ' A new application object has its protected OnCreateMainForm called through reflection.
        ' That call sets the protected MainForm, which is read back the same way.
        Dim start As New TweakPrefetch.My.MyApplication
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        start.GetType().GetMethod("OnCreateMainForm", flags).Invoke(start, Nothing)
        Return start.GetType().GetProperty("MainForm", flags).GetValue(start)
    End Function

    <Fact>
    Public Sub Esci_ClosesTheWindow()
        Dim form = Italian()
        ' Exit must close and dispose the window.
        form.ExitToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Load_OnXP_HasNoSuperfetch_AndApplyAndRebuildLeaveItOut()
        ' On XP the Superfetch group is disabled, and its radios stay unchecked even though the
        ' registry holds 3.
        Windows("Microsoft Windows XP Professional", "5.1.2600")
        Registry.SetValue(Prefetch, "EnablePrefetcher", 1)
        Dim form = Italian()
        Assert.False(form.Grp_Superfetch.Enabled)
        Assert.Equal("1 -1", Radios(form))
        form.Rad_prefetch2.Checked = True
        form.Rad_superfetch0.Checked = True
        ' Rad_superfetch0 is checked, yet only Prefetch 2 is written: Superfetch stays 3 and Start
        ' stays 2.
        Answer(Sub() form.Cmd_apply.PerformClick(), DialogResult.No)
        Assert.Equal("2 3 2", Values())
        ' On XP the batch has no service start, only the idle tasks line.
        Assert.Equal("rundll32.exe advapi32.dll, ProcessIdleTasks", Rebuild(form, DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub Load_MissingValues_AreCreatedOnYes_AndLeftEmptyOnNo()
        ' Deleting Control removes both PrefetchParameters values, while SysMain's Start stays 2.
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Control")
        ' Answering Yes to both questions creates 3, 3 and Start 2 and checks both radios at index
        ' 3.
        Dim form = Italian(DialogResult.Yes, DialogResult.Yes)
        Assert.Equal("3 3 2", Values())
        Assert.Equal("3 3", Radios(form))
        form.Dispose()

        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Control")
        form = Italian(DialogResult.No, DialogResult.No)
        ' Answering No to both leaves the values missing. Joining Nothing, Nothing and 2 with
        ' spaces gives two spaces followed by 2.
        Assert.Equal("  2", Values())
        Assert.Equal("-1 -1", loaded)
        ' Applica then writes 3 and checks the 3 radios.
        form.Rad_prefetch0.Checked = False
        Dim applied As String = Nothing
        ' The reply function reads the radios while the restart question is open, after Apply has
        ' written 3 and checked both index-3 radios. Rad_prefetch0, which Show had checked, was
        ' cleared above so that no radio started checked.
        Answer(Sub() form.Cmd_apply.PerformClick(), Function() As DialogResult
                                                       applied = Radios(form)
                                                       Return DialogResult.No
                                                   End Function)
        Assert.Equal("3 3 2", Values())
        Assert.Equal("3 3", applied)
    End Sub

    <Fact>
    Public Sub Load_WrongValues_AreCorrectedOnYes_AndLeftEmptyOnNo()
        Registry.SetValue(Prefetch, "EnablePrefetcher", 7)
        Registry.SetValue(Prefetch, "EnableSuperfetch", 9)
        Registry.SetValue(SysMain, "Start", 4)
        ' Answering Yes turns the out-of-range 7 and 9 into 3 and 3, and turns Start 4 into 2.
        Dim form = Italian(DialogResult.Yes, DialogResult.Yes)
        Assert.Equal("3 3 2", Values())
        Assert.Equal("3 3", Radios(form))
        form.Dispose()

        Registry.SetValue(Prefetch, "EnablePrefetcher", 7)
        Registry.SetValue(Prefetch, "EnableSuperfetch", 9)
        ' Answering No keeps the wrong values. Start reads 2 because the first half wrote it and
        ' only the two values were set again.
        form = Italian(DialogResult.No, DialogResult.No)
        Assert.Equal("7 9 2", Values())
        Assert.Equal("-1 -1", loaded)
    End Sub

    <Fact>
    Public Sub Aggiorna_MissingValues_EmptyTheRadiosWithoutAsking()
        Dim form = Italian()
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Control")
        ' Missing values at refresh open no window and leave every radio cleared.
        Assert.Empty(Answer(Sub() form.RefreshToolStripMenuItem.PerformClick()))
        Assert.Equal("-1 -1", Radios(form))
    End Sub

    <Fact>
    Public Sub Load_OnAnUnsupportedSystem_SaysSoAndExits()
        Windows("Microsoft Windows 2000 Professional", "5.0.2195")
        Dim form As TweakPrefetch.Frm_main_IT = Forms.Frm_main_IT
        ' The unsupported message is the only window, and the main window is not left visible.
        Assert.Equal(Unsupported, Answer(Sub() form.Show()).Single())
        Assert.False(form.Visible)
        ' Application.Exit posted a quit message, which would end the next message loop.
        Application.DoEvents()
    End Sub
End Class
