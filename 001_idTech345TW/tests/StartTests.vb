''' <summary>
''' Checks the form right after Tweaker.Start: its captions, the two tab pages, seventeen settings
''' with one frame each spread over the pages, the first setting's thirteen entries and the config
''' header. A second test expects a game file without the marker to leave the caption and the
''' setting count unchanged and to show an error.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartShowsCaptionsAndOneFramePerSetting()
        Dim f = Tweaker.Start()
        Assert.Equal("idTech345 Tweaker", f.Text)
        Assert.Equal("Settings", f.GroupBox1.Text)
        Assert.Equal("Create config", f.Button5.Text)
        Assert.Equal("Page 1", f.TabPage1.Text)
        Assert.True(f.TabControl1.TabPages.Count >= 2)
        Assert.Equal("Page 2", f.TabControl1.TabPages(1).Text)
        Assert.Equal(17, f.cvarcount)
        Dim frames As Integer = 0
        For Each p As TabPage In f.TabControl1.TabPages
            frames += p.Controls.Count
        Next
        Assert.Equal(17, frames)
        Assert.Equal("Screen resolution", f.Zcvar(1).Lbl.Text)
        Assert.Equal(13, f.Zcvar(1).combobox.Items.Count)
        Assert.Equal("Custom size", f.Zcvar(1).combobox.Items(12))
        Assert.StartsWith("// config made by idTech345 Tweaker 1.0", f.ConfigFile.Text)
    End Sub

    <Fact>
    Sub GameFileWithoutMarkerChangesNoCaption()
        Dim f = Tweaker.Start()
        Dim bad As String = Path.Combine(Tweaker.Dir, "bad.tgf")
        File.WriteAllText(bad, "nem" & vbCrLf & "x" & vbCrLf & "note" & vbCrLf & "Other caption" & vbCrLf)
        Tweaker.Answer("OK")
        ' CallPrivate invokes Loadgamefile by reflection with the False argument, and the queued
        ' OK closes the error message that the last assert reads back.
        CallPrivate(f, "Loadgamefile", bad, False)
        Assert.Equal("Settings", f.GroupBox1.Text)
        Assert.Equal(17, f.cvarcount)
        Assert.Contains("This is not a valid file.", Tweaker.Shown.Last())
    End Sub

End Class
