Imports Microsoft.Win32

''' <summary>Frm_wiz, another version's wizard, and the English window that it sets and applies.</summary>
Public Class WizardTests
    Inherits Harness

    ''' <summary>
    ''' Shows the wizard with manual memory chosen, because rad_auto replaces the field with the
    ''' machine's memory (see the last test).
    ''' </summary>
    Private Function Wizard() As TweakPrefetch.Frm_wiz
        Dim wiz As TweakPrefetch.Frm_wiz = Forms.Frm_wiz
        wiz.Show()
        wiz.rad_manual.Checked = True
        Return wiz
    End Function

    ''' <summary>
    ''' Detects for the memory and drive given, and returns the Yes/No pictures (Y or N for
    ''' Prefetch applications, boot, Superfetch applications, boot), the English window's radios
    ''' and its service check box.
    ''' </summary>
    Private Function Detect(ByVal wiz As TweakPrefetch.Frm_wiz, ByVal memory As String, ByVal ssd As Boolean, Optional ByVal gaming As Boolean = False) As String
        wiz.txt_memory.Text = memory
        wiz.rad_ssd.Checked = ssd
        wiz.rad_hdd.Checked = Not ssd
        wiz.rad_gaming.Checked = gaming
        wiz.rad_business.Checked = Not gaming
        ' Presets the English window's service box to Not ssd, so each result shows whether Detect
        ' changed it.
        Forms.Frm_main_EN.chk_superfetchservice.Checked = Not ssd
        wiz.cmd_detect.PerformClick()
        ' A picture counts as Yes when its pixel at 7,7 matches the same pixel of the Yes
        ' resource.
        Dim pictures = From p In {wiz.pict_Papp, wiz.pict_Pboot, wiz.pict_Sapp, wiz.pict_Sboot}
                       Select If(CType(p.Image, Bitmap).GetPixel(7, 7) = TweakPrefetch.My.Resources.Yes.GetPixel(7, 7), "Y", "N")
        Return String.Concat(pictures) & " " & Radios(Forms.Frm_main_EN) & " " & Forms.Frm_main_EN.chk_superfetchservice.Checked
    End Function

    <Fact>
    Public Sub Detect_SetsTheRecommendationOnTheEnglishWindow()
        ' With 1536 MB on a hard disk under Windows 7, every picture is Yes, both radios are 3,
        ' and Detect clears the box, which was preset True.
        Assert.Equal("YYYY 3 3 False", Detect(Wizard(), "1536", ssd:=False))
    End Sub

    <Fact>
    Public Sub Apply_AppliesThroughTheEnglishWindow_AndClosingRefreshesIt()
        Forms.Frm_main_EN.Show()
        Dim wiz = Wizard()
        Detect(wiz, "4096", ssd:=True)
        Dim written As String = Nothing
        ' The reply records the registry while the restart question is open, then sets Prefetch to
        ' 1. The English window showing 1 after the wizard closes proves that closing refreshed
        ' it.
        Answer(Sub() wiz.cmd_apply.PerformClick(), Function() As DialogResult
                                                      written = Values()
                                                      Registry.SetValue(Prefetch, "EnablePrefetcher", 1)
                                                      Return DialogResult.No
                                                  End Function)
        Assert.Equal("0 0 4", written)
        Assert.True(wiz.IsDisposed)
        Assert.Equal("1 0", Radios(Forms.Frm_main_EN))
    End Sub

    <Fact>
    Public Sub Detect_FollowsTheSystemTheDriveTheMemoryAndTheUse()
        Windows("Microsoft Windows XP Professional", "5.1.2600")
        Dim wiz = Wizard()
        ' On XP the Superfetch pictures are No and its radios stay unchecked, while an SSD turns
        ' Prefetch off.
        Assert.Equal("YYNN 3 -1 True", Detect(wiz, "512", ssd:=False))
        Assert.Equal("NNNN 0 -1 False", Detect(wiz, "512", ssd:=True))
        wiz.Dispose()
        Windows("Microsoft Windows 7 Professional", "6.1.7601.65536")
        wiz = Wizard()
        Assert.Equal("NNNN 0 0 True", Detect(wiz, "4096", ssd:=True))
        Assert.Equal("YYNN 3 0 False", Detect(wiz, "1024", ssd:=False))
        ' For gaming use, 2048 MB gives Superfetch 2 and 2049 gives 3, so the threshold lies
        ' between them.
        Assert.Equal("YYNY 3 2 False", Detect(wiz, "2048", ssd:=False, gaming:=True))
        Assert.Equal("YYYY 3 3 False", Detect(wiz, "2049", ssd:=False, gaming:=True))
    End Sub

    <Fact>
    Public Sub Detect_WithNoMemory_OrOnAnotherSystem_WarnsAndChangesNothing()
        Dim wiz = Wizard()
        Dim result As String = Nothing
        Dim texts = Answer(Sub() result = Detect(wiz, "0", ssd:=True))
        Assert.Equal("Please insert a valid amount of system memory.", texts.Single())
        ' A warning changes nothing: the pictures keep their first Yes and no radio is checked.
        Assert.Equal("YYYY -1 -1 False", result)
        wiz.Dispose()
        Windows("Microsoft Windows 10 Pro", "10.0.19045")
        wiz = Wizard()
        texts = Answer(Sub() result = Detect(wiz, "4096", ssd:=True))
        Assert.Equal("This operating system is not supported.", texts.Single())
        Assert.Equal("YYYY -1 -1 False", result)
    End Sub

    <Fact>
    Public Sub MemoryField_KeepsAWholePositiveNumber()
        Dim wiz = Wizard()
        ' Each entry is the typed text, then what the field must hold. The sign is dropped, 2048.6
        ' rounds to 2049, letters keep the last number, and a blank empties the field.
        For Each entry In {"-512=512", "2048.6=2049", "abc=2049", " ="}
            Dim parts = entry.Split("="c)
            wiz.txt_memory.Text = parts(0)
            Assert.Equal(parts(1), wiz.txt_memory.Text)
        Next
        wiz.rad_auto.Checked = True
        ' Auto fills in the total physical memory in megabytes, rounded by CInt.
        Assert.Equal(CInt(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString(), wiz.txt_memory.Text)
    End Sub
End Class
