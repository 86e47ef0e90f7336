Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts from Windows 7 as the start script has it: a stand-in registry (the process's
''' MONO_REGISTRY_PATH, set before its first registry use), a stand-in Windows folder, the shutdown
''' stand-in first on PATH, and EnglishCheck False.
''' </summary>
Public MustInherit Class Harness
    Implements IDisposable

    Protected Const Prefetch As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters"
    Protected Const SysMain As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\SysMain"
    Protected Shared ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "TweakPrefetch.Tests." & Process.GetCurrentProcess().Id)
    Protected Shared ReadOnly ShutdownLog As String = Path.Combine(Work, "shutdown.log")
    Protected Shared ReadOnly PrefetchDir As String = Path.Combine(Work, "Windows", "Prefetch")

    Shared Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(root, "stubs"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Directory.CreateDirectory(Work)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Work, "registry"))
        Environment.SetEnvironmentVariable("windir", Path.Combine(Work, "Windows"))
        Environment.SetEnvironmentVariable("SHUTDOWN_LOG", ShutdownLog)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(root, "stubs") & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.CurrentDirectory = Work
    End Sub

    Friend ReadOnly Forms As TweakPrefetch.My.MyProject.MyForms = TweakPrefetch.My.MyProject.Forms

    Protected Sub New()
        Windows("Microsoft Windows 7 Professional", "6.1.7601.65536")
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM", False)
        Registry.SetValue(Prefetch, "EnablePrefetcher", 3)
        Registry.SetValue(Prefetch, "EnableSuperfetch", 3)
        Registry.SetValue(SysMain, "Start", 2)
        File.Delete(ShutdownLog)
        TweakPrefetch.My.MySettings.Default.EnglishCheck = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Forms.Frm_main_IT = Nothing
        Forms.Frm_main_EN = Nothing
        Forms.Frm_wiz = Nothing
    End Sub

    Protected Shared Sub Windows(ByVal name As String, ByVal version As String)
        Environment.SetEnvironmentVariable("WINDOWS_NAME", name)
        Environment.SetEnvironmentVariable("WINDOWS_VERSION", version)
    End Sub

    Protected Shared Function Value(ByVal name As String) As Object
        Return Registry.GetValue(If(name = "Start", SysMain, Prefetch), name, Nothing)
    End Function

    ''' <summary>EnablePrefetcher, EnableSuperfetch and SysMain's Start, as one line.</summary>
    Protected Shared Function Values() As String
        Return String.Join(" ", Value("EnablePrefetcher"), Value("EnableSuperfetch"), Value("Start"))
    End Function

    ''' <summary>The index of the checked Prefetch radio and of the checked Superfetch radio (-1: none).</summary>
    Protected Shared Function Radios(ByVal form As Form) As String
        Return String.Join(" ", From group In {"Rad_prefetch", "Rad_superfetch"}
                                Select Enumerable.Range(0, 4).Where(Function(i) CType(form.Controls.Find(group & i, True)(0), RadioButton).Checked).DefaultIfEmpty(-1).First())
    End Function

    ''' <summary>The shutdown stand-in's report, once it is there (3 s at most).</summary>
    Protected Shared Function Shutdowns() As String
        Dim deadline As Date = Now.AddSeconds(3)
        Do Until File.Exists(ShutdownLog) OrElse Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        Return If(File.Exists(ShutdownLog), File.ReadAllText(ShutdownLog).Trim(), "")
    End Function

    ''' <summary>
    ''' Runs the action while answering each modal window that it opens, in turn, with the next
    ''' reply (a message box's button; any other dialog is closed). Returns the messages' texts.
    ''' </summary>
    Protected Shared Function Answer(ByVal action As Action, ByVal ParamArray replies() As Object) As List(Of String)
        Return Answering(Sub(texts) action(), replies)
    End Function

    ''' <summary>Answers, as Answer does, until there have been so many windows (10 s at most).</summary>
    Protected Shared Function AnswerUntil(ByVal count As Integer, ByVal ParamArray replies() As Object) As List(Of String)
        Dim deadline As Date = Now.AddSeconds(10)
        Return Answering(Sub(texts)
                             Do Until texts.Count >= count OrElse Now > deadline
                                 Application.DoEvents()
                                 Threading.Thread.Sleep(20)
                             Loop
                         End Sub, replies)
    End Function

    ''' <summary>Runs the action, given the texts so far, while a timer answers the windows.</summary>
    Private Shared Function Answering(ByVal action As Action(Of List(Of String)), ByVal replies() As Object) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() AnswerOpen(texts, replies)
            timer.Start()
            action(texts)
        End Using
        Return texts
    End Function

    ''' <summary>A reply is a DialogResult, or a function that does something first and gives one.</summary>
    Private Shared Sub AnswerOpen(ByVal texts As List(Of String), ByVal replies() As Object)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text Is Nothing Then
                texts.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                f.Close()
            Else
                texts.Add(text.GetValue(f))
                Dim reply As Object = If(texts.Count <= replies.Length, replies(texts.Count - 1), DialogResult.OK)
                If TypeOf reply Is [Delegate] Then reply = CType(reply, [Delegate]).DynamicInvoke()
                f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = reply.ToString()).PerformClick()
            End If
        Next
    End Sub
End Class
