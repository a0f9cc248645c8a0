<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: start the tweaker through its default instance, call its private methods, and
''' answer the modal dialogs it opens.
''' </summary>
Module Tweaker

    ReadOnly Property Dir As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        End Get
    End Property

    ''' <summary>A new empty folder for one test's files.</summary>
    Function NewFolder(ByVal name As String) As String
        Dim p As String = Path.Combine(Dir, name)
        If Directory.Exists(p) Then Directory.Delete(p, True)
        Directory.CreateDirectory(p)
        Return p
    End Function

    ''' <summary>
    ''' Starts the tweaker as the program does: a fresh default instance Form1, shown, so that
    ''' Form1_Load reads the settings and game file beside the program. settings.set left by an
    ''' earlier test is removed first unless it is kept.
    ''' </summary>
    Function Start(Optional ByVal keepSettings As Boolean = False) As Global.idTech345TW.Form1
        If Not keepSettings Then File.Delete(Path.Combine(Dir, "settings.set"))
        ' Mono's file dialogs open in the folder they showed last (~/.mono/mwf_config), or, when that
        ' folder is gone, in ~/Desktop after an error message: here they open beside the program.
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, New Object() {"FileDialog", "LastFolder", Dir})
        Shown.Clear()
        valaszok.Clear()                                      ' answers a failed test left unused
        With Global.idTech345TW.My.MyProject.Forms
            .Form1 = Nothing
            .Form2 = Nothing
            .Form3 = Nothing
            .Form4 = Nothing
            .Form5 = Nothing
            .Form1.Show()
            Return .Form1
        End With
    End Function

    Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, args)
    End Function

    Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).SetValue(target, value)
    End Sub

    Private ReadOnly valaszok As New Queue(Of String)
    Private WithEvents Ora As Timer
    ''' <summary>Captions and texts shown by the dialogs answered so far.</summary>
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' Queues answers to the modal dialogs that come next, in order: the caption of the button
    ''' to press, or "=text" to type text into the dialog's box and press OK. A timer ticks in
    ''' the dialog's own message loop.
    ''' </summary>
    Sub Answer(ByVal ParamArray answers() As String)
        For Each a As String In answers
            valaszok.Enqueue(a)
        Next
        If Ora Is Nothing Then
            Ora = New Timer()
            Ora.Interval = 50
        End If
        Ora.Start()
    End Sub

    Private Sub Ora_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ora.Tick
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso valaszok.Count > 0 Then
                Dim a As String = valaszok.Dequeue()
                ' Mono's message box draws its text itself and keeps it in msgbox_text.
                Dim szoveg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                Shown.Add(f.Text & "|" & If(szoveg IsNot Nothing, szoveg.GetValue(f), String.Join("|", (From c As Control In f.Controls Select c.Text))))
                If a.StartsWith("=") Then
                    ' An input box's text box, or a file dialog's file name box.
                    For Each c As Control In f.Controls
                        If TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown) Then c.Text = a.Substring(1)
                    Next
                    f.AcceptButton.PerformClick()
                Else
                    For Each c As Control In f.Controls
                        If TypeOf c Is Button AndAlso c.Text = a Then
                            CType(c, Button).PerformClick()
                            Exit For
                        End If
                    Next
                End If
                Exit For
            End If
        Next
        If valaszok.Count = 0 Then Ora.Stop()
    End Sub

End Module
