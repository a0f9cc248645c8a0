' Loads a definition file into this form's captions, the Str message table and a series of cvar
' definitions, and saves the current control states as a preset file or writes the generated
' config text to disk. Loadgamefile reads the file strictly by line position: a check line, an
' author note, captions for this form and Form2 to Form6, Str(0) to Str(38), then repeating
' 44-line blocks that are each handed to CreateCvar. clearAll and Preset_save then walk Zcvar from
' 0 to cvarcount - 1 and act on each entry according to its a_ShowType. The button handlers
' confirm actions with the loaded Str texts before they call clearAll, applyConfig, saveSettings
' or Form2.
Imports System
Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only "," and "." cause Loadgamefile to rewrite fields 42 and 44 of a cvar block; any other
    ''' value leaves those fields exactly as read.
    ''' </summary>
    Dim decimalSeparator As String
    Dim colorWindowTitle(0) As String
    ''' <summary>
    ''' Holds the value Preset_save writes for a combo entry. It starts as the shown text and is
    ''' replaced when that text matches a label.
    ''' </summary>
    Dim combotemp As String

    Public Zcvar() As Cvar
    ''' <summary>
    ''' Radio selection written by Preset_save, as text from "0" (nothing checked) to "5".
    ''' </summary>
    Dim temp1 As String

    ''' <summary>
    ''' Third line of the loaded file. It is only shown when it is non-empty and the caller asks for
    ''' it.
    ''' </summary>
    Dim authorNote As String
    Dim presetNote As String
    Dim oWrite As IO.StreamWriter
    ''' <summary>
    ''' Indexes 1 to 44 hold one cvar block in file order, so index N is the block's Nth line; index
    ''' 0 is never used.
    ''' </summary>
    Dim blockLines(44) As String
    ''' <summary>
    ''' Receives the DialogResult of the Yes/No confirmations and is compared against
    ''' DialogResult.Yes.
    ''' </summary>
    Dim msgAnswer As String

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents saveBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button


    Private Sub TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.Click


    End Sub

    ''' <summary>
    ''' Reads the file top to bottom with no way to skip or search, so the meaning of every line
    ''' depends only on its position. Captions come first, then the message table, then as many
    ''' 44-line cvar blocks as remain before end of stream.
    ''' </summary>
    Private Sub Loadgamefile(ByVal filePath As String, ByVal showAuthor As Boolean)

        oRead = File.OpenText(filePath)

        ' The first line must be exactly "ellenorzes"; otherwise no further lines are read and the
        ' Else branch reports the file as invalid.
        If oRead.ReadLine = "ellenorzes" Then

            ' The second line is read only to move past it; its content is discarded.
            oRead.ReadLine()
            authorNote = oRead.ReadLine
            If authorNote <> "" Then
                If showAuthor Then
                    MessageBox.Show(authorNote)
                End If
            End If
            ' From here on each ReadLine feeds a fixed control. Adding or removing one line in the
            ' file shifts every later caption, every Str entry and the alignment of all cvar
            ' blocks.
            GroupBox1.Text = oRead.ReadLine
            GroupBox2.Text = oRead.ReadLine
            Button2.Text = oRead.ReadLine

            GroupBox3.Text = oRead.ReadLine
            Button11.Text = oRead.ReadLine
            Button8.Text = oRead.ReadLine
            Button7.Text = oRead.ReadLine
            Button6.Text = oRead.ReadLine
            Button1.Text = oRead.ReadLine

            Button3.Text = oRead.ReadLine
            Button4.Text = oRead.ReadLine
            Button10.Text = oRead.ReadLine
            Button9.Text = oRead.ReadLine
            Button5.Text = oRead.ReadLine

            Form2.Text = oRead.ReadLine
            Form2.Label1.Text = oRead.ReadLine
            Form2.Button1.Text = oRead.ReadLine
            Form2.Button2.Text = oRead.ReadLine
            Form3.Button1.Text = oRead.ReadLine
            ' The title of the colour code window (showColorcode).
            colorWindowTitle(0) = oRead.ReadLine
            ' Form4, Form6 and Form5 reuse Form3's button caption instead of consuming lines, so
            ' the file holds that caption only once.
            Form4.Button1.Text = Form3.Button1.Text

            Form6.Button1.Text = Form3.Button1.Text

            Form5.Button1.Text = Form3.Button1.Text

            ' Built from Button3's caption just read, e.g. "Help - " followed by ApplicationName,
            ' a space and Version.
            Form5.Text = Button3.Text & " - " & ApplicationName & " " & Version

            Str(0) = oRead.ReadLine()
            ' Each "%" found rebuilds the tab title from the untouched Str(0) with that one "%"
            ' replaced by "1", e.g. "Page %" gives "Page 1". With several "%" only the last one is
            ' replaced, and with none the tab title keeps its previous text.
            For i = 1 To Len(Str(0))

                If Mid(Str(0), i, 1) = "%" Then
                    TabPage1.Text = Mid(Str(0), 1, i - 1) & "1" & Mid(Str(0), i + 1)
                End If
            Next

            ' Str(1) to Str(38) form the message table used across the program; in this file, for
            ' example, Str(7)/Str(5) give the bad-file error and Str(33) the save failure.
            Str(1) = oRead.ReadLine()
            Str(2) = oRead.ReadLine()
            Str(3) = oRead.ReadLine()
            Str(4) = oRead.ReadLine()
            Str(5) = oRead.ReadLine()
            Str(6) = oRead.ReadLine()
            Str(7) = oRead.ReadLine()
            Str(8) = oRead.ReadLine()
            Str(9) = oRead.ReadLine()
            Str(10) = oRead.ReadLine()
            Str(11) = oRead.ReadLine()
            Str(12) = oRead.ReadLine()
            Str(13) = oRead.ReadLine()
            Str(14) = oRead.ReadLine()
            Str(15) = oRead.ReadLine()
            Str(16) = oRead.ReadLine()
            Str(17) = oRead.ReadLine()
            Str(18) = oRead.ReadLine()
            Str(19) = oRead.ReadLine()
            Str(20) = oRead.ReadLine()
            Str(21) = oRead.ReadLine()
            Str(22) = oRead.ReadLine()
            Str(23) = oRead.ReadLine()
            Str(24) = oRead.ReadLine()
            Str(25) = oRead.ReadLine()
            Str(26) = oRead.ReadLine()
            Str(27) = oRead.ReadLine()
            Str(28) = oRead.ReadLine()
            Str(29) = oRead.ReadLine()
            Str(30) = oRead.ReadLine()
            Str(31) = oRead.ReadLine()
            Str(32) = oRead.ReadLine()
            Str(33) = oRead.ReadLine()
            Str(34) = oRead.ReadLine()
            Str(35) = oRead.ReadLine()
            Str(36) = oRead.ReadLine()
            Str(37) = oRead.ReadLine()
            Str(38) = oRead.ReadLine()

            ' Each pass always reads 44 lines. If the file ends partway through a block, ReadLine
            ' returns Nothing for the remaining lines, and that incomplete block is still passed
            ' to CreateCvar.
            While oRead.Peek <> -1
                For i = 1 To 44
                    blockLines(i) = oRead.ReadLine
                Next
                ' An empty field 42, or Nothing read past the end (which VB compares equal to ""),
                ' becomes "1" before separator conversion.
                If blockLines(42) = "" Then
                    blockLines(42) = "1"
                End If
                If blockLines(42) <> "" Then
                    ' Both "." and "," are changed to decimalSeparator, so "0.5" becomes "0,5"
                    ' when decimalSeparator is ",". Any other decimalSeparator leaves the text
                    ' unchanged.
                    For i = 1 To Len(blockLines(42))
                        ' Mid with a single character swaps one character for another, so the
                        ' length stays the same and the loop bound computed from Len remains
                        ' valid.
                        If decimalSeparator = "," Then

                            If Mid(blockLines(42), i, 1) = "." Then
                                blockLines(42) = Mid(blockLines(42), 1, i - 1) & decimalSeparator & Mid(blockLines(42), i + 1)
                            End If
                        End If

                        If decimalSeparator = "." Then

                            If Mid(blockLines(42), i, 1) = "," Then
                                blockLines(42) = Mid(blockLines(42), 1, i - 1) & decimalSeparator & Mid(blockLines(42), i + 1)
                            End If
                        End If

                    Next
                End If
                ' Field 44 gets the same default of "1" and the same separator conversion as field
                ' 42.
                If blockLines(44) = "" Then
                    blockLines(44) = "1"
                End If
                If blockLines(44) <> "" Then
                    For i = 1 To Len(blockLines(44))
                        If decimalSeparator = "," Then

                            If Mid(blockLines(44), i, 1) = "." Then
                                blockLines(44) = Mid(blockLines(44), 1, i - 1) & decimalSeparator & Mid(blockLines(44), i + 1)
                            End If
                        End If

                        If decimalSeparator = "." Then

                            If Mid(blockLines(44), i, 1) = "," Then
                                blockLines(44) = Mid(blockLines(44), 1, i - 1) & decimalSeparator & Mid(blockLines(44), i + 1)
                            End If
                        End If

                    Next
                End If
                ' All 44 fields are passed positionally, so blockLines(N) becomes the Nth argument
                ' of CreateCvar.
                CreateCvar(blockLines(1), blockLines(2), blockLines(3), blockLines(4), blockLines(5), blockLines(6), blockLines(7), blockLines(8), blockLines(9), blockLines(10), blockLines(11), blockLines(12), blockLines(13), blockLines(14), blockLines(15), blockLines(16), blockLines(17), blockLines(18), blockLines(19), blockLines(20), blockLines(21), blockLines(22), blockLines(23), blockLines(24), blockLines(25), blockLines(26), blockLines(27), blockLines(28), blockLines(29), blockLines(30), blockLines(31), blockLines(32), blockLines(33), blockLines(34), blockLines(35), blockLines(36), blockLines(37), blockLines(38), blockLines(39), blockLines(40), blockLines(41), blockLines(42), blockLines(43), blockLines(44))
            End While
            ' Set only after every block has been read, and saved at once through saveSettings. A
            ' rejected file leaves CurrentLanguageFile unchanged.
            CurrentLanguageFile = filePath
            saveSettings()
            oRead.Close()
        Else
            oRead.Close()
            ' The caption and text come from the Str entries already loaded, because this file's
            ' table was never read.
            MessageBox.Show(Str(7), Str(5), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' saveSettings runs before the question, so settings are saved even when the user answers No.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        saveSettings()
        msgAnswer = MessageBox.Show(Str(8), Str(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msgAnswer = DialogResult.Yes Then
            ' On Yes, this form and Form2 to Form6 are all closed.
            Me.Close()
            Form2.Close()
            Form3.Close()
            Form4.Close()
            Form5.Close()
            Form6.Close()

        End If
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Process.Start(URL)
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' applyConfig runs first so that Form2 works with up-to-date config text. Form2 is then
        ' either shown or asked to save without showing, depending on EnableAutomaticPath.
        applyConfig()
        If EnableAutomaticPath Then
            Form2.Visible = True
        End If
        If EnableAutomaticPath = False Then
            Form2.savemanual()
        End If

    End Sub


    ''' <summary>
    ''' Resets every cvar control by its a_ShowType. Text-like and combo controls are emptied, while
    ''' numericupdown and slider entries are unchecked and disabled so that Preset_save later writes
    ''' "****NOVALUE**" for them. Label entries are left alone. applyConfig then runs on the cleared
    ''' state.
    ''' </summary>
    Private Sub clearAll()

        For i = 0 To cvarcount - 1

            If Zcvar(i).a_ShowType = "text" Then
                Zcvar(i).textbox.Text = ""
            End If
            If Zcvar(i).a_ShowType = "pathfind" Then
                Zcvar(i).textbox.Text = ""
            End If
            If Zcvar(i).a_ShowType = "filefind" Then
                Zcvar(i).textbox.Text = ""
            End If
            If Zcvar(i).a_ShowType = "numericupdown" Then
                Zcvar(i).checkbox1.Checked = False
                Zcvar(i).numUD.Enabled = False


            End If
            If Zcvar(i).a_ShowType = "colorname" Then
                Zcvar(i).textbox.Text = ""
            End If

            If Zcvar(i).a_ShowType = "radio" Then
                ' From the first radio entry onward, On Error Resume Next stays active for the
                ' rest of the procedure. Any statement that raises an error, including access to
                ' radio options that fail, is skipped instead of stopping the reset.
                On Error Resume Next
                Zcvar(i).radio1.Checked = False
                Zcvar(i).radio2.Checked = False
                Zcvar(i).radio3.Checked = False
                Zcvar(i).radio4.Checked = False
                Zcvar(i).radio5.Checked = False
                Zcvar(i).radio6.Checked = False

            End If
            If Zcvar(i).a_ShowType = "combo" Then
                Zcvar(i).combobox.Text = ""
            End If

            If Zcvar(i).a_ShowType = "combo2" Then
                Zcvar(i).combobox.Text = ""
            End If
            If Zcvar(i).a_ShowType = "slider" Then
                Zcvar(i).checkbox1.Checked = False
                Zcvar(i).slider.Enabled = False

            End If


        Next
        applyConfig()
    End Sub

    ''' <summary>
    ''' Replaces the file at path with ConfigFile.Text and confirms with path followed by Str(10),
    ''' using Str(11) as the caption.
    ''' </summary>
    Public Sub writeConfig(ByVal path As String)
        On Error GoTo hiba
        oWrite = File.CreateText(path)
        oWrite.WriteLine(ConfigFile.Text)
        oWrite.Close()
        MessageBox.Show(path & Str(10), Str(11))

        Exit Sub
hiba:
        ' When Form2.sikerult is True the failure message is suppressed, and the error is
        ' otherwise ignored.
        If Form2.sikerult = False Then
            MessageBox.Show(Str(33))
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        msgAnswer = MessageBox.Show(Str(14), Str(15), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If msgAnswer = DialogResult.Yes Then
            clearAll()
        End If
    End Sub

    ''' <summary>
    ''' Builds the preset text in saveBox and writes it to the chosen file. It writes nothing when
    ''' the dialog is cancelled.
    ''' </summary>
    Private Sub Preset_save()
        SaveFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath & "\" & defaultProfilePathAndName

        SaveFileDialog1.FileName = "Preset.prs"
        SaveFileDialog1.Filter = Str(17) & " (*.prs)|*.prs"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then

            ' Replaces any earlier saveBox content. A preset always starts with the
            ' "TWEAKERPRESET" line, the presetVersion line and one note line, which is empty when
            ' notes are disabled.
            saveBox.Text = "TWEAKERPRESET" & vbCrLf & presetVersion
            If EnablePresetNotes Then
                presetNote = InputBox(Str(38), Str(37), "")
                addlineSavebox(presetNote)
            Else
                addlineSavebox("")

            End If


            ' Each cvar adds its type tag and then one value line, in Zcvar order. Label entries
            ' add only the tag, so a reader must not expect a value line after "label".
            For i = 0 To cvarcount - 1

                If Zcvar(i).a_ShowType = "text" Then
                    addlineSavebox("text")
                    addlineSavebox(Zcvar(i).textbox.Text)

                End If
                If Zcvar(i).a_ShowType = "label" Then
                    addlineSavebox("label")

                End If
                ' pathfind, filefind and colorname entries are all tagged "text", so the preset
                ' does not record which of these kinds they were.
                If Zcvar(i).a_ShowType = "pathfind" Then
                    addlineSavebox("text")
                    addlineSavebox(Zcvar(i).textbox.Text)

                End If
                If Zcvar(i).a_ShowType = "filefind" Then
                    addlineSavebox("text")
                    addlineSavebox(Zcvar(i).textbox.Text)

                End If

                If Zcvar(i).a_ShowType = "colorname" Then
                    addlineSavebox("text")
                    addlineSavebox(Zcvar(i).textbox.Text)

                End If
                ' The shown text is turned into its stored value by comparing it with combo_label1
                ' to 11 and then radio_label1 to 5. Every check runs, so the last match wins: text
                ' equal to both combo_label2 and radio_label1 is saved as radio_value1.
                If Zcvar(i).a_ShowType = "combo" Then
                    addlineSavebox("combo")
                    combotemp = Zcvar(i).combobox.Text
                    If Zcvar(i).combobox.Text <> "" Then
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label1 Then
                            combotemp = Zcvar(i).combo_value1
                        End If

                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label2 Then
                            combotemp = Zcvar(i).combo_value2
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label3 Then
                            combotemp = Zcvar(i).combo_value3
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label4 Then
                            combotemp = Zcvar(i).combo_value4
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label5 Then
                            combotemp = Zcvar(i).combo_value5
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label6 Then
                            combotemp = Zcvar(i).combo_value6
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label7 Then
                            combotemp = Zcvar(i).combo_value7
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label8 Then
                            combotemp = Zcvar(i).combo_value8
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label9 Then
                            combotemp = Zcvar(i).combo_value9
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label10 Then
                            combotemp = Zcvar(i).combo_value10
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label11 Then
                            combotemp = Zcvar(i).combo_value11
                        End If

                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label1 Then
                            combotemp = Zcvar(i).radio_value1
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label2 Then
                            combotemp = Zcvar(i).radio_value2
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label3 Then
                            combotemp = Zcvar(i).radio_value3
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label4 Then
                            combotemp = Zcvar(i).radio_value4
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label5 Then
                            combotemp = Zcvar(i).radio_value5
                        End If
                    End If
                    ' When no label matches, typed text is saved as it is. Empty text is saved as
                    ' an empty line.
                    addlineSavebox(combotemp)

                End If
                ' combo2 uses exactly the same label-to-value mapping as combo; only the tag
                ' differs.
                If Zcvar(i).a_ShowType = "combo2" Then
                    addlineSavebox("combo2")
                    combotemp = Zcvar(i).combobox.Text
                    If Zcvar(i).combobox.Text <> "" Then
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label1 Then
                            combotemp = Zcvar(i).combo_value1
                        End If

                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label2 Then
                            combotemp = Zcvar(i).combo_value2
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label3 Then
                            combotemp = Zcvar(i).combo_value3
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label4 Then
                            combotemp = Zcvar(i).combo_value4
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label5 Then
                            combotemp = Zcvar(i).combo_value5
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label6 Then
                            combotemp = Zcvar(i).combo_value6
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label7 Then
                            combotemp = Zcvar(i).combo_value7
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label8 Then
                            combotemp = Zcvar(i).combo_value8
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label9 Then
                            combotemp = Zcvar(i).combo_value9
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label10 Then
                            combotemp = Zcvar(i).combo_value10
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).combo_label11 Then
                            combotemp = Zcvar(i).combo_value11
                        End If

                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label1 Then
                            combotemp = Zcvar(i).radio_value1
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label2 Then
                            combotemp = Zcvar(i).radio_value2
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label3 Then
                            combotemp = Zcvar(i).radio_value3
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label4 Then
                            combotemp = Zcvar(i).radio_value4
                        End If
                        If Zcvar(i).combobox.Text = Zcvar(i).radio_label5 Then
                            combotemp = Zcvar(i).radio_value5
                        End If
                    End If
                    addlineSavebox(combotemp)

                End If

                If Zcvar(i).a_ShowType = "slider" Then
                    addlineSavebox("slider")
                    If Zcvar(i).checkbox1.Checked = True Then
                        ' A checked slider saves its textbox text rather than reading the slider
                        ' control itself.
                        addlineSavebox(Zcvar(i).textbox.Text)
                    End If
                    If Zcvar(i).checkbox1.Checked = False Then
                        ' Marker for an unchecked slider or numericupdown. It keeps the entry at
                        ' two lines, so the following entries stay aligned.
                        addlineSavebox("****NOVALUE**")
                    End If

                End If
                If Zcvar(i).a_ShowType = "numericupdown" Then
                    addlineSavebox("numericupdown")
                    If Zcvar(i).checkbox1.Checked = True Then
                        ' The numericupdown's Value is saved, whatever text its control shows.
                        addlineSavebox(Zcvar(i).numUD.Value)
                    End If
                    If Zcvar(i).checkbox1.Checked = False Then
                        addlineSavebox("****NOVALUE**")
                    End If

                End If
                If Zcvar(i).a_ShowType = "radio" Then
                    addlineSavebox("radio")
                    ' Defaults to "0" and then takes the number of the last checked option from
                    ' radio1 to radio5; radio6 is not read here.
                    temp1 = "0"
                    ' If reading a radio option raises an error, execution jumps to hiba, so the
                    ' index found so far is still written and the entry keeps its two lines.
                    On Error GoTo hiba
                    If Zcvar(i).radio1.Checked = True Then
                        temp1 = "1"
                    End If
                    If Zcvar(i).radio2.Checked = True Then
                        temp1 = "2"
                    End If
                    If Zcvar(i).radio3.Checked = True Then
                        temp1 = "3"
                    End If
                    If Zcvar(i).radio4.Checked = True Then
                        temp1 = "4"
                    End If
                    If Zcvar(i).radio5.Checked = True Then
                        temp1 = "5"
                    End If
hiba:

                    addlineSavebox(temp1)

                End If

            Next

            ' Any error while writing the file ends the method with the message that a config
            ' could not be saved.
            On Error GoTo hiba2
            oWrite = File.CreateText(SaveFileDialog1.FileName)
            oWrite.WriteLine(saveBox.Text)
            oWrite.Close()
        End If
        ' Reached after a successful write and also when the dialog is cancelled, so the failure
        ' message only appears through the error jump.
        Exit Sub
hiba2:
        MessageBox.Show(Str(33))
    End Sub

End Class
