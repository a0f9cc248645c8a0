' Builds the text of the ConfigFile box from the cvar controls on the form: a header line, then
' one line for each value the user has set. applyConfig walks Zcvar from index 0 to cvarcount - 1.
' For each entry it reads the control that matches its a_ShowType and passes a formatted line to
' addline, which appends it after a CRLF. Every line has the shape prefix, space, name, space,
' egyenloKarakter, then the value with macs.Text on both sides. A click on Button2 starts the
' rebuild, and the fields macs, sliderTemp and ConfigFile are shared by these methods.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ConfigFile.Text from scratch on each call. An entry adds a line only when its
    ''' control holds something the user chose: non-empty text, a ticked checkbox, a selected combo
    ''' item with a non-empty stored value, or a checked radio button. With a cvarcount of zero,
    ''' only the header is produced. An entry whose a_ShowType matches none of the strings tested
    ''' below adds nothing.
    ''' </summary>
    Private Sub applyConfig()

        'ha a változó NINCS engedélyezve a "Macros quotation marks" a legördülőlistában, akkor " " - idrépreset kisebbítő miatt!
        If macskakorom = False Then
            ' Clearing macs.Text writes every value below without wrapping marks, because each
            ' line uses macs.Text as both the opening and the closing mark. Nothing in this method
            ' puts the character back, so it stays empty on later calls too.
            macs.Text = ""
        End If

        ' This is an assignment, not an append, so running the method again replaces the earlier
        ' output instead of stacking a second copy. Str(1) is the game file's header text.
        ConfigFile.Text = kommentString & Str(1) & ApplicationName & " " & Version & vbCrLf

        ' 3.4.5 változó-konvertálás
        Dim i, j, k As Integer
        ' Output order follows the Zcvar index order. The type strings are compared exactly, so an
        ' a_ShowType with different case or spelling goes through no branch and writes nothing.
        For i = 0 To cvarcount - 1

            ' sima text cvarok
            If Zcvar(i).a_ShowType = "text" Then
                ' Empty text leaves the cvar out of the file rather than writing it with an empty
                ' value. Example: prefix seta, name com_x, box text 3 and a double quote in
                ' macs.Text give seta com_x, a space, egyenloKarakter, then "3".
                If Zcvar(i).textbox.Text <> "" Then
                    addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).textbox.Text & macs.Text)
                End If
            End If

            ' numericupdown cvar
            If Zcvar(i).a_ShowType = "numericupdown" Then
                ' Numeric entries are gated by their checkbox, not by their value, so a value of
                ' zero is still written when the box is ticked. numUD.Value is a Decimal that the
                ' & operator turns into text, so its format follows the current culture.
                If Zcvar(i).checkbox1.Checked = True Then
                    addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).numUD.Value & macs.Text)
                End If
            End If

            ' kezdetimappa cvar
            If Zcvar(i).a_ShowType = "pathfind" Then
                ' Same rule as the text branch. The raw box text is written unchanged, so spaces
                ' or quote characters inside a path go into the line as typed.
                If Zcvar(i).textbox.Text <> "" Then
                    addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).textbox.Text & macs.Text)
                End If
            End If

            ' kezdetifájl cvar
            If Zcvar(i).a_ShowType = "filefind" Then
                ' File paths follow the same rule: empty text skips the entry, and anything else
                ' is written as typed.
                If Zcvar(i).textbox.Text <> "" Then
                    addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).textbox.Text & macs.Text)
                End If
            End If

            ' szín cvar
            If Zcvar(i).a_ShowType = "colorname" Then
                ' A colour entry is written as whatever text the box holds. No check is made here
                ' that it names a real colour.
                If Zcvar(i).textbox.Text <> "" Then
                    addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).textbox.Text & macs.Text)
                End If
            End If

            'combo cvar változó nincs: "értéknév"
            If Zcvar(i).a_ShowType = "combo" Then
                ' Empty combo text skips the entry entirely. It also stops the label test at the
                ' end of this branch from matching an empty text.
                If Zcvar(i).combobox.Text <> "" Then
                    If Zcvar(i).combo_value1 <> "" Then
                        ' SelectedIndex maps the list position to a stored value. Positions 0 to
                        ' 10 read combo_value1 to combo_value11, and positions 11 to 15 read
                        ' radio_value1 to radio_value5. Example: picking the third item (index 2)
                        ' writes combo_value3. A position whose stored value is empty writes
                        ' nothing, and a SelectedIndex of -1 matches none of these tests.
                        If Zcvar(i).combobox.SelectedIndex = 0 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value1 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value2 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 1 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value2 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value3 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 2 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value3 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value4 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 3 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value4 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value5 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 4 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value5 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value6 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 5 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value6 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value7 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 6 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value7 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value8 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 7 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value8 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value9 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 8 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value9 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value10 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 9 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value10 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value11 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 10 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value11 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value1 <> "" Then
                        ' Indexes 11 to 15 carry the same list on through the radio_value fields,
                        ' so a combo can hold up to 16 items that have stored values.
                        If Zcvar(i).combobox.SelectedIndex = 11 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value1 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value2 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 12 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value2 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value3 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 13 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value3 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value4 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 14 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value4 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value5 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 15 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value5 & macs.Text)
                        End If
                    End If
                    ' Text that equals none of the sixteen labels is treated as a value the user
                    ' typed, and it is written literally. Empty unused labels never block this,
                    ' because the combo text is already known to be non-empty. The test looks only
                    ' at the text, not at SelectedIndex.
                    If Zcvar(i).combobox.Text <> Zcvar(i).combo_label1 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label2 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label3 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label4 _
                    And Zcvar(i).combobox.Text <> Zcvar(i).combo_label5 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label6 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label7 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label8 _
                    And Zcvar(i).combobox.Text <> Zcvar(i).combo_label9 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label10 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label11 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label1 _
                    And Zcvar(i).combobox.Text <> Zcvar(i).radio_label2 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label3 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label4 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label5 Then
                        ' For example, typing 1024 into a combo whose labels are Low and High
                        ' writes 1024 between the macs.Text marks.
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combobox.Text & macs.Text)
                    End If
                End If
            End If

            'combo 2es cvar (változó van párban: "érték változó")
            If Zcvar(i).a_ShowType = "combo2" Then
                ' The combo2 branch applies the same index-to-value mapping and the same free-text
                ' rule as the combo branch above. A change to the mapping in one branch is not
                ' picked up by the other.
                If Zcvar(i).combobox.Text <> "" Then
                    If Zcvar(i).combo_value1 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 0 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value1 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value2 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 1 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value2 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value3 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 2 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value3 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value4 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 3 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value4 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value5 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 4 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value5 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value6 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 5 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value6 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value7 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 6 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value7 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value8 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 7 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value8 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value9 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 8 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value9 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value10 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 9 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value10 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).combo_value11 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 10 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combo_value11 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value1 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 11 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value1 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value2 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 12 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value2 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value3 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 13 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value3 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value4 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 14 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value4 & macs.Text)
                        End If
                    End If
                    If Zcvar(i).radio_value5 <> "" Then
                        If Zcvar(i).combobox.SelectedIndex = 15 Then
                            addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value5 & macs.Text)
                        End If
                    End If
                    ' Same free-text fallback as in the combo branch: text that matches no label
                    ' is written literally.
                    If Zcvar(i).combobox.Text <> Zcvar(i).combo_label1 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label2 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label3 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label4 _
                    And Zcvar(i).combobox.Text <> Zcvar(i).combo_label5 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label6 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label7 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label8 _
                    And Zcvar(i).combobox.Text <> Zcvar(i).combo_label9 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label10 And Zcvar(i).combobox.Text <> Zcvar(i).combo_label11 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label1 _
                    And Zcvar(i).combobox.Text <> Zcvar(i).radio_label2 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label3 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label4 And Zcvar(i).combobox.Text <> Zcvar(i).radio_label5 Then
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).combobox.Text & macs.Text)
                    End If
                End If
            End If

            ' radio cvar
            If Zcvar(i).a_ShowType = "radio" Then
                ' Each of the five radio buttons is tested on its own, so a line is written for
                ' every checked button whose value is non-empty. A checked button with an empty
                ' value writes nothing.
                If Zcvar(i).radio_value1 <> "" Then
                    If Zcvar(i).radio1.Checked Then
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value1 & macs.Text)
                    End If
                End If
                If Zcvar(i).radio_value2 <> "" Then
                    If Zcvar(i).radio2.Checked Then
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value2 & macs.Text)
                    End If
                End If
                If Zcvar(i).radio_value3 <> "" Then
                    If Zcvar(i).radio3.Checked Then
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value3 & macs.Text)
                    End If
                End If
                If Zcvar(i).radio_value4 <> "" Then
                    If Zcvar(i).radio4.Checked Then
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value4 & macs.Text)
                    End If
                End If
                If Zcvar(i).radio_value5 <> "" Then
                    If Zcvar(i).radio5.Checked Then
                        addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & Zcvar(i).radio_value5 & macs.Text)
                    End If
                End If
            End If

            'slider cvar
            If Zcvar(i).a_ShowType = "slider" Then
                ' The slider value is read from the textbox, not from a slider control, and only
                ' when checkbox1 is ticked.
                If Zcvar(i).checkbox1.Checked Then
                    sliderTemp = Zcvar(i).textbox.Text
                    ' The decimal mark is made to match Elvalaszto. With a dot, every comma
                    ' becomes a dot, so 0,75 becomes 0.75. The loop bound Len(sliderTemp) is fixed
                    ' when the loop starts, which works because each swap replaces one character
                    ' with one and keeps the length the same.
                    If Elvalaszto = "." Then
                        For j = 1 To Len(sliderTemp)
                            If Mid(sliderTemp, j, 1) = "," Then
                                sliderTemp = Mid(sliderTemp, 1, j - 1) & Elvalaszto & Mid(sliderTemp, j + 1)
                            End If
                        Next
                    End If
                    ' With a comma the reverse swap runs, so 0.75 becomes 0,75. Any other
                    ' Elvalaszto leaves the text unchanged.
                    If Elvalaszto = "," Then
                        For k = 1 To Len(sliderTemp)
                            If Mid(sliderTemp, k, 1) = "." Then
                                sliderTemp = Mid(sliderTemp, 1, k - 1) & Elvalaszto & Mid(sliderTemp, k + 1)
                            End If
                        Next
                    End If
                    ' sliderTemp is a field, not a local variable, so it still holds the last
                    ' slider's text after the method returns.
                    addline(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name & " " & egyenloKarakter & macs.Text & sliderTemp & macs.Text)
                End If
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Each click rebuilds the whole text, so any edits typed directly into ConfigFile are
    ''' replaced.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        applyConfig()
    End Sub

    Private Sub addline(ByVal line As String)
        ' The CRLF goes before the line, not after it, so the text never ends with a CRLF. The
        ' header already ends with vbCrLf, so the first call leaves one empty line between the
        ' header and the first cvar line.
        ConfigFile.Text &= vbCrLf & line
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
