Imports idTech345TW

''' <summary>Clear, language, exit, about, and the controls of each setting.</summary>
Public Class WindowTests

    ''' <summary>
    ''' Returns My.Forms as Object, so Form3, Form4 and Form5 are read by late binding after a
    ''' button has shown them.
    ''' </summary>
    Private Shared Function Forms() As Object
        Return Global.idTech345TW.My.MyProject.Forms
    End Function

    <Fact>
    Sub ClearEmptiesEverySettingAfterYesOnly()
        Dim f = Tweaker.Start()
        f.Zcvar(6).textbox.Text = "1920"
        f.Zcvar(4).checkbox1.Checked = True
        f.Zcvar(3).radio1.Checked = True
        ' No must leave the text unchanged. Only the later Yes clears it, and the config text is
        ' then just its header line and a line break.
        Tweaker.Answer("No")
        f.Button6.PerformClick()
        Assert.Equal("1920", f.Zcvar(6).textbox.Text)
        Tweaker.Answer("Yes")
        f.Button6.PerformClick()
        Assert.Equal("", f.Zcvar(6).textbox.Text)
        Assert.False(f.Zcvar(4).checkbox1.Checked)
        Assert.False(f.Zcvar(3).radio1.Checked)
        Assert.Equal("// config made by idTech345 Tweaker 1.0" & vbCrLf, f.ConfigFile.Text)
    End Sub

    <Fact>
    Sub LanguageIsUsedAtTheNextStart()
        Dim f = Tweaker.Start()
        Dim masik As String = Path.Combine(Tweaker.NewFolder("language"), "magyar.tgf")
        ' The copied game.tgf gets new third and fourth lines. The third is expected in the
        ' language information message and the fourth as the group caption.
        Dim sorok = File.ReadAllLines(Path.Combine(Tweaker.Dir, "game.tgf"))
        sorok(2) = "Magyar szövegek"
        sorok(3) = "Beállítások"
        File.WriteAllLines(masik, sorok)
        ' The file dialog gets the path, and two OK answers close the messages that follow. The
        ' caption changes only at the next Start, which keeps settings.set.
        Tweaker.Answer("=" & masik, "OK", "OK")
        f.Button10.PerformClick()
        Assert.Equal("Language file information|Magyar szövegek", Tweaker.Shown.Last())
        Assert.Equal("Settings", f.GroupBox1.Text)
        f = Tweaker.Start(keepSettings:=True)
        Assert.Equal("Beállítások", f.GroupBox1.Text)
    End Sub

    <Fact>
    Sub ExitClosesEveryWindowAfterYesOnly()
        Dim f = Tweaker.Start()
        ' The About window is opened first, so Yes must close it as well before OpenForms can
        ' reach zero.
        f.Button3.PerformClick()
        Tweaker.Answer("No")
        f.Button1.PerformClick()
        Assert.True(f.Visible)
        Assert.True(File.Exists(Path.Combine(Tweaker.Dir, "settings.set")))
        Tweaker.Answer("Yes")
        f.Button1.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal(0, Application.OpenForms.Count)
    End Sub

    <Fact>
    Sub AboutShowsTheVersion()
        Dim f = Tweaker.Start()
        f.Button3.PerformClick()
        Dim about As Form5 = Forms().Form5
        Assert.True(about.Visible)
        Assert.Equal("About - idTech345 Tweaker 1.0", about.Text)
        Assert.EndsWith(" 1.0.2.4", about.Label1.Text)
    End Sub

    <Fact>
    Sub HelpButtonShowsTheDescription()
        Dim f = Tweaker.Start()
        f.Zcvar(4).descbtn.PerformClick()
        Dim help As Form3 = Forms().Form3
        Assert.True(help.Visible)
        Assert.Equal("Help: r_gamma", help.Text)
        Assert.Equal("Screen gamma; 1 leaves the picture as it is.", help.TextBox1.Text)
    End Sub

    <Fact>
    Sub DefaultButtonsGiveEveryTypeItsDefault()
        Dim f = Tweaker.Start()
        For i As Integer = 0 To f.cvarcount - 1
            ' Each setting's tab is selected before its default button is pressed, and settings
            ' without one are skipped.
            f.TabControl1.SelectedTab = f.Zcvar(i).frame.Parent
            If f.Zcvar(i).Defbtn IsNot Nothing Then f.Zcvar(i).Defbtn.PerformClick()
        Next
        Assert.Equal("640x480", f.Zcvar(1).combobox.Text)
        Assert.Equal("Trilinear", f.Zcvar(2).combobox.Text)
        Assert.True(f.Zcvar(3).radio2.Checked)
        Assert.True(f.Zcvar(4).checkbox1.Checked)
        Assert.Equal(10, f.Zcvar(4).slider.Value)
        Assert.Equal(85D, f.Zcvar(5).numUD.Value)
        Assert.Equal({"1920", "^1Player", "/usr/local/games/quake3", "ui/hud.txt"}, {f.Zcvar(6).textbox.Text, f.Zcvar(8).textbox.Text, f.Zcvar(10).textbox.Text, f.Zcvar(11).textbox.Text})
    End Sub

    <Fact>
    Sub FirstTickAppliesTheDefaultOnce()
        Dim f = Tweaker.Start()
        ' The first check puts the default 1 into the box. After the slider moves to 25 and the
        ' display is refreshed by hand, unchecking and checking again keeps 2.5, so the default is
        ' not applied a second time.
        f.Zcvar(4).checkbox1.Checked = True
        Assert.Equal("1", f.Zcvar(4).textbox.Text)
        Assert.True(f.Zcvar(4).slider.Enabled)
        f.Zcvar(4).slider.Value = 25
        CallPrivate(f, "updateSldisplay", f.Zcvar(4).slider, EventArgs.Empty)
        f.Zcvar(4).checkbox1.Checked = False
        f.Zcvar(4).checkbox1.Checked = True
        Assert.Equal("2.5", f.Zcvar(4).textbox.Text)
        ' Setting 16's numeric box gets 20 on its first check.
        f.Zcvar(16).checkbox1.Checked = True
        Assert.Equal(20D, f.Zcvar(16).numUD.Value)
    End Sub

    <Fact>
    Sub ColourCodeEditorAppendsTheCode()
        Dim f = Tweaker.Start()
        f.TabControl1.SelectedIndex = 1
        ' Button3 of the colour window must append ^1 to the text already in the box.
        f.Zcvar(8).textbox.Text = "Me"
        f.Zcvar(8).pathbtn.PerformClick()
        Dim szinek As Form4 = Forms().Form4
        Assert.True(szinek.Visible)
        Assert.Equal("Colour codes", szinek.Text)
        szinek.Button3.PerformClick()
        Assert.Equal("Me^1", f.Zcvar(8).textbox.Text)
    End Sub

    <Fact>
    Sub RadioResetButtonUnchecksAll()
        Dim f = Tweaker.Start()
        f.Zcvar(3).radio2.Checked = True
        f.Zcvar(3).removebtn.PerformClick()
        Assert.False(f.Zcvar(3).radio2.Checked)
    End Sub

    <Fact>
    Sub BrowseButtonsFillTheTextBox()
        Dim f = Tweaker.Start()
        Dim mappa As String = Tweaker.NewFolder("browse")
        Dim fajl As String = Path.Combine(mappa, "hud.txt")
        File.WriteAllText(fajl, "")
        f.TabControl1.SelectedIndex = 1
        ' SelectedPath is set first, so OK on the folder dialog returns this folder. The file
        ' dialog instead gets the path typed into its name box.
        f.FolderBrowserDialog1.SelectedPath = mappa
        Tweaker.Answer("OK")
        f.Zcvar(10).pathbtn.PerformClick()
        Assert.Equal(mappa, f.Zcvar(10).textbox.Text)
        Tweaker.Answer("=" & fajl)
        f.Zcvar(11).pathbtn.PerformClick()
        Assert.Equal(fajl, f.Zcvar(11).textbox.Text)
    End Sub

End Class
