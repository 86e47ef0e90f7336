Imports Microsoft.Win32

''' <summary>
''' Checks Frm_main_EN's Apply and FormRefresh, starting from the registry that Harness writes for
''' each test: 3, 3 and Start 2.
''' </summary>
Public Class MainEnglishTests
    Inherits Harness

    <Fact>
    Public Sub Apply_DisablesTheService_AndRefreshReadsItBack()
        Dim form As TweakPrefetch.Frm_main_EN = Forms.Frm_main_EN
        form.Show()
        Assert.Equal("3 3", Radios(form))
        form.Rad_prefetch2.Checked = True
        form.Rad_superfetch0.Checked = True
        form.chk_superfetchservice.Checked = True
        Answer(Sub() form.cmd_apply.PerformClick(), DialogResult.Yes)
        ' WriteValue stores 2 and 0, and the checked box forces Start 4 even though Superfetch is
        ' 0.
        Assert.Equal("2 0 4", Values())
        Assert.Equal("-r -t 00", Shutdowns())
        Assert.True(form.IsDisposed)
        ' Closing disposed the old window, so the default instance is a new one. It is read back
        ' here without Show.
        form = Forms.Frm_main_EN
        form.FormRefresh()
        Assert.Equal("2 0", Radios(form))
        Assert.True(form.chk_superfetchservice.Checked)
    End Sub

    <Fact>
    Public Sub Refresh_ClearsWrongValues_AndApplyWritesMissingOnesAs3()
        Registry.SetValue(Prefetch, "EnablePrefetcher", 5)
        Registry.SetValue(SysMain, "Start", 4)
        Dim form As TweakPrefetch.Frm_main_EN = Forms.Frm_main_EN
        ' The check runs in Load, before Show can check a radio. EnablePrefetcher 5 matches no
        ' radio index, so all four Prefetch radios stay cleared.
        AddHandler form.Load, Sub() Assert.Equal("-1 3", Radios(form))
        form.Show()
        Assert.True(form.chk_superfetchservice.Checked)

        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Control")
        form.FormRefresh()
        form.chk_superfetchservice.Checked = False
        ' No radio is checked and both values are gone, so each value is written as 3. Superfetch
        ' 3 with the box clear then gives Start 2.
        Answer(Sub() form.cmd_apply.PerformClick(), DialogResult.No)
        Assert.Equal("3 3 2", Values())
        Assert.Equal("3 3", Radios(form))
    End Sub
End Class
