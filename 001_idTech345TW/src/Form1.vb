' Form1 sets up a generated configuration-editor window. Load reads a settings file with a fixed
' line order into shared fields, turns the leading token on each save-path prefix into a
' special-folder path, loads the other settings, and then loads the game file that defines the
' variables. The order matters: loadParameters must run first because it fills the path fields and
' CurrentLanguageFile that later steps read. The window starts with a title and a header line in
' ConfigFile. It can also reset every variable to its default and then import an existing config
' file over those defaults.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set during Load and shown on Form5's label.
    ''' </summary>
    Dim internalVersion As String
    Dim presetNotesLine As String
    ''' <summary>
    ''' cvarcount sets the upper bound of SetAllToDefault's loop. The page and position counters are
    ''' reset to 1, 10, 10 and 10 before Loadgamefile runs.
    ''' </summary>
    Public cvarcount, cur_page, cur_X, cur_Y, usedspace As Integer
    Dim temp3 As String
    ''' <summary>
    ''' Holds indexes 0 to 38. Str(1) prefixes the header line, and Str(2) is the message shown when
    ''' the settings file is missing.
    ''' </summary>
    Public Str(38) As String
    Dim CurrentLanguageFile As String
    ''' <summary>
    ''' Shared reader that only loadParameters uses; it is opened and closed inside that method.
    ''' </summary>
    Dim oRead As System.IO.StreamReader
    Dim macskakorom As Boolean
    Dim Elvalaszto As String
    Public EnableAutomaticPath As Boolean
    Dim GamefileVersion, ApplicationName, Version, URL As String 'Gamefileban foglalt statusok
    ''' <summary>
    ''' Each part1 value may start with a four-character folder token that Load expands. The part2
    ''' values are stored exactly as read.
    ''' </summary>
    Public ConfigSavePath1part1, ConfigSavePath1part2, ConfigSavePath2part1, ConfigSavePath2part2 As String
    Public LoginRequired As Boolean
    Dim gamefilepath, defaultProfilePathAndName, presetVersion As String
    Public kiterjesztes As String
    Dim kommentString As String
    Public LoginRequired2 As Boolean
    Dim egyenloKarakter As String
    Public DefaultFilename As String
    Public extendAutoexec As Boolean
    Dim ExecCommandPart1, ExecCommandPart2 As String
    Dim sliderTemp As String
    Public InGameLoginName As String

    ''' <summary>
    ''' Load sets these to False and an empty string. The import branch at the end of Load runs only
    ''' if code called in between sets UE3like to True.
    ''' </summary>
    Dim UE3like As Boolean
    Dim UE3like_CfgPath As String
    Dim EnablePresetNotes As Boolean

    Friend WithEvents ConfigFile As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        checkDecimalSeparator()
        UE3like = False
        UE3like_CfgPath = ""
        internalVersion = "1.0.2.4"
        Form5.Label1.Text = "Created with TweakerCreator " & internalVersion

        loadpictures()
        ' Setting the maximum and minimum size to the current size fixes the window size.
        Me.MaximumSize = Me.Size
        Me.MinimumSize = Me.Size

        ' The icon is optional, so the default form icon stays when icon.ico is absent.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\icon.ico") Then
            Me.Icon = New System.Drawing.Icon(My.Application.Info.DirectoryPath & "\icon.ico")
        End If

        ' Must come before the token checks below, because it fills ConfigSavePath1part1 and
        ' ConfigSavePath2part1.
        loadParameters()

        ' Each token is replaced by a special-folder path, and the text from character 5 on is
        ' kept. For example, "*01*\Game\cfg" becomes the ApplicationData folder followed by
        ' "\Game\cfg". After a replacement the string no longer starts with "*", so no later check
        ' matches. A string shorter than four characters, or one with no token, is left unchanged.
        If Mid(ConfigSavePath1part1, 1, 4) = "*01*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*02*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*03*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*04*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*05*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*06*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*07*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*08*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*09*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*10*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.Programs) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*11*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & Mid(ConfigSavePath1part1, 5)
        End If
        If Mid(ConfigSavePath1part1, 1, 4) = "*12*" Then
            ConfigSavePath1part1 = Environment.GetFolderPath(Environment.SpecialFolder.System) & Mid(ConfigSavePath1part1, 5)
        End If

        ' Same token expansion for the second save path. Its part2 is not touched.
        If Mid(ConfigSavePath2part1, 1, 4) = "*01*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*02*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*03*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*04*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*05*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*06*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*07*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*08*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*09*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*10*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.Programs) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*11*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & Mid(ConfigSavePath2part1, 5)
        End If
        If Mid(ConfigSavePath2part1, 1, 4) = "*12*" Then
            ConfigSavePath2part1 = Environment.GetFolderPath(Environment.SpecialFolder.System) & Mid(ConfigSavePath2part1, 5)
        End If

        loadSettings()

        Me.Text = ApplicationName
        ' Builds the first line as kommentString, then Str(1), then the name, a space, the version
        ' and CRLF. For example, with "//", "Tweak" and "1.0" the line is "//" & Str(1) & "Tweak
        ' 1.0".
        ConfigFile.Text = kommentString & Str(1) & ApplicationName & " " & Version & vbCrLf
        cur_page = 1
        usedspace = 10
        cur_X = 10
        cur_Y = 10

        ' CurrentLanguageFile was set in loadParameters to the game file path under the executable
        ' folder.
        Loadgamefile(CurrentLanguageFile, False)

        clearAll()

        ' Every variable is reset before the import. Any value the imported file does not set
        ' therefore stays at its default and does not carry over from the game file load.
        If UE3like = True Then
            SetAllToDefault()
            If System.IO.File.Exists(UE3like_CfgPath) Then
                ImportConfigfile(UE3like_CfgPath)
            End If
        End If

    End Sub

    Private Sub SetAllToDefault()
        ' Does nothing when cvarcount is 0.
        For ii As Integer = 0 To (cvarcount - 1)
            SetCvarToDefault(ii)
        Next
    End Sub

    Private Sub loadParameters()
        ' Every ReadLine takes the next line, so the file's line order must match this sequence
        ' exactly. If the file is short, ReadLine returns Nothing, none of the comparisons below
        ' match, and the flags keep their current values.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\alapbeallitasok.tws") = True Then

            oRead = System.IO.File.OpenText(My.Application.Info.DirectoryPath & "\alapbeallitasok.tws")
            kommentString = oRead.ReadLine

            GamefileVersion = oRead.ReadLine
            ApplicationName = oRead.ReadLine
            Version = oRead.ReadLine
            URL = oRead.ReadLine
            ' This sentinel value hides Button4 and moves and widens Button10 to fill its place.
            If URL = "*******NOWEBPAGE*" Then
                Button4.Visible = False
                Button10.Left = Button4.Left
                Button10.Width = 264
            End If
            ' The line is appended to the executable folder with no separator added, so it has to
            ' start with a path separator, for example "\game.txt".
            gamefilepath = My.Application.Info.DirectoryPath & oRead.ReadLine
            CurrentLanguageFile = gamefilepath
            defaultProfilePathAndName = oRead.ReadLine
            presetVersion = oRead.ReadLine
            kiterjesztes = oRead.ReadLine
            Elvalaszto = oRead.ReadLine

            temp3 = oRead.ReadLine
            ' Only this exact value hides the two preset buttons and widens Button11. Any other
            ' value leaves them as designed.
            If temp3 = "presetsNem" Then
                Button8.Visible = False
                Button7.Visible = False
                Button11.Width = 268
            End If

            ' In each of the flag pairs below, a value that matches neither expected string leaves
            ' the field unchanged.
            temp3 = oRead.ReadLine
            If temp3 = "macskaIgen" Then
                macskakorom = True
            ElseIf temp3 = "macskaNem" Then
                macskakorom = False
            End If

            temp3 = oRead.ReadLine
            If temp3 = "login1I" Then
                LoginRequired = True
            ElseIf temp3 = "login1N" Then
                LoginRequired = False
            End If

            temp3 = oRead.ReadLine
            If temp3 = "login2I" Then
                LoginRequired2 = True
            ElseIf temp3 = "login2N" Then
                LoginRequired2 = False
            End If

            temp3 = oRead.ReadLine
            If temp3 = "automataY" Then
                EnableAutomaticPath = True
            ElseIf temp3 = "automataN" Then
                EnableAutomaticPath = False
            End If

            ' Four consecutive lines: the prefix and suffix for the first save path, then the same
            ' for the second.
            ConfigSavePath1part1 = oRead.ReadLine
            ConfigSavePath1part2 = oRead.ReadLine
            ConfigSavePath2part1 = oRead.ReadLine
            ConfigSavePath2part2 = oRead.ReadLine
            egyenloKarakter = oRead.ReadLine
            DefaultFilename = oRead.ReadLine

            temp3 = oRead.ReadLine
            If temp3 = "AddIgen" Then
                extendAutoexec = True
            ElseIf temp3 = "AddNem" Then
                extendAutoexec = False
            End If

            ExecCommandPart1 = oRead.ReadLine
            ExecCommandPart2 = oRead.ReadLine

            ' The field stays unchanged when the line is neither of the two values.
            presetNotesLine = oRead.ReadLine
            If presetNotesLine = "PresetNotes_true" Then
                EnablePresetNotes = True
            End If

            If presetNotesLine = "PresetNotes_false" Then
                EnablePresetNotes = False
            End If


            oRead.Close()
        Else
            ' Closes this form and Form2. Load then resumes after loadParameters returns, with the
            ' remaining fields unset.
            MessageBox.Show(Str(2))
            Me.Close()
            Form2.Close()

        End If

    End Sub

End Class
