Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own windows as a user does: the main window that My.Forms makes, keys
''' typed into the display, and answers to the modal dialogs the program opens.
''' </summary>
Module Ui
    Private ReadOnly SettingsHome As String = MakeSettingsHome()
    Private ReadOnly KeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)

    ' Saved settings go to a folder of this test run, never to the user's own. Mono keeps its
    ' file dialog's last folder below HOME, which test.runsettings points at the tests' own home;
    ' it starts empty, as a folder of an earlier run may be gone.
    Private Function MakeSettingsHome() As String
        Dim home = Environment.GetEnvironmentVariable("HOME")
        If IO.Path.GetFileName(home) = "calc-tests-home" AndAlso IO.Directory.Exists(home) Then IO.Directory.Delete(home, True)
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "calc-tests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", dir)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        Return dir
    End Function

    ''' <summary>The main window with default settings, as the program starts it.</summary>
    Function StartCalculator() As Calculator
        Assert.True(IO.Directory.Exists(SettingsHome))
        Global.Calc.My.MySettings.Default.Reset()
        Global.Calc.My.MyProject.Forms.Calculator = Nothing
        Dim calc = Global.Calc.My.MyProject.Forms.Calculator
        calc.Show()
        Return calc
    End Function

    Function Display(calc As Calculator) As String
        Return calc.Controls("CalcField").Text
    End Function

    ''' <summary>Types the characters into the display, as the keyboard does.</summary>
    Sub Type(calc As Calculator, keys As String)
        For Each c In keys
            KeyPress.Invoke(calc.Controls("CalcField"), {New KeyPressEventArgs(c)})
        Next
    End Sub

    ''' <summary>
    ''' Answers the next modal windows the program opens, one action each, in order. Returns the
    ''' list of the answered windows' titles, filled as they are answered.
    ''' </summary>
    Function Answer(ParamArray answers As Action(Of Form)()) As List(Of String)
        Dim titles As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not seen.Contains(x))
                               If f Is Nothing Then Return
                               seen.Add(f)
                               titles.Add(f.Text)
                               Dim act = pending.Dequeue()
                               If pending.Count = 0 Then t.Dispose()
                               act(f)
                           End Sub
        t.Start()
        Return titles
    End Function

    ''' <summary>Clicks the button with this caption: Yes, No, OK, Cancel, Save, Open...</summary>
    Function Press(caption As String) As Action(Of Form)
        Return Sub(f) Controls(f).OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
    End Function

    ''' <summary>Types a path into a file dialog and confirms it.</summary>
    Function ChooseFile(path As String) As Action(Of Form)
        Return Sub(f)
                   Controls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Controls(f).OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>The text a message box shows.</summary>
    Function Message(f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    Function Controls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Controls(k)))
    End Function
End Module
