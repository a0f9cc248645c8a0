''' <summary>
''' Saves the current configuration through Form1.writeConfig, either to a file picked in a save
''' dialog or automatically to folders built from Form1's path parts, login name, DefaultFilename
''' and kiterjesztes. The automatic handler checks up to four targets in order: the per-user first
''' path, the per-user second path, the first path without a login folder, and the second path
''' without one. For each target whose file already exists, it asks whether to back up and
''' overwrite, to write under another name, or to skip. The login name, last saved folder and prompt
''' strings live on Form1, and both save routes end by hiding the form, not closing it.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' Reset to False at the start of each automatic save, and set True only by writes in the
    ''' login-required first-path block; second-path and non-login writes leave it unchanged.
    ''' </summary>
    Public sikerult As Boolean = False
    Private loginName As String
    ''' <summary>
    ''' The alternative filename typed after answering No; it keeps its value across the four target
    ''' blocks within one click.
    ''' </summary>
    Private temp2 As String
    Private msgAnswer As String
    ''' <summary>
    ''' Keeps the original base name inside makeBackup, because the filename parameter is extended
    ''' while a free backup name is searched for.
    ''' </summary>
    Private filenametemp As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Shows the file dialog, writes the config if the user confirms, and hides this form.
        savemanual()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The automatic-save button is shown only when Form1 allows automatic paths, so
        ' Button2_Click cannot run otherwise.
        If Form1.EnableAutomaticPath = False Then
            Button2.Visible = False
        End If
        ' Setting the minimum and maximum to the current size locks the window so it cannot be
        ' resized.
        Me.MaximumSize = Me.Size
        Me.MinimumSize = Me.Size
        Me.Icon = Form1.Icon
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Clears the result flag, login name, answer and alternative name so values from an
        ' earlier click cannot leak into this one.
        sikerult = False
        Form1.InGameLoginName = ""
        msgAnswer = ""
        temp2 = ""

        If Form1.LoginRequired Then 'save to user 1 path
            ' An empty answer, which InputBox also returns on Cancel, skips this target and leaves
            ' InGameLoginName empty, so the second-path block asks again.
            loginName = InputBox(Form1.Str(31))
            If loginName <> "" Then
                Form1.InGameLoginName = loginName
                ' Target is part1\login\part2\DefaultFilename plus kiterjesztes; only an existing
                ' file triggers the overwrite prompt.
                If System.IO.File.Exists(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes) Then
                    msgAnswer = MessageBox.Show(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes + Form1.Str(35), Form1.Str(34), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                    ' Cancel matches neither test, so nothing is written to this folder.
                    If msgAnswer = DialogResult.Yes Then
                        ' The existing file is renamed to a backup name before writing, so its old
                        ' content survives the overwrite.
                        makeBackup(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2, Form1.DefaultFilename, Form1.kiterjesztes)
                        Form1.writeConfig(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
                        sikerult = True
                    End If
                    ' No leaves the default file untouched and writes to a user-named file in the
                    ' same folder instead.
                    If msgAnswer = DialogResult.No Then 'save with other filename
                        temp2 = InputBox(Form1.Str(36))
                        If temp2 <> "" Then
                            ' Ensures the typed name ends with the extension; with kiterjesztes
                            ' ".cfg", "mine" becomes "mine.cfg", "x.cfg" stays as is, and "a"
                            ' (shorter than the extension) becomes "a.cfg". The length test keeps
                            ' Mid from receiving a start position below 1, which would raise an
                            ' error.
                            If Len(temp2) >= Len(Form1.kiterjesztes) Then
                                If Mid(temp2, Len(temp2) + 1 - Len(Form1.kiterjesztes)) <> Form1.kiterjesztes Then
                                    temp2 = temp2 + Form1.kiterjesztes
                                End If
                            Else
                                temp2 = temp2 + Form1.kiterjesztes
                            End If

                            Form1.writeConfig(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2 + "\" + temp2)
                            sikerult = True
                        End If
                        ' Passes the default file's path and the new name to autoexecKiterjeszt
                        ' only when a new name was actually entered.
                        If Form1.extendAutoexec Then
                            If temp2 <> "" Then
                                Form1.autoexecKiterjeszt(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes, temp2)
                            End If
                        End If

                    End If


                Else
                    ' No file exists yet, so it is written directly without asking.
                    Form1.writeConfig(Form1.ConfigSavePath1part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath1part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)

                    sikerult = True
                End If
            End If
        End If

        ' Second per-user location; it runs only when ConfigSavePath2part1 is set, and it reuses
        ' the login name from the first block when there is one.
        If Form1.LoginRequired2 Then 'save to user 2 path
            If Form1.ConfigSavePath2part1 <> "" Then
                ' With a name already entered, the user is not asked twice; otherwise the prompt
                ' appears here.
                If Form1.InGameLoginName <> "" Then
                    loginName = Form1.InGameLoginName
                End If
                If Form1.InGameLoginName = "" Then
                    loginName = InputBox(Form1.Str(31))
                End If
                ' An empty name skips this target entirely.
                If loginName <> "" Then
                    Form1.InGameLoginName = loginName
                    If System.IO.File.Exists(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes) Then
                        msgAnswer = MessageBox.Show(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes + Form1.Str(35), Form1.Str(34), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                        ' Same Yes/No/Cancel handling as the first path, except that sikerult is
                        ' not set here.
                        If msgAnswer = DialogResult.Yes Then
                            makeBackup(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2, Form1.DefaultFilename, Form1.kiterjesztes)
                            Form1.writeConfig(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
                        End If
                        If msgAnswer = DialogResult.No Then 'save with other filename
                            temp2 = InputBox(Form1.Str(36))
                            If temp2 <> "" Then
                                If Len(temp2) >= Len(Form1.kiterjesztes) Then
                                    If Mid(temp2, Len(temp2) + 1 - Len(Form1.kiterjesztes)) <> Form1.kiterjesztes Then
                                        temp2 = temp2 + Form1.kiterjesztes
                                    End If
                                Else
                                    temp2 = temp2 + Form1.kiterjesztes
                                End If

                                Form1.writeConfig(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2 + "\" + temp2)
                            End If
                            If Form1.extendAutoexec Then
                                If temp2 <> "" Then
                                    Form1.autoexecKiterjeszt(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes, temp2)
                                End If
                            End If
                        End If
                    Else
                        Form1.writeConfig(Form1.ConfigSavePath2part1 + "\" + Form1.InGameLoginName + "\" + Form1.ConfigSavePath2part2 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
                    End If
                End If
            End If
        End If

        ' Without login folders the file goes straight into ConfigSavePath1part1.
        If Form1.LoginRequired = False Then
            If System.IO.File.Exists(Form1.ConfigSavePath1part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes) Then
                msgAnswer = MessageBox.Show(Form1.ConfigSavePath1part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes + Form1.Str(35), Form1.Str(34), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                If msgAnswer = DialogResult.Yes Then
                    makeBackup(Form1.ConfigSavePath1part1, Form1.DefaultFilename, Form1.kiterjesztes)
                    Form1.writeConfig(Form1.ConfigSavePath1part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
                End If
                If msgAnswer = DialogResult.No Then 'save with other filename
                    temp2 = InputBox(Form1.Str(36))
                    If temp2 <> "" Then
                        If Len(temp2) >= Len(Form1.kiterjesztes) Then
                            If Mid(temp2, Len(temp2) + 1 - Len(Form1.kiterjesztes)) <> Form1.kiterjesztes Then
                                temp2 = temp2 + Form1.kiterjesztes
                            End If
                        Else
                            temp2 = temp2 + Form1.kiterjesztes
                        End If
                        Form1.writeConfig(Form1.ConfigSavePath1part1 + "\" + temp2)
                    End If
                    If Form1.extendAutoexec Then
                        If temp2 <> "" Then
                            Form1.autoexecKiterjeszt(Form1.ConfigSavePath1part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes, temp2)
                        End If
                    End If
                End If
            Else
                Form1.writeConfig(Form1.ConfigSavePath1part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
            End If

        End If
        ' The second flat location is used only when a second path is configured and no login is
        ' required for it.
        If Form1.ConfigSavePath2part1 <> "" Then
            If Form1.LoginRequired2 = False Then
                If System.IO.File.Exists(Form1.ConfigSavePath2part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes) Then
                    msgAnswer = MessageBox.Show(Form1.ConfigSavePath2part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes + Form1.Str(35), Form1.Str(34), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                    If msgAnswer = DialogResult.Yes Then
                        makeBackup(Form1.ConfigSavePath2part1, Form1.DefaultFilename, Form1.kiterjesztes)
                        Form1.writeConfig(Form1.ConfigSavePath2part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
                    End If
                    If msgAnswer = DialogResult.No Then 'save with other filename
                        temp2 = InputBox(Form1.Str(36))
                        If temp2 <> "" Then
                            If Len(temp2) >= Len(Form1.kiterjesztes) Then
                                If Mid(temp2, Len(temp2) + 1 - Len(Form1.kiterjesztes)) <> Form1.kiterjesztes Then
                                    temp2 = temp2 + Form1.kiterjesztes
                                End If
                            Else
                                temp2 = temp2 + Form1.kiterjesztes
                            End If
                            Form1.writeConfig(Form1.ConfigSavePath2part1 + "\" + temp2)
                        End If
                        If Form1.extendAutoexec Then
                            If temp2 <> "" Then
                                Form1.autoexecKiterjeszt(Form1.ConfigSavePath2part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes, temp2)
                            End If
                        End If
                    End If
                Else
                    Form1.writeConfig(Form1.ConfigSavePath2part1 + "\" + Form1.DefaultFilename + Form1.kiterjesztes)
                End If
            End If
        End If

        ' Hiding rather than closing keeps the form instance, including sikerult, available to
        ' callers.
        Me.Visible = False
    End Sub
    Sub savemanual()
        ' The dialog is pre-filled with the default name, a filter limited to kiterjesztes, and a
        ' localized title.
        SaveFileDialog1.FileName = Form1.DefaultFilename + Form1.kiterjesztes
        SaveFileDialog1.Filter = Form1.Str(20) + " (*" + Form1.kiterjesztes + ")|*" + Form1.kiterjesztes
        ' Starts in the application folder unless an earlier manual save in this session recorded
        ' a folder on Form1.
        SaveFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        If Form1.lastSavedPath <> "" Then
            SaveFileDialog1.InitialDirectory = Form1.lastSavedPath
        End If
        SaveFileDialog1.DefaultExt = Form1.kiterjesztes
        SaveFileDialog1.Title = Form1.Str(32)
        ' Cancel writes nothing, yet the form is still hidden below.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Stores the chosen file's folder, which is used later as the starting location.
            Form1.lastSavedPath = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
            Form1.writeConfig(SaveFileDialog1.FileName)
        End If

        Me.Visible = False
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Renames an existing path\filename+kiterjesztes to the first free backup name, so earlier
    ''' backups are never overwritten. For example, if "def Backup.cfg" already exists, the loop
    ''' tries "def Backup!.cfg", then "def Backup!!.cfg", and the original is renamed to the first
    ''' of these that does not exist.
    ''' </summary>
    Private Sub makeBackup(ByVal path As String, ByVal filename As String, ByVal kiterjesztes As String)
        ' With no existing file there is nothing to preserve, and the method does nothing.
        If System.IO.File.Exists(path + "\" + filename + kiterjesztes) Then
            filenametemp = filename
            filename = filename + " Backup"
            While System.IO.File.Exists(path + "\" + filename + kiterjesztes) = True
                filename = filename + "!"
            End While
            Rename(path + "\" + filenametemp + kiterjesztes, path + "\" + filename + kiterjesztes)
        End If
    End Sub
End Class
