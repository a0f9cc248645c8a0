Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one setting from the 44 lines of its block in the game file, in file order
    ''' (sorok(0) is line 1, see tgf-format.md): fills a new Zcvar entry and puts its controls in
    ''' a frame on the current tab page at cur_X/cur_Y. A frame that does not fit opens a new page.
    ''' </summary>
    Private Sub CreateCvar(ByVal ParamArray sorok() As String)
        ' The new entry's index is the current count, so entries fill Zcvar in call order and the
        ' Tag values set below match their array slots. If anything before the last line throws,
        ' cvarcount is not raised and the next call reuses this slot.
        Dim id As Integer = cvarcount
        ' ReDim Preserve grows the array to id + 1 elements and keeps every earlier entry.
        ReDim Preserve Zcvar(id)

        With Zcvar(id)
            .a_ID = id
            .a_Name = sorok(0)
            .a_Label = sorok(1)
            .a_Description = sorok(2)
            .a_ShowType = sorok(3)
            .a_prefix = sorok(4)
            .a_defaultVal = sorok(5)
            ' Val reads only a leading number and gives 0 for text it cannot read, so an
            ' unreadable count leaves the combo empty and hides every radio button.
            .combo_count = Val(sorok(6))
            .radio_count = .combo_count
            .combo_label1 = sorok(7)
            .combo_label2 = sorok(8)
            .combo_label3 = sorok(9)
            .combo_label4 = sorok(10)
            .combo_label5 = sorok(11)
            .combo_label6 = sorok(12)
            .combo_label7 = sorok(13)
            .combo_label8 = sorok(14)
            .combo_label9 = sorok(15)
            .combo_label10 = sorok(16)
            .combo_label11 = sorok(17)
            .combo_value1 = sorok(18)
            .combo_value2 = sorok(19)
            .combo_value3 = sorok(20)
            .combo_value4 = sorok(21)
            .combo_value5 = sorok(22)
            .combo_value6 = sorok(23)
            .combo_value7 = sorok(24)
            .combo_value8 = sorok(25)
            .combo_value9 = sorok(26)
            .combo_value10 = sorok(27)
            .combo_value11 = sorok(28)
            .radio_label1 = sorok(29)
            .radio_label2 = sorok(30)
            .radio_label3 = sorok(31)
            .radio_label4 = sorok(32)
            .radio_label5 = sorok(33)
            .radio_value1 = sorok(34)
            .radio_value2 = sorok(35)
            .radio_value3 = sorok(36)
            .radio_value4 = sorok(37)
            .radio_value5 = sorok(38)
            ' Val always reads "." as the decimal point, so these bounds do not depend on the
            ' machine's culture, unlike CDbl on the next line.
            .slider_min = Val(sorok(39))
            .slider_max = Val(sorok(40))
            ' Loadgamefile has already put the machine's decimal separator in line 42.
            .slider_szorzo = CDbl(sorok(41))
            .tag = ""

            ' Height of the frame: a heading, one row, or a second row for radios and sliders.
            Dim magassag As Integer = 48
            If .a_ShowType = "label" Then magassag = 32
            If .a_ShowType = "radio" Then magassag = 72
            If .a_ShowType = "slider" Then magassag = 92

            ' The page overflows when the frame's bottom would pass the visible tab area. For
            ' example, cur_Y 380 plus a slider height of 92 gives 472, which is more than a height
            ' of 450, so the slider opens a new page at cur_Y 10.
            If cur_Y + magassag > TabControl1.DisplayRectangle.Height Then
                cur_page = cur_page + 1
                ' cur_page counts from 1, while TabPages is indexed from 0, hence the cur_page - 1
                ' below. At least one page must already exist before the first call.
                TabControl1.TabPages.Add(Replace(Str(0), "%", CStr(cur_page)))
                cur_Y = 10
            End If

            .frame = New GroupBox()
            .frame.Location = New Point(cur_X, cur_Y)
            ' Subtracting 2 * cur_X gives the frame the same margin on the right as on the left.
            .frame.Size = New Size(TabControl1.DisplayRectangle.Width - 2 * cur_X, magassag)
            TabControl1.TabPages(cur_page - 1).Controls.Add(.frame)
            ' The 4 pixels leave a gap before the next frame.
            cur_Y = cur_Y + magassag + 4
            usedspace = cur_Y

            .Lbl = New Label()
            .Lbl.Text = .a_Label
            .Lbl.Location = New Point(8, 17)
            ' At 186 wide, starting at x 8, the label stops short of the input controls at x 200.
            .Lbl.Size = New Size(186, 16)
            .frame.Controls.Add(.Lbl)
            If .a_ShowType = "label" Then
                .Lbl.Location = New Point(8, 12)
                .Lbl.Size = New Size(.frame.Width - 16, 16)
                .Lbl.Font = New Font(.Lbl.Font, FontStyle.Bold)
            Else
                .descbtn = New Button()
                .descbtn.Text = "?"
                ' The description and the setting name travel in one string, joined by "%".
                .descbtn.Tag = .a_Description & "%" & .a_Name
                ' Both buttons are measured from the frame's right edge, so they stay aligned
                ' whatever the tab width is.
                .descbtn.Location = New Point(.frame.Width - 72, 13)
                .descbtn.Size = New Size(26, 23)
                AddHandler .descbtn.Click, AddressOf descb
                .frame.Controls.Add(.descbtn)
                .Defbtn = New Button()
                .Defbtn.Text = "Def"
                ' Handlers get the setting from this index into Zcvar, not from the button itself.
                .Defbtn.Tag = id
                .Defbtn.Location = New Point(.frame.Width - 44, 13)
                .Defbtn.Size = New Size(38, 23)
                AddHandler .Defbtn.Click, AddressOf SetDefaultValue
                .frame.Controls.Add(.Defbtn)
            End If

            Select Case .a_ShowType
                Case "text", "pathfind", "filefind", "colorname"
                    .textbox = New TextBox()
                    .textbox.Location = New Point(200, 14)
                    .textbox.Size = New Size(180, 20)
                    .frame.Controls.Add(.textbox)
                    If .a_ShowType <> "text" Then
                        ' Shrinking to 150 ends the box at x 350. The 26-wide button at 354 then
                        ' ends at 380, the same right edge as a full 180-wide text box.
                        .textbox.Width = 150
                        .pathbtn = New Button()
                        .pathbtn.Text = "..."
                        .pathbtn.Tag = id
                        .pathbtn.Location = New Point(354, 13)
                        .pathbtn.Size = New Size(26, 23)
                        If .a_ShowType = "pathfind" Then AddHandler .pathbtn.Click, AddressOf FindDocPathbtn
                        If .a_ShowType = "filefind" Then AddHandler .pathbtn.Click, AddressOf FindFilePathbtn
                        If .a_ShowType = "colorname" Then AddHandler .pathbtn.Click, AddressOf showColorcode
                        .frame.Controls.Add(.pathbtn)
                    End If

                Case "combo", "combo2"
                    .combobox = New ComboBox()
                    .combobox.Location = New Point(200, 14)
                    .combobox.Size = New Size(180, 21)
                    ' Entries 1-11 are lines 8-18, entries 12-16 the radio labels, lines 30-34.
                    For k As Integer = 1 To .combo_count
                        ' For k up to 11, sorok(6 + k) is combo_label1 to combo_label11. From 12
                        ' on, sorok(17 + k) is radio_label1 onward. For example, a count of 13
                        ' lists the 11 combo labels, then radio labels 1 and 2. This is the item
                        ' order that applyConfig maps SelectedIndex values onto.
                        If k <= 11 Then .combobox.Items.Add(sorok(6 + k)) Else .combobox.Items.Add(sorok(17 + k))
                    Next
                    .frame.Controls.Add(.combobox)

                Case "radio"
                    Dim gombok(4) As RadioButton
                    For k As Integer = 0 To 4
                        gombok(k) = New RadioButton()
                        gombok(k).Text = sorok(29 + k)
                        ' A spacing of 76 puts the five buttons at x 8, 84, 160, 236 and 312, each
                        ' 74 wide, on the second row.
                        gombok(k).Location = New Point(8 + 76 * k, 40)
                        gombok(k).Size = New Size(74, 24)
                        ' Buttons past the count stay hidden: other code touches all five.
                        gombok(k).Visible = k < .radio_count
                        .frame.Controls.Add(gombok(k))
                    Next
                    ' The array is only local, so each button is stored in its own named field.
                    .radio1 = gombok(0)
                    .radio2 = gombok(1)
                    .radio3 = gombok(2)
                    .radio4 = gombok(3)
                    .radio5 = gombok(4)
                    .removebtn = New Button()
                    .removebtn.Text = "X"
                    .removebtn.Tag = id
                    .removebtn.Location = New Point(.frame.Width - 44, 40)
                    .removebtn.Size = New Size(38, 23)
                    AddHandler .removebtn.Click, AddressOf RemoveBtn
                    .frame.Controls.Add(.removebtn)

                Case "slider", "numericupdown"
                    .checkbox1 = New CheckBox()
                    .checkbox1.Tag = id
                    .checkbox1.Location = New Point(200, 14)
                    .checkbox1.Size = New Size(18, 20)
                    .frame.Controls.Add(.checkbox1)
                    .textbox = New TextBox()
                    .frame.Controls.Add(.textbox)
                    If .a_ShowType = "slider" Then
                        AddHandler .checkbox1.CheckedChanged, AddressOf DisableEnableSL
                        .slider = New TrackBar()
                        .slider.Tag = id
                        .slider.Minimum = .slider_min
                        .slider.Maximum = .slider_max
                        .slider.TickStyle = TickStyle.None
                        ' The slider starts disabled. It is paired with the tickbox whose
                        ' CheckedChanged handler is wired above, and applyConfig writes a slider's
                        ' value only while that tickbox is ticked.
                        .slider.Enabled = False
                        .slider.Location = New Point(8, 40)
                        .slider.Size = New Size(300, 45)
                        AddHandler .slider.Scroll, AddressOf updateSldisplay
                        .frame.Controls.Add(.slider)
                        ' The read-only box, placed right of the slider (8 + 300 = 308), holds the
                        ' text that applyConfig converts and writes. The user cannot type into it,
                        ' so it changes only through code such as the Scroll handler.
                        .textbox.ReadOnly = True
                        .textbox.Location = New Point(316, 44)
                        .textbox.Size = New Size(64, 20)
                    Else
                        AddHandler .checkbox1.CheckedChanged, AddressOf DisableEnableNUD
                        .numUD = New NumericUpDown()
                        .numUD.Minimum = Val(sorok(42))
                        .numUD.Maximum = CDbl(sorok(43))
                        .numUD.Enabled = False
                        .numUD.Location = New Point(224, 14)
                        .numUD.Size = New Size(100, 20)
                        .frame.Controls.Add(.numUD)
                        ' ImportConfigfile passes the read value through this box.
                        .textbox.Visible = False
                    End If
            End Select
        End With

        ' Raising the count last keeps cvarcount equal to the number of fully built entries, and
        ' it becomes the id for the next call.
        cvarcount = cvarcount + 1
    End Sub

End Class
