' Reads a settings file line by line and copies each recognised setting's value into the form's
' controls, then reports how many settings it found. Each line is tested against every entry of
' Zcvar by its prefix and name. The value is cut out in one of two layouts, chosen by macskakorom,
' and written according to the entry's a_ShowType into a textbox, NumericUpDown, radio group,
' combo box or slider. A failure on one entry jumps past that entry only. Button11 is the entry
' point: it asks whether to clear first, lets the user pick a file, imports it and then calls
' applyConfig.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Alapadatok beállítása itt---------------------------------------------------------------------

    Private importbuffer As String
    ''' <summary>
    ''' The first characters of the current line, as many as the "prefix name" being tried has. It
    ''' is refilled for every entry, and its length is where the value is cut from.
    ''' </summary>
    Private importbuffer2 As String
    ''' <summary>
    ''' Value of the matched line when macskakorom is True. It is written only in that mode, so in
    ''' the other mode it keeps whatever an earlier call left in it.
    ''' </summary>
    Private import_ertek As String
    ''' <summary>
    ''' Value of the matched line when macskakorom is False: everything after the separator, up to
    ''' the end of the line.
    ''' </summary>
    Private import_ertekMacskaNelkul As String
    '----------------------------------------------------------------------------------------------

    Private cvarsFound As Integer

    ''' <summary>
    ''' Tries every one of the cvarcount entries of Zcvar against each line. A line that matches
    ''' several entries sets each of them, and a setting that appears on several lines ends with the
    ''' value from the last one. Controls whose setting is not in the file keep what they had, which
    ''' is why Button11 can call clearAll first. Nothing is returned; the only result besides the
    ''' controls is the message box at the end.
    ''' </summary>
    Private Sub ImportConfigfile(ByVal path As String)

        ' OpenText raises an error if the file cannot be opened. After that, a value that fails to
        ' convert jumps to Skip1, which moves on to the next setting, so the whole file is read
        ' and the reader is closed below.
        oRead = File.OpenText(path)

        ' The count belongs to one import. It rises once for each line-and-entry match of a known
        ' a_ShowType, and that happens before any conversion. So a value that then fails to
        ' convert is still counted, and a setting repeated in the file is counted twice.
        cvarsFound = 0


        ' Peek gives -1 at the end of the stream, so an empty file skips the loop and the message
        ' reports 0 found.
        Do While oRead.Peek <> -1

            ' ReadLine drops the line ending but keeps trailing spaces, so in the unquoted layout
            ' those spaces become part of the value.
            importbuffer = oRead.ReadLine() 'buffer feltoltese

            ' Only a line that is exactly empty or exactly one space is skipped here. A line of
            ' other whitespace goes on to the matching below and simply matches nothing.
            If importbuffer <> "" And importbuffer <> " " Then
                If Mid(importbuffer, 1, Len(kommentString)) <> kommentString Or importbuffer <> "" Or importbuffer <> " " Then

                    Dim i As Integer
                    ' The loop does not stop at the first match, so every entry is tested against
                    ' every line.
                    For i = 0 To cvarcount - 1
                        ' From here to Skip1, any runtime error in matching, cutting or converting
                        ' abandons only the current entry. The remaining entries and lines are
                        ' still processed.
                        On Error GoTo Skip1
                        ' Only the first characters of the line are compared, as many as "prefix
                        ' name" has, and a space must follow them, so a line for a longer setting
                        ' name that begins with the same text does not match. The comparison at
                        ' the next line ignores case.
                        importbuffer2 = Mid(importbuffer, 1, Len(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name))
                        ' For example, with prefix "seta" and name "r_mode", importbuffer2 is the
                        ' first 11 characters. "SETA R_MODE 3" matches because position 12 is a
                        ' space. "seta r_modeX 3" fails because position 12 is X. A line shorter
                        ' than 11 characters yields shorter text and cannot match.
                        If UCase(Zcvar(i).a_prefix & " " & Zcvar(i).a_Name) = UCase(importbuffer2) And Mid(importbuffer, Len(importbuffer2) + 1, 1) = " " Then
                            If Not macskakorom Then
                                ' The value starts after the key, the space that follows it and
                                ' Len(egyenloKarakter) more characters, and runs to the end of the
                                ' line. With an 11-character key and a one-character
                                ' egyenloKarakter it starts at 11 + 2 + 1 = 14. If the line ends
                                ' before that, Mid gives an empty value.
                                import_ertekMacskaNelkul = Mid(importbuffer, Len(importbuffer2) + 2 + Len(egyenloKarakter))
                            End If

                            If macskakorom Then
                                ' This layout skips one more character at the front and drops the
                                ' last character of the line. For a 16-character line with an
                                ' 11-character key and a one-character egyenloKarakter, it starts
                                ' at 15 and takes 16 - 11 - 3 - 1 = 1 character, leaving out
                                ' position 16. A trailing space after the closing character is
                                ' what gets dropped instead. A line too short for this gives a
                                ' negative length, Mid raises an error, and the entry is skipped
                                ' uncounted.
                                import_ertek = Mid(importbuffer, Len(importbuffer2) + 3 + Len(egyenloKarakter), (Len(importbuffer) - Len(importbuffer2) - 3 - Len(egyenloKarakter)))
                            End If
                            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            If Zcvar(i).a_ShowType = "text" Then

                                ' The a_ShowType tests are separate Ifs on exact strings. An entry
                                ' whose type is none of them is matched but is neither written nor
                                ' counted.
                                cvarsFound = cvarsFound + 1
                                ' For text entries the value goes into the textbox as it is, with
                                ' no conversion, so this branch cannot fail.
                                If Not macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertekMacskaNelkul
                                End If
                                If macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertek
                                End If

                            End If
                            ' The value is shown in the textbox first and only then converted, so
                            ' the textbox keeps the raw text even when the conversion fails.
                            If Zcvar(i).a_ShowType = "numericupdown" Then

                                cvarsFound = cvarsFound + 1
                                If Not macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertekMacskaNelkul
                                End If
                                If macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertek
                                End If

                                ' Enabling and checking happen before the conversion. A value that
                                ' fails leaves the NumericUpDown enabled and checked with its old
                                ' Value.
                                Zcvar(i).numUD.Enabled = True
                                Zcvar(i).checkbox1.Checked = True
                                Dim j As Integer
                                ' Every "." becomes the machine's decimal separator.
                                ' The text keeps the same length, so the loop bounds computed at
                                ' the start stay correct.
                                For j = 1 To Len(Zcvar(i).textbox.Text)
                                    If Mid(Zcvar(i).textbox.Text, j, 1) = "." Then
                                        ' For example, "2.5" becomes "2,5" where the separator is
                                        ' a comma; where it is already a dot, the text does not
                                        ' change. CInt then rounds halves to the nearest even
                                        ' number, so 2.5 gives 2 and 3.5 gives 4.
                                        Zcvar(i).textbox.Text = (Mid(Zcvar(i).textbox.Text, 1, j - 1) & decimalSeparator & Mid(Zcvar(i).textbox.Text, j + 1))
                                    End If
                                Next
                                ' CInt reads the text with the current culture, which is why dots
                                ' were turned into its separator first. The result is rounded to a whole
                                ' number. Text that is not a number, or a result outside the
                                ' NumericUpDown's Minimum and Maximum, raises an error here.
                                Zcvar(i).numUD.Value = CInt(Zcvar(i).textbox.Text) 'numericUpdown ertekenek beallitasa


                            End If
                            ' pathfind, filefind and colorname entries are handled exactly like
                            ' text: counted, then copied into the textbox unchanged.
                            If Zcvar(i).a_ShowType = "pathfind" Then

                                cvarsFound = cvarsFound + 1
                                If Not macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertekMacskaNelkul
                                End If
                                If macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertek
                                End If

                            End If
                            If Zcvar(i).a_ShowType = "filefind" Then

                                cvarsFound = cvarsFound + 1
                                If Not macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertekMacskaNelkul
                                End If
                                If macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertek
                                End If

                            End If
                            If Zcvar(i).a_ShowType = "colorname" Then


                                cvarsFound = cvarsFound + 1
                                If Not macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertekMacskaNelkul
                                End If
                                If macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertek
                                End If

                            End If
                            ' The value is compared with radio_value1 to radio_value5 in order,
                            ' and each equal one sets its button's Checked. If none is equal, no
                            ' button changes, but the entry has already been counted.
                            If Zcvar(i).a_ShowType = "radio" Then


                                cvarsFound = cvarsFound + 1

                                ' Only the value from the current layout is compared. The other
                                ' variable may hold text from an earlier import and is not used.
                                If Not macskakorom Then

                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value1 Then
                                        Zcvar(i).radio1.Checked = True
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value2 Then
                                        Zcvar(i).radio2.Checked = True
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value3 Then
                                        Zcvar(i).radio3.Checked = True
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value4 Then
                                        Zcvar(i).radio4.Checked = True
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value5 Then
                                        Zcvar(i).radio5.Checked = True
                                    End If
                                End If

                                If macskakorom Then

                                    If import_ertek = Zcvar(i).radio_value1 Then
                                        Zcvar(i).radio1.Checked = True
                                    End If
                                    If import_ertek = Zcvar(i).radio_value2 Then
                                        Zcvar(i).radio2.Checked = True
                                    End If
                                    If import_ertek = Zcvar(i).radio_value3 Then
                                        Zcvar(i).radio3.Checked = True
                                    End If
                                    If import_ertek = Zcvar(i).radio_value4 Then
                                        Zcvar(i).radio4.Checked = True
                                    End If
                                    If import_ertek = Zcvar(i).radio_value5 Then
                                        Zcvar(i).radio5.Checked = True
                                    End If

                                End If

                            End If
                            ' The value is looked up among combo_value1 to combo_value11, then
                            ' radio_value1 to radio_value5, and the matching label becomes the
                            ' combo box text. Every test runs, so a later match overwrites an
                            ' earlier one, and a radio_value match wins over a combo_value match.
                            ' With no match the combo box text is left as it was.
                            If Zcvar(i).a_ShowType = "combo" Then

                                cvarsFound = cvarsFound + 1

                                If Not macskakorom Then
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label1
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label2
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label3
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label4
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label5
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value6 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label6
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value7 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label7
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value8 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label8
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value9 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label9
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value10 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label10
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value11 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label11
                                    End If
                                    '-----------------------------------------------
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label1
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label2
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label3
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label4
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label5
                                    End If

                                End If
                                If macskakorom Then

                                    ' The same lookups as above in the same order, made against
                                    ' the value from the quoted layout.
                                    If import_ertek = Zcvar(i).combo_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label1
                                    End If
                                    If import_ertek = Zcvar(i).combo_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label2
                                    End If
                                    If import_ertek = Zcvar(i).combo_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label3
                                    End If
                                    If import_ertek = Zcvar(i).combo_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label4
                                    End If
                                    If import_ertek = Zcvar(i).combo_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label5
                                    End If
                                    If import_ertek = Zcvar(i).combo_value6 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label6
                                    End If
                                    If import_ertek = Zcvar(i).combo_value7 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label7
                                    End If
                                    If import_ertek = Zcvar(i).combo_value8 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label8
                                    End If
                                    If import_ertek = Zcvar(i).combo_value9 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label9
                                    End If
                                    If import_ertek = Zcvar(i).combo_value10 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label10
                                    End If
                                    If import_ertek = Zcvar(i).combo_value11 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label11
                                    End If
                                    '-----------------------------------------------
                                    If import_ertek = Zcvar(i).radio_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label1
                                    End If
                                    If import_ertek = Zcvar(i).radio_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label2
                                    End If
                                    If import_ertek = Zcvar(i).radio_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label3
                                    End If
                                    If import_ertek = Zcvar(i).radio_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label4
                                    End If
                                    If import_ertek = Zcvar(i).radio_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label5
                                    End If

                                End If
                            End If
                            ' combo2 entries are handled with the same lookups, in the same order,
                            ' as combo entries.
                            If Zcvar(i).a_ShowType = "combo2" Then

                                cvarsFound = cvarsFound + 1

                                If Not macskakorom Then
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label1
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label2
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label3
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label4
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label5
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value6 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label6
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value7 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label7
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value8 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label8
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value9 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label9
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value10 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label10
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).combo_value11 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label11
                                    End If
                                    '-----------------------------------------------
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label1
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label2
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label3
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label4
                                    End If
                                    If import_ertekMacskaNelkul = Zcvar(i).radio_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label5
                                    End If

                                End If
                                If macskakorom Then

                                    If import_ertek = Zcvar(i).combo_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label1
                                    End If
                                    If import_ertek = Zcvar(i).combo_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label2
                                    End If
                                    If import_ertek = Zcvar(i).combo_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label3
                                    End If
                                    If import_ertek = Zcvar(i).combo_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label4
                                    End If
                                    If import_ertek = Zcvar(i).combo_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label5
                                    End If
                                    If import_ertek = Zcvar(i).combo_value6 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label6
                                    End If
                                    If import_ertek = Zcvar(i).combo_value7 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label7
                                    End If
                                    If import_ertek = Zcvar(i).combo_value8 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label8
                                    End If
                                    If import_ertek = Zcvar(i).combo_value9 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label9
                                    End If
                                    If import_ertek = Zcvar(i).combo_value10 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label10
                                    End If
                                    If import_ertek = Zcvar(i).combo_value11 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).combo_label11
                                    End If
                                    '-----------------------------------------------
                                    If import_ertek = Zcvar(i).radio_value1 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label1
                                    End If
                                    If import_ertek = Zcvar(i).radio_value2 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label2
                                    End If
                                    If import_ertek = Zcvar(i).radio_value3 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label3
                                    End If
                                    If import_ertek = Zcvar(i).radio_value4 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label4
                                    End If
                                    If import_ertek = Zcvar(i).radio_value5 Then
                                        Zcvar(i).combobox.Text = Zcvar(i).radio_label5
                                    End If

                                End If

                            End If
                            If Zcvar(i).a_ShowType = "slider" Then

                                cvarsFound = cvarsFound + 1
                                On Error GoTo Skip1
                                If Not macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertekMacskaNelkul
                                End If
                                If macskakorom Then
                                    Zcvar(i).textbox.Text = import_ertek
                                End If

                                ' The slider is enabled before the conversion, so a failed value
                                ' leaves it enabled while checkbox1 and ReadOnly stay as they
                                ' were.
                                Zcvar(i).slider.Enabled = True

                                Dim j As Integer
                                ' The same dot-to-separator replacement as in the numericupdown
                                ' branch, with the loop bound fixed at the start.
                                For j = 1 To Len(Zcvar(i).textbox.Text)
                                    If Mid(Zcvar(i).textbox.Text, j, 1) = "." Then
                                        Zcvar(i).textbox.Text = (Mid(Zcvar(i).textbox.Text, 1, j - 1) & decimalSeparator & Mid(Zcvar(i).textbox.Text, j + 1))
                                    End If

                                Next
                                On Error GoTo Skip1

                                ' The text was converted to the machine's separator above. It is divided by
                                ' slider_szorzo and the result goes into the slider's whole-number
                                ' Value. For example, "0,75" with a slider_szorzo of 0.01 gives
                                ' 75. If the result is outside the slider's range, or the text is
                                ' not a number, the error jumps to Skip1. In that case the
                                ' checkbox and ReadOnly steps below do not run.
                                Zcvar(i).slider.Value = Zcvar(i).textbox.Text / Zcvar(i).slider_szorzo
                                ' Marks the value as given, so the tick does not put the default
                                ' in its place (DisableEnableSL).
                                Zcvar(i).tag = "1"
                                ' Reached only when the slider Value was set, so the checkbox and
                                ' the editable textbox always go with an accepted value.
                                Zcvar(i).checkbox1.Checked = True
                                Zcvar(i).textbox.ReadOnly = False
                            End If
                        End If
' Every pass reaches this label, whether the entry matched, did not match or failed.
Skip1:
                        ' Ends a failed setting's error, so the next failure is caught as well.
                        On Error GoTo -1
                    Next
                    '---------------------------------------------
                End If
            End If
        Loop


        ' Runs once the whole file has been read, because failed entries jump to Skip1 inside the
        ' loop rather than out of the method.
        oRead.Close()

        ' The count is placed between Str(23) and Str(24), with Str(25) as the title. The box is
        ' modal, so the caller continues only after it is dismissed.
        MessageBox.Show(Str(23) & cvarsFound & Str(24), Str(25), MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Imports a file chosen by the user. Yes first clears all settings, No merges the file into
    ''' the current ones, and Cancel does nothing.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        ' The answer is kept in msgAnswer so the two Ifs below can test it in turn.
        msgAnswer = MessageBox.Show(Str(26), Str(27), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        ' Cancel matches neither branch, so nothing is opened.
        If msgAnswer = DialogResult.Yes Then
            ' The dialog shows only files with the kiterjesztes extension. For example, ".cfg"
            ' gives a filter with a label, then "(*.cfg)|*.cfg".
            OpenFileDialog1.Filter = Str(20) & " (*" & kiterjesztes & ")|*" & kiterjesztes
            OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath 'ez csak nem doksision variant
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ' Yes clears all settings once a file is chosen, so a cancelled dialog keeps them.
                clearAll()
                ImportConfigfile(OpenFileDialog1.FileName)
                ' applyConfig runs only after the import has finished and its message box has been
                ' closed, so it sees every imported value at once.
                applyConfig()
            End If
        End If
        ' With No nothing is cleared, so settings the file lacks keep their current values and
        ' only the matched ones change.
        If msgAnswer = DialogResult.No Then
            OpenFileDialog1.Filter = Str(20) & " (*" & kiterjesztes & ")|*" & kiterjesztes
            OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ImportConfigfile(OpenFileDialog1.FileName)
                applyConfig()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Form5 through the project's default form instances, copying onto its Button1 whatever
    ''' text Form3's Button1 currently has.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Form5.Button1.Text = Form3.Button1.Text
        ' The window title is Button3's text, " - ", then ApplicationName and Version separated by
        ' a space.
        Form5.Text = Button3.Text & " - " & ApplicationName & " " & Version
        Form5.Visible = True
        ' Show is not modal, so this handler returns at once and Form1 stays usable while Form5 is
        ' open.
        Form5.Show()

    End Sub

End Class
