' Loads interface captions and message strings from a language file into the form, and handles the
' controls built for each entry of the Zcvar array. Each entry handler takes the sender's Tag as
' an index into Zcvar and reads or writes that entry's textbox, slider, numeric up-down, combo
' box, radio buttons or checkbox. A checkbox gates the slider or up-down. The first time it
' enables one, the entry's a_defaultVal is pushed in, and the entry's tag field records that this
' has happened. SetCvarToDefault restores an entry from a_defaultVal according to its a_ShowType,
' and strings loaded into Str are reused elsewhere, such as in the dialog filter.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One dialog instance serves every folder-finding entry, so the last chosen folder stays in
    ''' SelectedPath between uses.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' Reads the file strictly line by line, so a caption's meaning depends only on its position.
    ''' Once the stream runs out, ReadLine returns Nothing and the remaining captions become empty.
    ''' If the first line is not the marker, nothing is applied, CurrentLanguageFile keeps its old
    ''' value, and the file is just closed.
    ''' </summary>
    Private Sub LoadLanguage(ByVal path As String, ByVal showAuthor As Boolean, ByVal Reload As Boolean)
        oRead = File.OpenText(path)

        If oRead.ReadLine = "nyelviFajlEllenorzoszoveg" Then
            authorNote = oRead.ReadLine
            If authorNote <> "" Then
                If showAuthor = True Then MessageBox.Show(authorNote)
            End If
            ' Lines three to sixteen are control captions in this fixed order, so inserting a line
            ' in the file shifts every caption after it.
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
            Str(0) = oRead.ReadLine
            ' Replaces a "%" with "1" to build the tab caption, e.g. "Page %" becomes "Page 1".
            ' With several "%" signs, the last one found wins and only that one is replaced. With
            ' none, TabPage1 keeps its old caption, while Str(0) keeps the raw text.
            For a = 1 To Len(Str(0))
                If Mid(Str(0), a, 1) = "%" Then
                    TabPage1.Text = Mid(Str(0), 1, a - 1) & "1" & Mid(Str(0), a + 1)
                End If
            Next a
            Str(1) = oRead.ReadLine
            Str(2) = oRead.ReadLine
            Str(3) = oRead.ReadLine
            Str(4) = oRead.ReadLine
            Str(5) = oRead.ReadLine
            Str(6) = oRead.ReadLine
            Str(7) = oRead.ReadLine
            Str(8) = oRead.ReadLine
            Str(9) = oRead.ReadLine
            Str(10) = oRead.ReadLine
            Str(11) = oRead.ReadLine
            Str(12) = oRead.ReadLine
            Str(13) = oRead.ReadLine
            Str(14) = oRead.ReadLine
            Str(15) = oRead.ReadLine
            Str(16) = oRead.ReadLine
            Str(17) = oRead.ReadLine
            Str(18) = oRead.ReadLine
            Str(19) = oRead.ReadLine
            Str(20) = oRead.ReadLine
            Str(21) = oRead.ReadLine
            Str(22) = oRead.ReadLine
            Str(23) = oRead.ReadLine
            ' On a reload, the last string read, Str(23), serves as the confirmation message.
            If Reload = True Then MessageBox.Show(Str(23))

            ' The path is recorded and saved only after a file passes the marker check.
            CurrentLanguageFile = path


            saveSettings()



        End If
        oRead.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Filter is set here and not reset elsewhere in this code, so FindFilePathbtn keeps using
        ' whatever filter this handler last applied.
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = Str(28) & " (*.tgf)|*.tgf|" & Str(18) & "|*.*"
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Only the path is stored and saved here. The chosen file is neither checked against
            ' the marker nor applied to the controls in this handler.
            CurrentLanguageFile = OpenFileDialog1.FileName

            saveSettings()
            oRead = File.OpenText(OpenFileDialog1.FileName)
            ''First line inscription, the second the author
            oRead.ReadLine()
            ' This skips the marker and the second line, so the message below shows the third
            ' line, the note on the file that Loadgamefile shows as the author.
            oRead.ReadLine()
            MessageBox.Show(Str(29), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBox.Show(oRead.ReadLine, "Language file information", MessageBoxButtons.OK)
            oRead.Close()
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause and depends on sender.Tag being an index into Zcvar. Any error, such
    ''' as a bad index or a missing radio button, jumps to label 69 and ends the call silently.
    ''' </summary>
    Private Sub RemoveBtn(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo 69
        Zcvar(sender.tag).radio1.Checked = False
        Zcvar(sender.tag).radio2.Checked = False
        Zcvar(sender.tag).radio3.Checked = False
        Zcvar(sender.tag).radio4.Checked = False
        Zcvar(sender.tag).radio5.Checked = False
69:
    End Sub

    Private Sub updateSldisplay(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The slider holds an integer step that is scaled for display, e.g. Value 5 with
        ' slider_szorzo 0.5 shows 2.5.
        Zcvar(sender.tag).textbox.Text = Zcvar(sender.tag).slider.Value * Zcvar(sender.tag).slider_szorzo
    End Sub

    Private Sub DisableEnableSL(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The checkbox decides both whether the slider moves and whether the textbox can be
        ' edited.
        Zcvar(sender.tag).slider.Enabled = Zcvar(sender.tag).checkbox1.Checked
        If Zcvar(sender.tag).checkbox1.Checked = True Then Zcvar(sender.tag).textbox.ReadOnly = False
        If Zcvar(sender.tag).checkbox1.Checked = False Then Zcvar(sender.tag).textbox.ReadOnly = True

        ' An empty tag field means the default has not yet been applied. It becomes "1" on the
        ' first enable, even when a_defaultVal is empty, so later toggles keep the user's value.
        If Zcvar(sender.tag).tag = "" Then

            If Zcvar(sender.tag).slider.Enabled = True Then

                ' The default is divided back into slider steps. TrackBar.Value is an integer, so
                ' e.g. default "3" with slider_szorzo 2 gives 1.5, stored as 2, and the textbox
                ' then shows 4. A result outside the slider's range raises an exception.
                If Zcvar(sender.tag).a_defaultVal <> "" Then Zcvar(sender.tag).slider.Value = CDbl(Zcvar(sender.tag).a_defaultVal) / Zcvar(sender.tag).slider_szorzo
                If Zcvar(sender.tag).a_defaultVal <> "" Then Zcvar(sender.tag).textbox.Text = Zcvar(sender.tag).slider.Value * Zcvar(sender.tag).slider_szorzo
                Zcvar(sender.tag).tag = "1"
            End If
        End If
    End Sub

    Private Sub DisableEnableNUD(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same first-enable rule as DisableEnableSL, but with no textbox to sync. NumericUpDown
        ' throws if the parsed default lies outside its Minimum to Maximum.
        Zcvar(sender.tag).numUD.Enabled = Zcvar(sender.tag).checkbox1.Checked


        If Zcvar(sender.tag).tag = "" Then
            If Zcvar(sender.tag).numUD.Enabled = True Then
                If Zcvar(sender.tag).a_defaultVal <> "" Then Zcvar(sender.tag).numUD.Value = CDbl(Zcvar(sender.tag).a_defaultVal)
                Zcvar(sender.tag).tag = "1"
            End If
        End If
    End Sub

    Private Sub FindDocPathbtn(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Cancelling the dialog leaves the textbox unchanged.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then Zcvar(sender.tag).textbox.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub showColorcode(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Form4 is the default instance. Closing it first lets the next access reopen the color
        ' window, so repeated clicks show one window rather than stacking.
        Form4.Close()
        Form4.Visible = True
        Form4.Text = colorWindowTitle(0)
        Form4.Button1.Text = Form3.Button1.Text
        Form4.Show()
        ' Tag receives the same Zcvar index the other handlers use. It is assigned after Show.
        Form4.Tag = sender.tag
    End Sub

    Private Sub FindFilePathbtn(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' InitialDirectory is set only after a successful pick, so it takes effect on the next
            ' time the dialog opens.
            OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
            Zcvar(sender.tag).textbox.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Branches on a_ShowType, and only the matching branch changes controls. An unrecognised type
    ''' leaves the entry as it is.
    ''' </summary>
    Private Sub SetCvarToDefault(ByVal id As Integer)
        If Zcvar(id).a_ShowType = "text" Then
            Zcvar(id).textbox.Text = Zcvar(id).a_defaultVal
        End If

        'ComboBOX ************************************************
        If Zcvar(id).a_ShowType = "combo" Then
            ' The raw default is shown first, then replaced by the label whose value matches.
            ' Combo values 1 to 11 are checked, then radio values 1 to 5, and the last match wins.
            ' An empty default clears the combo box text.
            Zcvar(id).combobox.Text = Zcvar(id).a_defaultVal
            If Zcvar(id).a_defaultVal <> "" Then
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value1 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label1
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value2 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label2
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value3 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label3
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value4 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label4
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value5 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label5
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value6 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label6
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value7 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label7
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value8 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label8
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value9 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label9
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value10 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label10
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value11 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label11
                '********************************
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value1 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label1
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value2 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label2
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value3 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label3
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value4 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label4
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value5 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label5
            End If
        End If
        'ComboBOX2  ***************************************************************************

        If Zcvar(id).a_ShowType = "combo2" Then

            ' Identical to the "combo" branch, so a change to one should be mirrored in the other.
            Zcvar(id).combobox.Text = Zcvar(id).a_defaultVal
            If Zcvar(id).a_defaultVal <> "" Then
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value1 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label1
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value2 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label2
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value3 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label3
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value4 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label4
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value5 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label5
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value6 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label6
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value7 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label7
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value8 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label8
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value9 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label9
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value10 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label10
                If Zcvar(id).a_defaultVal = Zcvar(id).combo_value11 Then Zcvar(id).combobox.Text = Zcvar(id).combo_label11
                '********************************
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value1 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label1
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value2 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label2
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value3 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label3
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value4 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label4
                If Zcvar(id).a_defaultVal = Zcvar(id).radio_value5 Then Zcvar(id).combobox.Text = Zcvar(id).radio_label5
            End If
        End If
        'COLORNAME ****************************************************
        If Zcvar(id).a_ShowType = "colorname" Then
            Zcvar(id).textbox.Text = Zcvar(id).a_defaultVal
        End If
        'PATHFIND ****************************************************
        If Zcvar(id).a_ShowType = "pathfind" Then
            Zcvar(id).textbox.Text = Zcvar(id).a_defaultVal
        End If
        'FILEFIND ****************************************************
        If Zcvar(id).a_ShowType = "filefind" Then
            Zcvar(id).textbox.Text = Zcvar(id).a_defaultVal
        End If
        ''radio ******************************
        If Zcvar(id).a_ShowType = "radio" And Zcvar(id).a_defaultVal <> "" Then
            If Zcvar(id).a_defaultVal = Zcvar(id).radio_value1 Then Zcvar(id).radio1.Checked = True
            If Zcvar(id).a_defaultVal = Zcvar(id).radio_value2 Then Zcvar(id).radio2.Checked = True
            If Zcvar(id).a_defaultVal = Zcvar(id).radio_value3 Then Zcvar(id).radio3.Checked = True
            If Zcvar(id).a_defaultVal = Zcvar(id).radio_value4 Then Zcvar(id).radio4.Checked = True
            If Zcvar(id).a_defaultVal = Zcvar(id).radio_value5 Then Zcvar(id).radio5.Checked = True
        End If
        'NUMERIC UPDOWN ****************************************************
        If Zcvar(id).a_ShowType = "numericupdown" And Zcvar(id).a_defaultVal <> "" Then
            ' Mirrors what DisableEnableNUD does on first enable, but always overwrites the value,
            ' whatever the entry's tag field says.
            Zcvar(id).checkbox1.Checked = True
            Zcvar(id).numUD.Enabled = True
            Zcvar(id).numUD.Value = CDbl(Zcvar(id).a_defaultVal)
        End If
        'SLIDER ****************************************************
        If Zcvar(id).a_ShowType = "slider" And Zcvar(id).a_defaultVal <> "" Then
            Zcvar(id).checkbox1.Checked = True
            Zcvar(id).slider.Enabled = True
            ' Uses the same divide-then-rescale path as DisableEnableSL, so the textbox shows the
            ' value after it has been rounded to a whole slider step.
            Zcvar(id).slider.Value = CDbl(Zcvar(id).a_defaultVal) / Zcvar(id).slider_szorzo
            Zcvar(id).textbox.ReadOnly = False
            Zcvar(id).textbox.Text = Zcvar(id).slider.Value * Zcvar(id).slider_szorzo

        End If

    End Sub

    Private Sub SetDefaultValue(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passes the sender's Tag as the id, so the button that raises this event must carry its
        ' entry's index in Tag.
        SetCvarToDefault(sender.tag)
    End Sub

End Class
