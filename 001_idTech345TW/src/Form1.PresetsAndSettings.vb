Imports System.IO       ' For Streamwriter/reader

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Private storedLanguageFile As String
    'FILES
    Private tempCvarname As String
    Private tempDescription As String


    Private temp2 As String
    'PRESET
    '-------------

    Public lastSavedPath As String

    Private Sub Preset_load(ByVal path As String)
        oRead = File.OpenText(path)
        ' An empty file gives Nothing here, which fails this check and shows the error.
        If oRead.ReadLine() = "TWEAKERPRESET" Then 'Is it our file?
            If oRead.ReadLine = presetVersion Then 'OK, preset version ok
                presetNote = oRead.ReadLine  'Note
                If presetNote <> "" Then 'any note?
                    ' The note line is read even when notes are off, so the following lines stay
                    ' in step.
                    If EnablePresetNotes = True Then
                        MessageBox.Show(presetNote, Str(37), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                ' After the header, version and note lines, each cvar takes a type line plus a
                ' value line, in Zcvar order. A type this loop doesn't know uses up only its own
                ' line, so the next value line is read as a type.
                For i = 0 To cvarcount - 1
                    ' A value that fails to convert jumps to Wrongvalue, leaving the rest of that
                    ' entry undone and going on with the next i.
                    On Error GoTo Wrongvalue
                    temp1 = ""
                    temp2 = ""
                    temp1 = oRead.ReadLine 'Loading only type

                    If temp1 = "text" Then
                        Zcvar(i).textbox.Text = oRead.ReadLine
                    End If
                    If temp1 = "pathfind" Then
                        Zcvar(i).textbox.Text = oRead.ReadLine
                    End If
                    If temp1 = "filefind" Then
                        Zcvar(i).textbox.Text = oRead.ReadLine
                    End If
                    If temp1 = "colorname" Then
                        Zcvar(i).textbox.Text = oRead.ReadLine
                    End If
                    If temp1 = "radio" Then
                        temp2 = oRead.ReadLine
                        'radio values in cvars are 1,2,3,4 but in preset they are splited. We need same vars
                        If temp2 = "1" Then Zcvar(i).radio1.Checked = True
                        If temp2 = "2" Then Zcvar(i).radio2.Checked = True
                        If temp2 = "3" Then Zcvar(i).radio3.Checked = True
                        If temp2 = "4" Then Zcvar(i).radio4.Checked = True
                        If temp2 = "5" Then Zcvar(i).radio5.Checked = True
                        If temp2 = "6" Then Zcvar(i).radio6.Checked = True
                    End If
                    If temp1 = "combo" Then
                        combotemp = oRead.ReadLine
                        ' Later matches overwrite earlier ones, so a value that equals both a
                        ' combo value and a radio value ends up showing the radio label.
                        Zcvar(i).combobox.Text = combotemp  'If the cvar is not yet available will set only the webcvar in combobox
                        'Firstly will set the cvar, after this will overwrite there with webcvar if available
                        If combotemp = Zcvar(i).combo_value1 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label1
                        If combotemp = Zcvar(i).combo_value2 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label2
                        If combotemp = Zcvar(i).combo_value3 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label3
                        If combotemp = Zcvar(i).combo_value4 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label4
                        If combotemp = Zcvar(i).combo_value5 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label5
                        If combotemp = Zcvar(i).combo_value6 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label6
                        If combotemp = Zcvar(i).combo_value7 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label7
                        If combotemp = Zcvar(i).combo_value8 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label8
                        If combotemp = Zcvar(i).combo_value9 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label9
                        If combotemp = Zcvar(i).combo_value10 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label10
                        If combotemp = Zcvar(i).combo_value11 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label11
                        'it wont load it if you delete radio values from cfg
                        If combotemp = Zcvar(i).radio_value1 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label1
                        If combotemp = Zcvar(i).radio_value2 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label2
                        If combotemp = Zcvar(i).radio_value3 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label3
                        If combotemp = Zcvar(i).radio_value4 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label4
                        If combotemp = Zcvar(i).radio_value5 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label5

                    End If


                    If temp1 = "combo2" Then
                        combotemp = oRead.ReadLine
                        Zcvar(i).combobox.Text = combotemp  'If the cvar is not yet available will set only the webcvar in combobox
                        'Firstly will set the cvar, after this will overwrite there with webcvar if available
                        If combotemp = Zcvar(i).combo_value1 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label1
                        If combotemp = Zcvar(i).combo_value2 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label2
                        If combotemp = Zcvar(i).combo_value3 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label3
                        If combotemp = Zcvar(i).combo_value4 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label4
                        If combotemp = Zcvar(i).combo_value5 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label5
                        If combotemp = Zcvar(i).combo_value6 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label6
                        If combotemp = Zcvar(i).combo_value7 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label7
                        If combotemp = Zcvar(i).combo_value8 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label8
                        If combotemp = Zcvar(i).combo_value9 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label9
                        If combotemp = Zcvar(i).combo_value10 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label10
                        If combotemp = Zcvar(i).combo_value11 Then Zcvar(i).combobox.Text = Zcvar(i).combo_label11
                        'it wont load it if you delete radio values from cfg
                        If combotemp = Zcvar(i).radio_value1 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label1
                        If combotemp = Zcvar(i).radio_value2 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label2
                        If combotemp = Zcvar(i).radio_value3 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label3
                        If combotemp = Zcvar(i).radio_value4 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label4
                        If combotemp = Zcvar(i).radio_value5 Then Zcvar(i).combobox.Text = Zcvar(i).radio_label5
                        'combo2 is handled as combo because of compatibility 25.04.2014
                    End If

                    'The numericupdown and slider controls will be checked automatically:
                    If temp1 = "slider" Then
                        Zcvar(i).textbox.Text = oRead.ReadLine
                        ' "****NOVALUE**" marks an entry saved as unchecked; it clears the box and
                        ' disables the slider.
                        If Zcvar(i).textbox.Text <> "****NOVALUE**" Then 'if there is no novalue string
                            On Error GoTo Wrongvalue
                            Zcvar(i).slider.Enabled = True
                            ' Marks the value as given, so the tick below does not put the
                            ' default in its place (DisableEnableSL).
                            Zcvar(i).tag = "1"
                            Zcvar(i).checkbox1.Checked = True
                            Zcvar(i).textbox.ReadOnly = False
                            ' The slider holds the textbox value divided by slider_szorzo; with
                            ' text "150" and slider_szorzo 10, the slider is set to 15.
                            Zcvar(i).slider.Value = Zcvar(i).textbox.Text / (Zcvar(i).slider_szorzo)
                        Else
                            Zcvar(i).textbox.Text = ""
                            Zcvar(i).checkbox1.Checked = False
                            Zcvar(i).slider.Enabled = False
                        End If

                    End If
                    If temp1 = "numericupdown" Then
                        combotemp = oRead.ReadLine
                        If combotemp <> "****NOVALUE**" Then 'if there is no novalue string
                            Zcvar(i).checkbox1.Checked = True
                            Zcvar(i).numUD.Enabled = True
                            Zcvar(i).numUD.Value = combotemp 'mod 09.07.2012
                        Else
                            Zcvar(i).checkbox1.Checked = False
                            Zcvar(i).numUD.Enabled = False
                        End If
                        combotemp = ""
                    End If
Wrongvalue:
                    ' Ends a failed entry's error, so the next entry's failure is caught as well.
                    On Error GoTo -1
                Next 'Next i

            Else
                MessageBox.Show(Str(16), Str(5), MessageBoxButtons.OK, MessageBoxIcon.Error) ' Version is not OK
            End If
        Else
            MessageBox.Show(Str(7), Str(5), MessageBoxButtons.OK, MessageBoxIcon.Error) 'File is not OK
        End If
        oRead.Close()
    End Sub

    Private Sub addlineSavebox(ByVal line As String) 'for preset save
        ' Each call adds a line break before the new line, so an empty box starts with a blank
        ' line.
        saveBox.Text += vbCrLf + line
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        'savepreset:
        Preset_save()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath + "\" + defaultProfilePathAndName
        OpenFileDialog1.Filter = Str(17) + " (*.prs)|*.prs|" + Str(18) + "|*.*"
        OpenFileDialog1.FileName = "" 'Clear when we open because sometimes shows as default filename in dialogbox
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Preset_load(OpenFileDialog1.FileName)  ' LOAD PRESET
            ' This runs whether or not Preset_load accepted the header and version.
            applyConfig()
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        OpenFileDialog1.FileName = DefaultFilename + kiterjesztes

        ' The colon joins both statements into the Else branch, so lastSavedPath replaces the
        ' start folder only when the automatic path is off.
        If EnableAutomaticPath Then OpenFileDialog1.InitialDirectory = ConfigSavePath1part1 Else OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath : If lastSavedPath <> "" Then OpenFileDialog1.InitialDirectory = lastSavedPath
        OpenFileDialog1.Filter = Str(20) + " (*" + kiterjesztes + ")|*" + kiterjesztes
        OpenFileDialog1.Title = Str(19)
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            msgAnswer = MessageBox.Show(Str(21) + OpenFileDialog1.FileName + "?", Str(22), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' No is the default button, so pressing Enter does not delete.
            If msgAnswer = DialogResult.Yes Then
                Kill(OpenFileDialog1.FileName)
            End If
        End If
    End Sub

    Private Sub saveSettings() 'exit
        ' loadSettings reads this file back in the same order: the save path first, then the
        ' language file.
        oWrite = File.CreateText(My.Application.Info.DirectoryPath + "\settings.set")
        oWrite.WriteLine(lastSavedPath)
        oWrite.WriteLine(CurrentLanguageFile)
        oWrite.Close()
    End Sub

    Private Sub loadSettings() 'start
        ' If the settings file is missing or unreadable, execution continues to the default
        ' language fallback below.
        On Error Resume Next
        oRead = File.OpenText(My.Application.Info.DirectoryPath + "\settings.set")
        lastSavedPath = oRead.ReadLine()
        storedLanguageFile = oRead.ReadLine
        oRead.Close()
        ' A stored language file is used only if it still exists; otherwise the current value
        ' stays.
        If My.Computer.FileSystem.FileExists(storedLanguageFile) Then CurrentLanguageFile = storedLanguageFile
        If CurrentLanguageFile = "" Then CurrentLanguageFile = gamefilepath
        If CurrentLanguageFile = " " Then CurrentLanguageFile = gamefilepath
        ' For a String, comparing with Nothing also matches "", so this repeats the empty-string
        ' fallback.
        If CurrentLanguageFile = Nothing Then CurrentLanguageFile = gamefilepath
    End Sub


    Private Sub descb(ByVal sender As Object, ByVal e As System.EventArgs)
        Form3.Close() 'Restart second window with changed text and location

        ' The loop does not stop at the first "%", so the last one splits the tag. "abc%def" gives
        ' description "abc" and cvar name "def". Without a "%", both keep their previous values.
        For f = 1 To Len(sender.tag) 'must find the % character, the splitter between cvar and descr
            If Mid(sender.tag, f, 1) = "%" Then
                tempDescription = Mid(sender.tag, 1, f - 1)
                tempCvarname = Mid(sender.tag, f + 1)
            End If
        Next f
        Form3.Text = Str(30) + tempCvarname
        Form3.refresh1(tempCvarname, tempDescription)  'send cvar and descr to help window
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter
    End Sub
End Class
