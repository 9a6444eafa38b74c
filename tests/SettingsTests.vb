Imports System.Drawing
Imports System.Reflection
Imports MySettings = Calc.My.MySettings
Imports MyProject = Calc.My.MyProject

''' <summary>
''' Checks how the calculator uses its saved user settings. Tests change settings through the
''' Settings dialog or directly, save them, and start a fresh main window with Restart to see what
''' is applied at once and what only after a new start. Dialogs opened by menu clicks are driven by
''' a handler given to Answer before the click. Colours are compared by one pixel of the swatch
''' images. Help, link and exit behaviour are observed from outside: recorder scripts note how
''' programs get launched, and a separate STA thread runs the message loop until it ends.
''' </summary>
Public Class SettingsTests
    ''' <summary>Starts the program again: the saved settings are read back and a new main window opens.</summary>
    Private Shared Function Restart() As Calculator
        ' Reload first drops any unsaved in-memory change and reads back the stored values. The
        ' old default form is then set to Nothing, so the next My.Forms read builds a new window
        ' that starts from those values.
        MySettings.Default.Reload()
        MyProject.Forms.Calculator = Nothing
        Dim calc = MyProject.Forms.Calculator
        calc.Show()
        Return calc
    End Function

    ''' <summary>The colour of a one-colour swatch image.</summary>
    Private Shared Function Colour(img As Image) As Color
        ' Reads only the top-left pixel, so the image must be a single-colour Bitmap; any other
        ' image type fails the cast.
        Return CType(img, Bitmap).GetPixel(0, 0)
    End Function

    ''' <summary>Opens Settings from the menu and lets the action drive the dialog (it must close it).</summary>
    Private Shared Sub InSettings(calc As Calculator, act As Action(Of Settings))
        ' The handler is registered before the click so it is ready when the dialog opens. The
        ' click only returns once the action has closed the dialog.
        Answer(Sub(f) act(CType(f, Settings)))
        calc.MenuSetting.PerformClick()
    End Sub

    ''' <summary>A script that adds the argument it is started with as a line to a file; returns that file.</summary>
    Private Shared Function Recorder(dir As String, name As String) As String
        Dim script = IO.Path.Combine(dir, name), out = script & ".out"
        ' The script appends its first argument, followed by a newline, to name.out beside it.
        ' Started with no argument, it writes just an empty line.
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> '" & out & "'" & vbLf)
        ' The file has to be marked executable before anything can start it as a program.
        Process.Start("chmod", "+x '" & script & "'").WaitForExit()
        Return out
    End Function

    Private Shared Function WaitForFile(path As String) As String
        For i = 1 To 100
            ' Polls up to 100 × 50 ms, about five seconds. An existing but empty file counts as
            ' not written yet, and Nothing comes back on timeout.
            If IO.File.Exists(path) AndAlso IO.File.ReadAllText(path) <> "" Then Return IO.File.ReadAllText(path)
            Threading.Thread.Sleep(50)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub StartOpensInDecimalWithTheSavedSettings()
        StartCalculator()
        ' The calculator is started first so the settings are loaded. Save then persists these
        ' values, and Restart must apply them.
        MySettings.Default.CalculatorBckG = "5"
        MySettings.Default.ButtonsBckG = "4"
        MySettings.Default.Fonts = New Font("Arial", 14)
        MySettings.Default.Save()
        Dim calc = Restart()
        Assert.True(calc.MenuViewDec.Checked)
        Assert.StartsWith("DECIMAL MODE", calc.TextBoxOPList.Text.Trim())
        Assert.Equal("Ready", calc.ToolStripStatusLabel.Text)
        ' The tests expect saved index 5 to give PictureBoxOrange's colour and button index 4 to
        ' give PictureBoxBTNGreen's.
        Assert.Equal(Colour(calc.PictureBoxOrange.BackgroundImage), Colour(calc.BackgroundImage))
        Assert.Equal(Colour(calc.PictureBoxBTNGreen.BackgroundImage), Colour(calc.Calc7.BackgroundImage))
        Assert.Equal(14, calc.TextBoxOPList.Font.Size)
    End Sub

    <Fact>
    Public Sub SettingsShowValidateAndApplyAtOnceAndAreKept()
        Dim calc = StartCalculator()
        ' Everything seen inside the dialog is copied into these locals, because the asserts run
        ' only after the dialog has closed.
        Dim shown As String = Nothing, marked As String = Nothing, okWhenMarked = True, previewBold = False, preview As Color, sample As Color
        InSettings(calc, Sub(s)
                             shown = s.ConversionValue.Text & "|" & s.ComboBoxLang.Text & "|" & s.LabelFont.Font.Name
                             ' Text that is not numeric must both mark the field through
                             ' ErrorProvider1 and disable OK; "2.5" then makes it valid again.
                             s.ConversionValue.Text = "abc"
                             marked = s.ErrorProvider1.GetError(s.ConversionValue)
                             okWhenMarked = s.ButtonSettingsOK.Enabled
                             s.ConversionValue.Text = "2.5"
                             s.TabControlSetting.SelectedTab = s.TabPageBCKG
                             ' One step forward on each colour arrow must repaint the dialog's own
                             ' background and the button sample straight away.
                             s.ButtonWCForw.PerformClick()
                             s.ButtonBCForw.PerformClick()
                             preview = Colour(s.BackgroundImage)
                             sample = Colour(s.ButtonSample.BackgroundImage)
                             ' Registered before ButtonFont is clicked, so it answers the font
                             ' dialog that click opens. It picks Bold in the style list and
                             ' confirms.
                             Answer(Sub(fd)
                                        Controls(fd).OfType(Of ListBox)().First(Function(l) l.Items.Contains("Bold")).SelectedItem = "Bold"
                                        Press("OK")(fd)
                                    End Sub)
                             s.TabControlSetting.SelectedTab = s.TabPageFonts
                             s.ButtonFont.PerformClick()
                             previewBold = s.LabelFont.Font.Bold
                             s.ButtonSettingsOK.PerformClick()
                         End Sub)
        ' The dialog shows the stored default rate as text and the language by its display name,
        ' not its code.
        Assert.Equal("1936,27|English|" & calc.TextBoxOPList.Font.Name, shown)
        Assert.Equal("This value must be numeric!", marked)
        Assert.False(okWhenMarked)
        Assert.True(previewBold)
        Assert.Equal(Colour(calc.PictureBoxCopper.BackgroundImage), preview)
        Assert.Equal(Colour(calc.PictureBoxBTNBlue.BackgroundImage), sample)
        ' The first pass checks the window already running, which proves the changes apply at
        ' once. The second pass checks a restarted window, which proves they were saved. In both,
        ' 4 × 2.5 = 10.
        For Each restarted In {False, True}
            If restarted Then calc = Restart()
            Assert.Equal(preview, Colour(calc.BackgroundImage))
            Assert.Equal(sample, Colour(calc.Calc7.BackgroundImage))
            Assert.True(calc.TextBoxOPList.Font.Bold)
            Type(calc, "4")
            calc.MenuConv.PerformClick()
            Assert.Equal("10", Display(calc))
        Next
    End Sub

    <Fact>
    Public Sub SettingsCancelChangesNothing()
        Dim calc = StartCalculator()
        InSettings(calc, Sub(s)
                             s.ConversionValue.Text = "3"
                             s.TabControlSetting.SelectedTab = s.TabPageBCKG
                             s.ButtonWCForw.PerformClick()
                             s.TabControlSetting.SelectedTab = s.TabPageLang
                             s.ComboBoxLang.SelectedItem = "Italiano"
                             ' Cancel follows changes to the rate, the colour and the language.
                             ' None of them may reach the window or the store.
                             s.ButtonSCRCancel.PerformClick()
                         End Sub)
        Dim lang As String = Nothing
        Answer(Sub(f)
                   lang = CType(f, Settings).ComboBoxLang.Text
                   Press("Cancel")(f)
               End Sub)
        ' Opening Settings again from the toolbar must show the stored language, not the one
        ' picked before Cancel.
        calc.ToolStripButtonSetting.PerformClick()
        Assert.Equal("English", lang)
        Assert.Equal(Colour(calc.PictureBoxBW.BackgroundImage), Colour(calc.BackgroundImage))
        MySettings.Default.Reload()
        ' After Reload the store still holds the defaults, so Cancel saved nothing.
        Assert.Equal({"2", "EN"}, {MySettings.Default.CalculatorBckG, MySettings.Default.Language})
    End Sub

    <Fact>
    Public Sub LanguageAppliesAfterARestart()
        Dim calc = StartCalculator()
        Dim notice = False
        InSettings(calc, Sub(s)
                             s.TabControlSetting.SelectedTab = s.TabPageLang
                             s.ComboBoxLang.SelectedItem = "Italiano"
                             ' Picking a language must show a notice that it takes effect at the
                             ' next start, before OK is pressed.
                             notice = s.Label4.Visible AndAlso s.Label4.Text.Contains("next start")
                             s.ButtonSettingsOK.PerformClick()
                         End Sub)
        Assert.True(notice)
        calc = Restart()
        Type(calc, "2+3=")
        ' After the restart the tape, the tooltips and the About title come out in Italian.
        Assert.Contains("Risultato: 5", calc.TextBoxOPList.Text)
        Assert.Equal("Moltiplica", calc.ToolTip1.GetToolTip(calc.CalcMul))
        Dim title As String = Nothing
        Answer(Sub(f)
                   title = CType(f, CalcAbout).lblTitle.Text
                   Press("OK")(f)
               End Sub)
        calc.MenuAbout.PerformClick()
        Assert.Equal("Calcolatrice con Rullo di Carta (Paper Roll)", title)
        ' English is chosen again and saved, so later tests and starts read the English texts.
        InSettings(calc, Sub(s)
                             s.ComboBoxLang.SelectedItem = "English"
                             s.ButtonSettingsOK.PerformClick()
                         End Sub)
        calc = Restart()
        Type(calc, "2+3=")
        Assert.Contains("Result: 5", calc.TextBoxOPList.Text)
        Assert.Equal("Multiply", calc.ToolTip1.GetToolTip(calc.CalcMul))
    End Sub

    <Fact>
    Public Sub HelpTopicsShowTheLanguageHelpFileBesideTheProgram()
        Dim calc = StartCalculator()
        ' A fresh folder with a unique name keeps runs from sharing recorder output.
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "calc-help-" & Guid.NewGuid().ToString("N"))).FullName
        Dim shown = Recorder(dir, "viewer")
        ' Points MONO_HELP_VIEWER at the recorder, so the file the help launch passes as the first
        ' argument gets written down.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", IO.Path.Combine(dir, "viewer"))
        Try
            calc.MenuHelpTopics.PerformClick()
            ' English help is the Calchelp.chm file in the program's startup folder.
            Assert.Equal(IO.Path.Combine(Application.StartupPath, "Calchelp.chm") & vbLf, WaitForFile(shown))
            ' The output is deleted so the wait that follows only sees the second launch.
            IO.File.Delete(shown)
            InSettings(calc, Sub(s)
                                 s.ComboBoxLang.SelectedItem = "Italiano"
                                 s.ButtonSettingsOK.PerformClick()
                             End Sub)
            Restart().MenuHelpTopics.PerformClick()
            ' With Italian saved and a restart, the help file becomes Calchelpit.chm.
            Assert.Equal(IO.Path.Combine(Application.StartupPath, "Calchelpit.chm") & vbLf, WaitForFile(shown))
        Finally
            ' Runs even when an assert fails, so the variable and the folder never outlive the
            ' test.
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyTextsAndHandsTheLinkOn()
        Dim calc = StartCalculator()
        Dim texts As String() = Nothing, back As Color
        ' Mono's shell-execute starts a file named as the link in the current folder before it
        ' looks for a browser: a script there stands in for the browser and notes each start.
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "calc-link-" & Guid.NewGuid().ToString("N"), "http:", "www.syvevo.it")).FullName
        ' The recorder is named after the link's last path segment, inside folders named after the
        ' link's earlier segments.
        Dim started = Recorder(dir, "Donate.html"), folder = Environment.CurrentDirectory
        Answer(Sub(f)
                   Dim a = CType(f, CalcAbout)
                   texts = {a.lblTitle.Text, a.lblVersion.Text, a.lblCopyright.Text, a.lblDescription.Text, a.LinkLabel1.Text}
                   back = Colour(a.BackgroundImage)
                   ' One click on the link: the left button goes down (&H201) and up (&H202) at 5, 5.
                   For Each msg In {&H201, &H202}
                       ' WndProc is protected, so it is called through reflection. A wParam of 1
                       ' marks the left button as held on the down message. The lParam puts y in
                       ' the high 16 bits and x in the low 16 bits.
                       GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(a.LinkLabel1, {Windows.Forms.Message.Create(a.LinkLabel1.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), New IntPtr(&H50005))})
                   Next
                   Press("OK")(f)
               End Sub)
        ' Two levels up from the recorder folder is the unique calc-link folder. From there, the
        ' link text resolves as a relative path to the script.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(dir))
        Try
            calc.MenuAbout.PerformClick()
            WaitForFile(started)
            ' The extra wait lets any second start write its line before the file is read.
            Threading.Thread.Sleep(500)
            ' A single empty line means exactly one start, with no argument.
            Assert.Equal(vbLf, IO.File.ReadAllText(started))
        Finally
            ' Deletes the whole unique folder, then puts the original current directory back.
            IO.Directory.Delete(Environment.CurrentDirectory, True)
            Environment.CurrentDirectory = folder
        End Try
        Assert.Equal({"Calculator With Paper Roll", "Version 1.0.0.0", "Copyright © 2012-2013 Elroria Syvevo.  All rights reserved.",
                      "Advanced calculator with Paper Roll, Multi-Memory, Multi-Language, Print and Conversion functions, Open and Save dialogs.",
                      "http://www.syvevo.it/Donate.html"}, texts)
        ' The About background uses the same colour as the default calculator background, the
        ' PictureBoxBW swatch.
        Assert.Equal(Colour(calc.PictureBoxBW.BackgroundImage), back)
    End Sub

    ''' <summary>
    ''' Starts the program on a thread of its own with its message loop, as Sub Main does, and lets
    ''' exitBy close it; True if the loop then ends within 15 seconds.
    ''' </summary>
    Private Shared Function RunsToTheEnd(exitBy As Action(Of Calculator)) As Boolean
        ' Application.Exit closes every open window of the process, so the other tests' go first.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            ' Forms left open by earlier tests are disposed, so they cannot block or outlast the
            ' exit being tested.
            f.Dispose()
        Next
        Dim main As New Threading.Thread(Sub()
                                              Dim calc = StartCalculator()
                                              ' The timer only fires once Application.Run is
                                              ' pumping messages, so exitBy runs inside the loop.
                                              ' Disposing the timer in its own Tick keeps exitBy
                                              ' to a single call.
                                              Dim start As New Timer With {.Interval = 100}
                                              AddHandler start.Tick, Sub()
                                                                         start.Dispose()
                                                                         exitBy(calc)
                                                                     End Sub
                                              start.Start()
                                              Application.Run(calc)
                                          End Sub) With {.IsBackground = True}
        ' Windows Forms and its dialogs need a single-threaded apartment, and it must be set
        ' before Start.
        main.SetApartmentState(Threading.ApartmentState.STA)
        main.Start()
        ' Returns False if the loop is still running after 15 seconds.
        Return main.Join(15000)
    End Function

    <Fact>
    Public Sub ExitShowsTheClosingNoticeThenEnds()
        Dim notice As String = Nothing
        Assert.True(RunsToTheEnd(Sub(calc)
                                     Answer(Sub(f)
                                                notice = CType(f, CalcAbout).LBLClosingTime.Text
                                                Press("OK")(f)
                                            End Sub)
                                     ' The exit menu shows a closing notice in a CalcAbout form
                                     ' before the program ends, and here the handler answers it
                                     ' with OK.
                                     calc.MenuExit.PerformClick()
                                 End Sub))
        Assert.Equal("This form will automatically close in 5 seconds or press OK", notice)
        Dim clock = Stopwatch.StartNew()
        ' A plain Close leaves the notice unanswered. The loop then has to end by itself between 5
        ' and 15 seconds later, which matches the five seconds the notice announces.
        Assert.True(RunsToTheEnd(Sub(calc) calc.Close()))
        Assert.InRange(clock.Elapsed.TotalSeconds, 5, 15)
    End Sub

    <Fact>
    Public Sub RateMustBeNumericForOk()
        Dim calc = StartCalculator()
        Dim seen As New List(Of Boolean)
        InSettings(calc, Sub(s)
                             For Each value In {"", "x1", "-0.5", "1e3", "12abc", "7"}
                                 s.ConversionValue.Text = value
                                 seen.Add(s.ButtonSettingsOK.Enabled)
                             Next
                             s.ButtonSCRCancel.PerformClick()
                         End Sub)
        ' An empty field and text with letters disable OK, while negatives and exponent form count
        ' as numeric: "" no, "x1" no, "-0.5" yes, "1e3" yes, "12abc" no, "7" yes.
        Assert.Equal({False, False, True, True, False, True}, seen)
    End Sub

    <Fact>
    Public Sub ColourArrowsWrapAround()
        Dim calc = StartCalculator()
        Dim seen As New List(Of Integer), sample As Color
        InSettings(calc, Sub(s)
                             s.TabControlSetting.SelectedTab = s.TabPageBCKG
                             s.WColorIndex = 18
                             s.ButtonWCForw.PerformClick()
                             seen.Add(s.WColorIndex)
                             s.ButtonWCBack.PerformClick()
                             seen.Add(s.WColorIndex)
                             s.BTNColorIndex = 18
                             s.ButtonBCForw.PerformClick()
                             seen.Add(s.BTNColorIndex)
                             s.ButtonBCBack.PerformClick()
                             seen.Add(s.BTNColorIndex)
                             sample = Colour(s.ButtonSample.BackgroundImage)
                             s.ButtonSCRCancel.PerformClick()
                         End Sub)
        ' Both colour indexes run from 0 to 18 and wrap: forward from 18 goes to 0, and back from
        ' 0 goes to 18.
        Assert.Equal({0, 18, 0, 18}, seen)
        ' Button index 18 gives the PictureBoxBTNBlack colour.
        Assert.Equal(Colour(calc.PictureBoxBTNBlack.BackgroundImage), sample)
    End Sub

    <Fact>
    Public Sub LanguageChoiceIsSavedAsItsCode()
        Dim calc = StartCalculator()
        Dim saved As New List(Of String)
        For Each name In {"Italiano", "Français", "English"}
            InSettings(calc, Sub(s)
                                 s.ComboBoxLang.SelectedItem = name
                                 s.ButtonSettingsOK.PerformClick()
                             End Sub)
            ' Reload reads back what OK saved. Italiano, Français and English are stored as IT, FR
            ' and EN.
            MySettings.Default.Reload()
            saved.Add(MySettings.Default.Language)
        Next
        Assert.Equal({"IT", "FR", "EN"}, saved)
    End Sub
End Class
