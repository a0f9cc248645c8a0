' Loads button icons from a resources folder beside the executable, appends an exec command to an
' existing config file, detects the decimal separator from the current culture, and declares the
' Cvar record for one setting. loadpictures loads each image through the PicBuffer picture box and
' then hands it to one or more buttons. checkDecimalSeparator writes its result to the form's
' decimalSeparator field. autoexecKiterjeszt reads and rewrites the file through the form's oRead
' and oWrite fields, building the new line from ExecCommandPart1 and ExecCommandPart2.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only as a loading buffer: each Load gives it a new Image, so a button assigned earlier
    ''' keeps its own picture.
    ''' </summary>
    Friend WithEvents PicBuffer As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Used only as the target of the separator probe in checkDecimalSeparator.
    ''' </summary>
    Friend WithEvents TestTbar As System.Windows.Forms.TrackBar

    ''' <summary>
    ''' Under a comma culture this converts to 1.1, which CInt rounds to 1. Elsewhere the comma is
    ''' not read as a decimal point, so the conversion fails or gives a different number that can
    ''' fall outside TestTbar's range.
    ''' </summary>
    Private Const decimalCommaSample As String = "1,1"
    ''' <summary>
    ''' Holds the whole file text plus the appended command between the read and the rewrite.
    ''' </summary>
    Private autoexecTemp As String

    ''' <summary>
    ''' Every icon is optional: a missing file leaves that button's current image in place and
    ''' raises no error.
    ''' </summary>
    Private Sub loadpictures()

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\exit.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\exit.gif")
            Button1.Image = PicBuffer.Image
        End If

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\about.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\about.gif")
            Button3.Image = PicBuffer.Image
        End If

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\del.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\del.gif")
            Button9.Image = PicBuffer.Image
        End If

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\create.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\create.gif")
            Button5.Image = PicBuffer.Image
        End If

        ' One apply image is shared by two buttons.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\apply.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\apply.gif")
            Button11.Image = PicBuffer.Image
            Button8.Image = PicBuffer.Image
        End If


        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\save.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\save.gif")
            Button7.Image = PicBuffer.Image
        End If

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\clear.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\clear.gif")
            Button6.Image = PicBuffer.Image
        End If

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\check.gif") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\check.gif")
            Button4.Image = PicBuffer.Image
        End If

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\resources\flag2.jpg") Then
            PicBuffer.Load(My.Application.Info.DirectoryPath & "\resources\flag2.jpg")
            Button10.Image = PicBuffer.Image
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when FullPath does not exist, so the file is never created here. There is no
    ''' duplicate check, so each call appends another exec line. Example: a file holding "bind x"
    ''' becomes "bind x", a blank line, then ExecCommandPart1 &amp; CfgToExecute &amp;
    ''' ExecCommandPart2, and WriteLine adds a final newline.
    ''' </summary>
    Public Sub autoexecKiterjeszt(ByVal FullPath As String, ByVal CfgToExecute As String)

        If System.IO.File.Exists(FullPath) Then
            oRead = File.OpenText(FullPath)
            autoexecTemp = oRead.ReadToEnd
            oRead.Close()


            autoexecTemp &= vbNewLine
            autoexecTemp &= vbNewLine

            'Merge exec commands
            autoexecTemp &= ExecCommandPart1 & CfgToExecute & ExecCommandPart2


            ' CreateText truncates the file and writes the combined text back in full. The reader
            ' is closed first so the file is no longer open for reading.
            oWrite = File.CreateText(FullPath)
            oWrite.WriteLine(autoexecTemp)
            oWrite.Close()
        End If


    End Sub

    ''' <summary>
    ''' The separator stays "," only if converting decimalCommaSample and assigning it to TestTbar
    ''' both succeed. Any exception, from parsing or from a value outside the track bar's range,
    ''' switches it to ".".
    ''' </summary>
    Private Sub checkDecimalSeparator()

        ' Set before the probe so that a successful assignment leaves the comma in place.
        decimalSeparator = ","

        Try
            TestTbar.Value = CInt(CDbl(decimalCommaSample))
        Catch ex As Exception
            decimalSeparator = "."
        End Try
    End Sub

    ''' <summary>
    ''' Holds one setting's identity, its default value, and option data grouped by control kind.
    ''' The radio group has five label/value pairs and the combo group has eleven, together with
    ''' references to the controls built for the setting.
    ''' </summary>
    Structure Cvar

        Dim a_ID As Integer
        Dim a_Name As String
        Dim a_Label As String
        Dim a_Description As String
        Dim a_ShowType As String
        Dim a_prefix As String

        Dim a_defaultVal As String

        'slider
        Dim slider_min As Integer
        Dim slider_max As Integer
        Dim slider_szorzo As Double

        'Checkbox
        Dim check_label1 As String
        Dim check_label2 As String

        Dim check_value1 As String
        Dim check_value2 As String

        'Radiobuttons
        Dim radio_count As Integer

        Dim radio_label1 As String
        Dim radio_label2 As String
        Dim radio_label3 As String
        Dim radio_label4 As String
        Dim radio_label5 As String

        Dim radio_value1 As String
        Dim radio_value2 As String
        Dim radio_value3 As String
        Dim radio_value4 As String
        Dim radio_value5 As String


        'Combobox
        Dim combo_count As Integer

        Dim combo_label1 As String
        Dim combo_label2 As String
        Dim combo_label3 As String
        Dim combo_label4 As String
        Dim combo_label5 As String
        Dim combo_label6 As String
        Dim combo_label7 As String
        Dim combo_label8 As String
        Dim combo_label9 As String
        Dim combo_label10 As String
        Dim combo_label11 As String

        Dim combo_value1 As String
        Dim combo_value2 As String
        Dim combo_value3 As String
        Dim combo_value4 As String
        Dim combo_value5 As String
        Dim combo_value6 As String
        Dim combo_value7 As String
        Dim combo_value8 As String
        Dim combo_value9 As String
        Dim combo_value10 As String
        Dim combo_value11 As String

        'GUI elemek
        Dim frame As GroupBox
        Dim numUD As NumericUpDown
        Dim combobox As ComboBox

        Dim checkbox1 As CheckBox

        Dim Lbl As Label

        Dim pathbtn As Button

        Dim radio1 As RadioButton
        Dim radio2 As RadioButton
        Dim radio3 As RadioButton
        Dim radio4 As RadioButton
        Dim radio5 As RadioButton
        Dim radio6 As RadioButton

        Dim removebtn As Button

        Dim textbox As TextBox

        Dim slider As TrackBar

        Dim descbtn As Button
        Dim Defbtn As Button

        Dim tag As String

    End Structure

End Class
