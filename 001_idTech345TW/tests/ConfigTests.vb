Imports idTech345TW

''' <summary>Apply, create config and delete config.</summary>
Public Class ConfigTests

    ''' <summary>
    ''' Fills only setting 6, so the config these tests check holds a single line with r_customwidth
    ''' at 1920.
    ''' </summary>
    Private Shared Sub SetSome(ByVal f As Form1)
        f.Zcvar(6).textbox.Text = "1920"
    End Sub

    ''' <summary>
    ''' The expected text is a header line, a blank line, then one seta line per setting in index
    ''' order; settings 7, 9, 12 and 13 are left untouched and produce no line.
    ''' </summary>
    <Fact>
    Sub ApplyWritesOneLinePerSettingWithAValue()
        Dim f = Tweaker.Start()
        f.Zcvar(1).combobox.SelectedIndex = 12                ' entry 13: a radio line of the list
        f.Zcvar(2).combobox.SelectedIndex = 2
        f.Zcvar(3).radio3.Checked = True
        f.Zcvar(4).checkbox1.Checked = True                   ' first tick: default 1.0
        ' The typed "1,5" appears as "1.5" in the expected output, so a decimal comma is written
        ' as a dot.
        f.Zcvar(4).textbox.Text = "1,5"
        ' Ticking without typing anything still gives "85" in the output.
        f.Zcvar(5).checkbox1.Checked = True
        f.Zcvar(6).textbox.Text = "1920"
        f.Zcvar(8).textbox.Text = "^1Player"
        f.Zcvar(10).textbox.Text = "/games/q3"
        f.Zcvar(11).textbox.Text = "ui/hud.txt"
        ' Text that matches no entry is written as typed.
        f.Zcvar(14).combobox.Text = "48"                      ' typed, in no entry
        f.Button2.PerformClick()
        ' Splitting on CrLf yields no empty last element, so the text has no trailing line break.
        Assert.Equal({"// config made by idTech345 Tweaker 1.0", "",
                      "seta r_mode ""-1""", "seta r_texturemode ""GL_NEAREST""", "seta r_picmip ""2""",
                      "seta r_gamma ""1.5""", "seta com_maxfps ""85""", "seta r_customwidth ""1920""",
                      "seta name ""^1Player""", "seta fs_basepath ""/games/q3""", "seta cg_hudFiles ""ui/hud.txt""",
                      "seta s_khz ""48"""}, f.ConfigFile.Text.Split({vbCrLf}, StringSplitOptions.None))
    End Sub

    <Fact>
    Sub ApplyWithQuotingOffWritesNoQuotationMarks()
        Dim f = Tweaker.Start()
        ' With macskakorom off, values are written without quotation marks.
        SetField(f, "macskakorom", False)
        SetSome(f)
        f.Button2.PerformClick()
        ' The leading vbCrLf makes sure the setting forms a whole line and is the last one.
        Assert.EndsWith(vbCrLf & "seta r_customwidth 1920", f.ConfigFile.Text)
    End Sub

    <Fact>
    Sub CreateConfigWithoutAutomaticPathsAsksForAFile()
        Dim f = Tweaker.Start()
        Dim cel As String = Path.Combine(Tweaker.NewFolder("manual"), "mine.cfg")
        ' With automatic paths off, Button5 asks for a target file instead of showing Form2; the
        ' first answer gives the path, then OK closes the message.
        f.EnableAutomaticPath = False
        SetSome(f)
        Tweaker.Answer("=" & cel, "OK")
        f.Button5.PerformClick()
        ' The file holds the shown text plus one newline, and lastSavedPath becomes the file's
        ' folder.
        Assert.Equal(f.ConfigFile.Text & Environment.NewLine, File.ReadAllText(cel))
        Assert.Contains("seta r_customwidth ""1920""", f.ConfigFile.Text)
        Assert.Equal(Path.GetDirectoryName(cel), f.lastSavedPath)
    End Sub

    ''' <summary>
    ''' Reads the default instance, the same Form2 that Form1 shows.
    ''' </summary>
    Private Shared Function Form2Of() As Form2
        Return Global.idTech345TW.My.MyProject.Forms.Form2
    End Function

    <Fact>
    Sub CreateConfigWritesToBothSavePaths()
        Dim f = Tweaker.Start()
        Dim mappa As String = Tweaker.NewFolder("auto")
        Dim masodik As String = Tweaker.NewFolder("auto2")
        f.ConfigSavePath1part1 = mappa
        f.ConfigSavePath2part1 = masodik
        SetSome(f)
        ' Button5 only shows Form2; nothing is written until Form2's Button2 is clicked, after
        ' which Form2 is hidden.
        f.Button5.PerformClick()
        Assert.True(Form2Of().Visible)
        Tweaker.Answer("OK", "OK")
        Form2Of().Button2.PerformClick()
        Assert.False(Form2Of().Visible)
        Assert.Contains("seta r_customwidth ""1920""", File.ReadAllText(Path.Combine(mappa, "autoexec.cfg")))
        ' The second save path gets its own autoexec.cfg.
        Assert.True(File.Exists(Path.Combine(masodik, "autoexec.cfg")))
    End Sub

    <Fact>
    Sub CreateConfigWritesIntoTheLoginFolder()
        Dim f = Tweaker.Start()
        f.LoginRequired = True
        f.ConfigSavePath1part2 = "cfg"
        ' The login name goes between the two path parts, here auto\player1\cfg; the folder is
        ' made first because a missing folder is not created, as the missing-folder test shows.
        Directory.CreateDirectory(Path.Combine(Tweaker.Dir, "auto", "player1", "cfg"))
        Dim mappa As String = Path.Combine(Tweaker.Dir, "auto")
        f.ConfigSavePath1part1 = mappa
        SetSome(f)
        f.Button5.PerformClick()
        ' These answers are given after Button5 but before Form2's Button2, whose dialog asks for
        ' the login name.
        Tweaker.Answer("=player1", "OK")
        Form2Of().Button2.PerformClick()
        Assert.True(File.Exists(Path.Combine(mappa, "player1", "cfg", "autoexec.cfg")))
        Assert.Equal("player1", f.InGameLoginName)
    End Sub

    <Fact>
    Sub CreateConfigOverAnExistingFileKeepsBackups()
        Dim f = Tweaker.Start()
        f.ConfigSavePath1part1 = Tweaker.NewFolder("auto")
        Dim mappa As String = f.ConfigSavePath1part1
        File.WriteAllText(Path.Combine(mappa, "autoexec.cfg"), "old")
        File.WriteAllText(Path.Combine(mappa, "autoexec Backup.cfg"), "older")
        SetSome(f)
        f.Button5.PerformClick()
        ' Yes keeps the old file: it goes to "autoexec Backup!.cfg" because "autoexec Backup.cfg"
        ' already exists and stays untouched.
        Tweaker.Answer("Yes", "OK")
        Form2Of().Button2.PerformClick()
        Assert.Equal("old", File.ReadAllText(Path.Combine(mappa, "autoexec Backup!.cfg")))
        Assert.Equal("older", File.ReadAllText(Path.Combine(mappa, "autoexec Backup.cfg")))
        Assert.Contains("r_customwidth", File.ReadAllText(Path.Combine(mappa, "autoexec.cfg")))
    End Sub

    ''' <summary>
    ''' Both inputs end in mine.cfg, so .cfg is added only when it is missing.
    ''' </summary>
    <Theory>
    <InlineData("mine")>
    <InlineData("mine.cfg")>
    Sub CreateConfigUnderATypedNameExecsItFromTheOldFile(ByVal typed As String)
        Dim f = Tweaker.Start()
        f.ConfigSavePath1part1 = Tweaker.NewFolder("auto")
        Dim mappa As String = f.ConfigSavePath1part1
        File.WriteAllText(Path.Combine(mappa, "autoexec.cfg"), "bind x quit")
        SetSome(f)
        f.Button5.PerformClick()
        ' No declines overwriting; the typed name gets the new config, and the old file gains a
        ' blank line and an exec line for it.
        Tweaker.Answer("No", "=" & typed, "OK")
        Form2Of().Button2.PerformClick()
        Assert.Contains("r_customwidth", File.ReadAllText(Path.Combine(mappa, "mine.cfg")))
        Assert.Equal("bind x quit" & vbCrLf & vbCrLf & "exec mine.cfg" & Environment.NewLine, File.ReadAllText(Path.Combine(mappa, "autoexec.cfg")))
    End Sub

    <Fact>
    Sub CreateConfigInAMissingFolderSaysItCouldNotSave()
        Dim f = Tweaker.Start()
        ' This folder does not exist, so saving fails and the last message reports it.
        f.ConfigSavePath1part1 = Path.Combine(Tweaker.Dir, "nincs", "ilyen")
        f.Button5.PerformClick()
        Tweaker.Answer("OK")
        Form2Of().Button2.PerformClick()
        Assert.Equal("|The config could not be saved.", Tweaker.Shown.Last())
    End Sub

    ''' <summary>
    ''' Button9 deletes the chosen file only after Yes; No leaves it in place.
    ''' </summary>
    <Fact>
    Sub DeleteConfigDeletesAfterYesOnly()
        Dim f = Tweaker.Start()
        Dim cel As String = Path.Combine(Tweaker.NewFolder("delete"), "old.cfg")
        File.WriteAllText(cel, "x")
        f.EnableAutomaticPath = False
        Tweaker.Answer("=" & cel, "No")
        f.Button9.PerformClick()
        Assert.True(File.Exists(cel))
        Tweaker.Answer("=" & cel, "Yes")
        f.Button9.PerformClick()
        Assert.False(File.Exists(cel))
    End Sub

End Class
