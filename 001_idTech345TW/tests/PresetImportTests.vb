Imports idTech345TW

''' <summary>Save and load preset, import config.</summary>
Public Class PresetImportTests

    <Fact>
    Sub PresetKeepsEverySettingAndItsNote()
        ' Each Start sets the default Form1 to Nothing and shows a new one, so the values read
        ' after the second Start can only come from the preset file.
        Dim f = Tweaker.Start()
        Dim prs As String = Path.Combine(Tweaker.NewFolder("preset"), "mine.prs")
        ' Index 9 is expected back as the text 1600x1200, and the config text as r_mode 9, so the
        ' index and not the text is what reaches r_mode.
        f.Zcvar(1).combobox.SelectedIndex = 9                 ' entry 10
        f.Zcvar(2).combobox.Text = "GL_LINEAR"                ' typed
        f.Zcvar(3).radio2.Checked = True
        f.Zcvar(4).checkbox1.Checked = True
        ' The text 1.5 comes back as slider value 15 after loading, so the slider holds ten times
        ' the shown value.
        f.Zcvar(4).textbox.Text = "1.5"
        f.Zcvar(5).checkbox1.Checked = True
        f.Zcvar(5).numUD.Value = 120
        f.Zcvar(6).textbox.Text = "1280"
        f.Zcvar(8).textbox.Text = "^2Me"
        f.Zcvar(10).textbox.Text = "/games"
        f.Zcvar(11).textbox.Text = "hud2.txt"
        f.Zcvar(14).combobox.SelectedIndex = 2
        ' Answers are used in dialog order: the first goes into the save dialog's file name box
        ' and the second into the note box that follows; each is confirmed through the dialog's
        ' AcceptButton.
        Tweaker.Answer("=" & prs, "=my note")
        f.Button7.PerformClick()
        f = Tweaker.Start()
        Tweaker.Answer("=" & prs, "OK")
        f.Button8.PerformClick()
        ' Shown stores each answered dialog as caption, bar, text, so this checks that loading
        ' showed the saved note.
        Assert.Equal("Preset note|my note", Tweaker.Shown.Last())
        Assert.Equal("1600x1200", f.Zcvar(1).combobox.Text)
        Assert.Equal("GL_LINEAR", f.Zcvar(2).combobox.Text)
        Assert.True(f.Zcvar(3).radio2.Checked)
        Assert.True(f.Zcvar(4).checkbox1.Checked)
        Assert.Equal(15, f.Zcvar(4).slider.Value)
        Assert.Equal(120D, f.Zcvar(5).numUD.Value)
        Assert.Equal({"1280", "^2Me", "/games", "hud2.txt"}, {f.Zcvar(6).textbox.Text, f.Zcvar(8).textbox.Text, f.Zcvar(10).textbox.Text, f.Zcvar(11).textbox.Text})
        Assert.Equal("High (44 kHz)", f.Zcvar(14).combobox.Text)
        ' Setting 13 was never touched before saving and must still be unchecked after loading.
        Assert.False(f.Zcvar(13).checkbox1.Checked)
        Assert.Contains("seta r_mode ""9""", f.ConfigFile.Text)
    End Sub

    <Fact>
    Sub PresetWithTwoBadSliderValuesLoadsTheOtherSettings()
        Dim f = Tweaker.Start()
        Dim prs As String = Path.Combine(Tweaker.NewFolder("preset"), "bad.prs")
        ' After the TWEAKERPRESET marker, the 1 line and an empty note line, settings 0 to 16 each
        ' take a type name and, except label, one value line. Slider 99 is setting 4 and slider
        ' abc is setting 13, so the asserts check settings 5, 14 and 16, which come after each bad
        ' value.
        File.WriteAllLines(prs, {"TWEAKERPRESET", "1", "", "label", "combo", "6", "combo2", "GL_NEAREST", "radio", "2",
                                 "slider", "99", "numericupdown", "120", "text", "1280", "label", "text", "^2Me", "text", "7",
                                 "text", "/g", "text", "h.txt", "label", "slider", "abc", "combo", "44", "radio", "1", "numericupdown", "30"})
        Tweaker.Answer("=" & prs)
        f.Button8.PerformClick()
        Assert.Equal(120D, f.Zcvar(5).numUD.Value)
        Assert.Equal("High (44 kHz)", f.Zcvar(14).combobox.Text)
        Assert.Equal(30D, f.Zcvar(16).numUD.Value)
    End Sub

    <Fact>
    Sub PresetSavedWhereNoFileCanBeWrittenSaysSo()
        Dim f = Tweaker.Start()
        ' The first answer names a file under /proc and the second types an empty note. OK closes
        ' the failure message, whose caption is expected to be empty.
        Tweaker.Answer("=/proc/mine.prs", "=", "OK")
        f.Button7.PerformClick()
        Assert.Equal("|The config could not be saved.", Tweaker.Shown.Last())
    End Sub

    ''' <summary>
    ''' The first head has no TWEAKERPRESET marker, and the second has the marker but 2 on the next
    ''' line; both must show an error and leave setting 1 empty.
    ''' </summary>
    <Theory>
    <InlineData("SOMETHING", "Error|This is not a valid file.")>
    <InlineData("TWEAKERPRESET" & vbCrLf & "2", "Error|This preset was made for another version.")>
    Sub PresetOfAnotherKindIsRefused(ByVal head As String, ByVal message As String)
        Dim f = Tweaker.Start()
        Dim prs As String = Path.Combine(Tweaker.NewFolder("preset"), "bad.prs")
        ' The head is followed by an empty line and one text entry, so only the head differs from
        ' a readable preset body.
        File.WriteAllText(prs, head & vbCrLf & vbCrLf & "text" & vbCrLf & "x" & vbCrLf)
        Tweaker.Answer("=" & prs, "OK")
        f.Button8.PerformClick()
        Assert.Equal(message, Tweaker.Shown.Last())
        Assert.Equal("", f.Zcvar(1).combobox.Text)
    End Sub

    ''' <summary>
    ''' Writes the lines as game.cfg in a new folder and answers Button11's three dialogs in order:
    ''' the clear question (Yes or No), the file dialog's name and OK on the result message. It
    ''' returns that message's caption and text.
    ''' </summary>
    Private Shared Function Import(ByVal f As Form1, ByVal answer As String, ByVal ParamArray lines() As String) As String
        Dim cfg As String = Path.Combine(Tweaker.NewFolder("import"), "game.cfg")
        File.WriteAllLines(cfg, lines)
        Tweaker.Answer(answer, "=" & cfg, "OK")
        f.Button11.PerformClick()
        Return Tweaker.Shown.Last()
    End Function

    <Fact>
    Sub ImportAfterClearFillsTheSettingsOfTheFile()
        Dim f = Tweaker.Start()
        f.Zcvar(9).textbox.Text = "9"
        ' Six of the seven lines are seta settings and the comment line is not counted. SETA
        ' R_CUSTOMWIDTH in capitals still fills setting 6, and r_picmip 0 checks the first radio
        ' of setting 3.
        Dim message = Import(f, "Yes", "// made by hand", "seta r_mode ""6""", "SETA R_CUSTOMWIDTH ""1280""", "seta r_picmip ""0""",
                             "seta r_gamma ""1.5""", "seta com_maxfps ""125""", "seta r_texturemode ""GL_NEAREST""")
        Assert.Equal("Import|Imported 6 settings.", message)
        Assert.Equal("1024x768", f.Zcvar(1).combobox.Text)
        Assert.Equal("1280", f.Zcvar(6).textbox.Text)
        Assert.True(f.Zcvar(3).radio1.Checked)
        Assert.True(f.Zcvar(4).checkbox1.Checked)
        Assert.Equal(15, f.Zcvar(4).slider.Value)
        Assert.Equal(125D, f.Zcvar(5).numUD.Value)
        Assert.Equal("Nearest", f.Zcvar(2).combobox.Text)
        ' Yes to the clear question emptied setting 9, which the file does not mention.
        Assert.Equal("", f.Zcvar(9).textbox.Text)
        Assert.Contains("seta r_gamma ""1.5""", f.ConfigFile.Text)
    End Sub

    <Fact>
    Sub ImportWithTwoBadSliderValuesReadsTheRestOfTheFile()
        Dim f = Tweaker.Start()
        ' r_gamma 99 and s_volume abc still count among the three settings, and s_khz 44 after
        ' them is still read.
        Assert.Equal("Import|Imported 3 settings.", Import(f, "No", "seta r_gamma ""99""", "seta s_volume ""abc""", "seta s_khz ""44"""))
        Assert.Equal("High (44 kHz)", f.Zcvar(14).combobox.Text)
    End Sub

    <Fact>
    Sub ImportWithoutClearOrQuotationMarksKeepsTheOtherSettings()
        Dim f = Tweaker.Start()
        ' Sets macskakorom to False on the form. With that field false and No to the clear
        ' question, the unquoted 1280 still reaches setting 6, and setting 9 keeps its 9.
        SetField(f, "macskakorom", False)
        f.Zcvar(9).textbox.Text = "9"
        Assert.Equal("Import|Imported 1 settings.", Import(f, "No", "seta r_customwidth 1280"))
        Assert.Equal("1280", f.Zcvar(6).textbox.Text)
        Assert.Equal("9", f.Zcvar(9).textbox.Text)
    End Sub

End Class
