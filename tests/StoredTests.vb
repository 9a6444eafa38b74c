Imports System.IO
Imports System.Reflection

''' <summary>Stored values, the tape and stored-values files, clearing the tape.</summary>
Public Class StoredTests
    ''' <summary>
    ''' Each test gets its own folder under the system temp path, named with a fresh GUID in its
    ''' 32-digit "N" form. Files written by one test never meet another's, since xUnit builds a new
    ''' instance of the class for each test and so every test sees a new folder.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "calc-store-" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>
    ''' Answers StoreName: notes the name and value it offers, types the name, presses OK, and
    ''' answers the boxes OK opens (from a timer of their own, as this one is busy until OK returns).
    ''' </summary>
    Private Shared Function Named(name As String, offered As List(Of String), ParamArray after As Action(Of Form)()) As Action(Of Form)
        ' Runs inside the tick of an Answer timer while StoreName is shown modally, so nothing
        ' else on that timer runs until this returns.
        Return Sub(f)
                   Dim s = DirectCast(f, StoreName)
                   ' For a first store of 42 the note reads "STORE1=42"; passing Nothing for
                   ' offered skips the note.
                   offered?.Add(s.STName.Text & "=" & s.LabelValue.Text)
                   s.STName.Text = name
                   ' The boxes OK opens must be queued before pressing, because Press blocks
                   ' inside OK's handler. The new Answer's seen set already holds this StoreName
                   ' window, so it waits only for the boxes that follow.
                   If after.Length > 0 Then Answer(after)
                   Press("OK")(f)
               End Sub
    End Function

    ''' <summary>Notes a message box's text and presses one of its buttons.</summary>
    Private Shared Function Said(texts As List(Of String), caption As String) As Action(Of Form)
        Return Sub(f)
                   ' The text is read before the press closes the box.
                   texts.Add(Message(f))
                   Press(caption)(f)
               End Sub
    End Function

    ''' <summary>C, types the value, STO, with the dialogs answered in order.</summary>
    Private Shared Sub Store(calc As Calculator, value As String, ParamArray answers As Action(Of Form)())
        ' Clearing first makes the typed digits the whole value. Answer is queued before STO
        ' because the click does not return until the name dialog closes, and only the timer can
        ' close it.
        calc.CalcCan.PerformClick()
        Type(calc, value)
        Answer(answers)
        calc.CalcSTO.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers a file dialog, then its next showing: the program reuses the dialog's window, which
    ''' Answer takes as seen.
    ''' </summary>
    Private Shared Function AndAgain(first As Action(Of Form), [next] As Action(Of Form)) As Action(Of Form)
        ' Answer never reports a window twice, so the second showing is caught here. The handler
        ' latches shown once f is visible at a VisibleChanged event, and the 50 ms timer then
        ' disposes itself, unhooks the handler and runs next.
        Return Sub(f)
                   Dim shown = False
                   Dim again As EventHandler = Sub() shown = shown OrElse f.Visible
                   Dim t As New Timer With {.Interval = 50}
                   AddHandler t.Tick, Sub()
                                          If Not shown Then Return
                                          t.Dispose()
                                          RemoveHandler f.VisibleChanged, again
                                          [next](f)
                                      End Sub
                   first(f)
                   AddHandler f.VisibleChanged, again
                   t.Start()
               End Sub
    End Function

    Private Shared Function Rows(calc As Calculator) As String()
        ' Each row becomes "name=value" from the item text and its second column, as in "A=2.5".
        ' This is the same form Named records and the stored-values file holds.
        Return calc.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "=" & i.SubItems(1).Text).ToArray()
    End Function

    Private Shared Sub SelectRows(calc As Calculator, ParamArray names As String())
        ' The stored tab is brought forward first. Every row is then selected or deselected, so
        ' exactly the named rows end up selected, and names with no row are ignored.
        calc.TabControl1.SelectedTab = calc.TabStored
        For Each i As ListViewItem In calc.ListView1.Items
            i.Selected = names.Contains(i.Text)
        Next
    End Sub

    Private Shared Sub ClickColumn(calc As Calculator, column As Integer)
        ' OnColumnClick is protected, so it is called by reflection to raise ColumnClick as a
        ' header click would, with no mouse.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(calc.ListView1, {New ColumnClickEventArgs(column)})
    End Sub

    Private Function FileIn(name As String) As String
        Return Path.Combine(Dir, name)
    End Function

    <Fact>
    Public Sub StoreAValue()
        Dim calc = StartCalculator()
        Dim offered As New List(Of String)
        ' RCL starts disabled while nothing is stored and is enabled once the first value is
        ' stored.
        Assert.False(calc.CalcRCL.Enabled)
        Store(calc, "42", Named("Answer", offered))
        ' An empty name keeps the offered one, so 7 is stored as STORE2.
        Store(calc, "7", Named("", offered))
        ' Cancel stores nothing, and the next offer is still STORE3, so cancelling does not use up
        ' a number.
        Store(calc, "9", Press("Cancel"))
        calc.CalcCan.PerformClick()
        Type(calc, "5")
        ' The menu item opens the same name dialog as the STO key.
        Answer(Named("Y5", offered))
        calc.MenuSTO.PerformClick()
        Assert.Equal({"STORE1=42", "STORE2=7", "STORE3=5"}, offered)
        Assert.Equal({"Answer=42", "STORE2=7", "Y5=5"}, Rows(calc))
        Assert.True(calc.CalcRCL.Enabled)
    End Sub

    <Fact>
    Public Sub AnExistingNameAsksToOverwrite()
        Dim calc = StartCalculator()
        Dim texts As New List(Of String)
        Store(calc, "1", Named("A", Nothing))
        ' Yes replaces the value under the existing name, so the list still has one row.
        Store(calc, "2", Named("A", Nothing, Said(texts, "Yes")))
        Assert.Equal({"A=2"}, Rows(calc))
        Store(calc, "3", Named("A", Nothing, Said(texts, "No")))
        Assert.Equal({"A=2"}, Rows(calc))
        Assert.Equal({"Name already exist !! OVERWRITE ?", "Name already exist !! OVERWRITE ?"}, texts)
    End Sub

    <Fact>
    Public Sub RecallAStoredValue()
        Dim calc = StartCalculator()
        Store(calc, "42", Named("X", Nothing))
        Store(calc, "3", Named("Y", Nothing))
        calc.CalcCan.PerformClick()
        Type(calc, "8+")
        SelectRows(calc, "X")
        ' The recalled 42 becomes the second operand of 8+, so = gives 50.
        calc.CalcRCL.PerformClick()
        Assert.Equal("42", Display(calc))
        Type(calc, "=")
        Assert.Equal("50", Display(calc))
        SelectRows(calc, "Y")
        ' After =, the display still shows the recalled 3 once * is typed, so the 50 from before
        ' has been replaced.
        calc.MenuRCL.PerformClick()
        Type(calc, "*")
        Assert.Equal("3", Display(calc))
    End Sub

    <Fact>
    Public Sub ManageStoredValues()
        Dim calc = StartCalculator()
        Store(calc, "3", Named("B", Nothing))
        Store(calc, "10", Named("C", Nothing))
        Store(calc, "2", Named("A", Nothing))
        Store(calc, "5", Named("D", Nothing))
        Store(calc, "6", Named("E", Nothing))
        SelectRows(calc, "D", "E")
        calc.MenuCLRSelected.PerformClick()
        ' Values stored as B, C, A come back as A, B, C, so the list is kept in name order.
        Assert.Equal({"A=2", "B=3", "C=10"}, Rows(calc))
        ClickColumn(calc, 0)
        Assert.Equal({"A=2", "B=3", "C=10"}, Rows(calc))
        ' A second click on the same column reverses the order.
        ClickColumn(calc, 0)
        Assert.Equal({"C=10", "B=3", "A=2"}, Rows(calc))
        ' The value column sorts by number: ascending gives 2, 3, 10, where a text sort would put
        ' 10 before 2.
        ClickColumn(calc, 1)
        Assert.Equal({"A=2", "B=3", "C=10"}, Rows(calc))
        ClickColumn(calc, 1)
        Assert.Equal({"C=10", "B=3", "A=2"}, Rows(calc))
        ' With the stored tab in front, the toolbar clear button acts on stored values and asks
        ' first.
        calc.TabControl1.SelectedTab = calc.TabStored
        Dim texts As New List(Of String)
        Answer(Said(texts, "No"))
        calc.ToolStripButtonCalcCOL.PerformClick()
        Assert.Equal(3, Rows(calc).Length)
        Answer(Said(texts, "Yes"))
        calc.ToolStripButtonCalcCOL.PerformClick()
        Assert.Empty(Rows(calc))
        Assert.False(calc.CalcRCL.Enabled)
        Assert.Equal({"Current Stored Operands will be DELETED !! Confirm ? ", "Current Stored Operands will be DELETED !! Confirm ? "}, texts)
        Store(calc, "1", Named("E", Nothing))
        ' The menu item clears without a question. No answer is queued, so any box here would
        ' leave the click waiting.
        calc.MenuCLRStoredOP.PerformClick()
        Assert.Empty(Rows(calc))
        Assert.False(calc.CalcRCL.Enabled)
    End Sub

    <Fact>
    Public Sub OperateOverSelectedValues()
        Dim calc = StartCalculator()
        Store(calc, "10", Named("A", Nothing))
        Store(calc, "20", Named("B", Nothing))
        Store(calc, "40", Named("C", Nothing))
        calc.CalcCan.PerformClick()
        SelectRows(calc, "A", "B", "C")
        ' With rows selected, + folds them in order: 10+20 gives 30, then 30+40 gives 70, and each
        ' subresult is written to the tape.
        calc.CalcPlus.PerformClick()
        Assert.Equal("70", Display(calc))
        Assert.EndsWith("Subresult : 10" & vbCrLf & "+" & vbCrLf & "20" & vbCrLf & "Subresult : 30" & vbCrLf & "+" & vbCrLf & "40" & vbCrLf & "Subresult : 70" & vbCrLf, calc.TextBoxOPList.Text)
        ' Each menu item applies its operation across the rows in order: 10-20-40 = -50, 10*20*40
        ' = 8000 and 10/20/40 = 0.0125.
        For Each run In {(calc.MenuSTOAdd, "70"), (calc.MenuSTOSub, "-50"), (calc.MenuSTOMul, "8000"), (calc.MenuSTODiv, "0.0125")}
            calc.CalcCan.PerformClick()
            SelectRows(calc, "A", "B", "C")
            run.Item1.PerformClick()
            Assert.Equal(run.Item2, Display(calc))
        Next
        ' In hex the rows read 10, 20 and 40 hex.
        calc.MenuViewHex.PerformClick()
        ' 10, 20 and 40 hex share no bits, so AND gives 0, while OR and XOR both give 70 hex.
        For Each run In {(calc.CalcAND, "0"), (calc.CalcOR, "70"), (calc.CalcXOR, "70")}
            calc.CalcCan.PerformClick()
            SelectRows(calc, "A", "B", "C")
            run.Item1.PerformClick()
            Assert.Equal(run.Item2, Display(calc))
        Next
    End Sub

    <Fact>
    Public Sub TheStoMenusWithoutASelectionActAsTheKeys()
        Dim calc = StartCalculator()
        Type(calc, "5")
        ' With no row selected, the multiply menu acts as the * key: 5 * 3 = 15.
        calc.MenuSTOMul.PerformClick()
        Type(calc, "3=")
        Assert.Equal("15", Display(calc))
    End Sub

    <Fact>
    Public Sub SaveAndLoadTheTape()
        Dim calc = StartCalculator()
        Type(calc, "12+30=")
        Dim saved = calc.TextBoxOPList.Text
        Answer(ChooseFile(FileIn("tape.txt")))
        calc.MenuSave.PerformClick()
        ' The saved file is a marker line ending in a space and CRLF, followed by the tape text
        ' unchanged.
        Assert.Equal("CWPRSOLMM " & vbCrLf & saved, File.ReadAllText(FileIn("tape.txt")))
        Type(calc, "1+1=")
        ' Yes answers the question asked before the current tape is replaced. The loaded text then
        ' equals the saved tape, without the marker.
        Answer(ChooseFile(FileIn("tape.txt")), Press("Yes"))
        calc.MenuLoad.PerformClick()
        Assert.Equal(saved, calc.TextBoxOPList.Text)
        ' A tape that was loaded is saved and loaded again the same way, here from the toolbar.
        Answer(ChooseFile(FileIn("tape2.txt")))
        calc.ToolStripButtonSave.PerformClick()
        Type(calc, "1+1=")
        Answer(ChooseFile(FileIn("tape2.txt")), Press("Yes"))
        calc.ToolStripButtonOpen.PerformClick()
        Assert.Equal(saved, calc.TextBoxOPList.Text)
    End Sub

    <Fact>
    Public Sub SaveAndLoadStoredValues()
        Dim calc = StartCalculator()
        Store(calc, "2.5", Named("A", Nothing))
        Store(calc, "70", Named("B", Nothing))
        Answer(ChooseFile(FileIn("so.txt")))
        calc.MenuSaveSO.PerformClick()
        ' The stored-values marker is followed by a bare CR, then one name=value line per row,
        ' each ending in CRLF.
        Assert.Equal("CWPRSSOMM" & vbCr & "A=2.5" & vbCrLf & "B=70" & vbCrLf, File.ReadAllText(FileIn("so.txt")))
        calc.MenuCLRStoredOP.PerformClick()
        Answer(ChooseFile(FileIn("so.txt")), Press("Yes"))
        calc.MenuLoadSO.PerformClick()
        Assert.Equal({"A=2.5", "B=70"}, Rows(calc))
        Assert.True(calc.CalcRCL.Enabled)
        ' With the stored tab selected, the toolbar Save and Open act on stored values rather than
        ' the tape.
        calc.TabControl1.SelectedTab = calc.TabStored
        Answer(ChooseFile(FileIn("so2.txt")))
        calc.ToolStripButtonSave.PerformClick()
        calc.MenuCLRStoredOP.PerformClick()
        Answer(ChooseFile(FileIn("so2.txt")), Press("Yes"))
        calc.ToolStripButtonOpen.PerformClick()
        Assert.Equal({"A=2.5", "B=70"}, Rows(calc))
    End Sub

    <Fact>
    Public Sub LoadAllAndSaveAll()
        Dim calc = StartCalculator()
        Store(calc, "4", Named("A", Nothing))
        Store(calc, "6", Named("B", Nothing))
        Type(calc, "+1=")
        Dim tape = calc.TextBoxOPList.Text
        ' Save all shows the save dialog twice in the same window, tape first and stored values
        ' second, so AndAgain answers both showings.
        Answer(AndAgain(ChooseFile(FileIn("all-tape.txt")), ChooseFile(FileIn("all-so.txt"))))
        calc.MenuSaveAll.PerformClick()
        ' A fresh window with reset settings shows that the load restores both parts from the
        ' files alone.
        calc = StartCalculator()
        Dim titles = Answer(AndAgain(ChooseFile(FileIn("all-tape.txt")), ChooseFile(FileIn("all-so.txt"))), Press("Yes"), Press("Yes"))
        calc.MenuLoadAll.PerformClick()
        Assert.Equal(tape, calc.TextBoxOPList.Text)
        Assert.Equal({"A=4", "B=6"}, Rows(calc))
        ' The first title is the file dialog's. The reshown dialog is answered by AndAgain and not
        ' recorded, so the two confirmations follow in tape, then stored-operand order.
        Assert.Equal({"Operations List", "Stored Operands"}, titles.Skip(1))
    End Sub

    <Fact>
    Public Sub ClearTheTape()
        Dim calc = StartCalculator()
        calc.MenuViewHex.PerformClick()
        Type(calc, "1+2=")
        Dim tape = calc.TextBoxOPList.Text
        Dim texts As New List(Of String)
        Answer(Said(texts, "No"))
        ' On the default tab the toolbar clear button acts on the tape and asks first; No leaves
        ' it as it was.
        calc.ToolStripButtonCalcCOL.PerformClick()
        Assert.Equal(tape, calc.TextBoxOPList.Text)
        Answer(Said(texts, "Yes"))
        calc.MenuClearOL.PerformClick()
        ' The cleared tape keeps a line naming the hex mode.
        Assert.Equal(" " & vbCrLf & "HEX MODE" & vbCrLf, calc.TextBoxOPList.Text)
        Assert.Equal({"Current Operations List will be DELETED !! Confirm ? ", "Current Operations List will be DELETED !! Confirm ? "}, texts)
    End Sub

    <Fact>
    Public Sub LoadingChecksTheMarkerAndAsksFirst()
        Dim calc = StartCalculator()
        Type(calc, "5+5=")
        Store(calc, "3", Named("A", Nothing))
        Answer(ChooseFile(FileIn("t.txt")))
        calc.MenuSave.PerformClick()
        Answer(ChooseFile(FileIn("s.txt")))
        calc.MenuSaveSO.PerformClick()
        File.WriteAllText(FileIn("plain.txt"), "first" & vbCrLf & "x=1" & vbCrLf)
        ' This file's marker is followed by CRLF rather than a bare CR, and its name holds a
        ' space; it still loads as written.
        File.WriteAllText(FileIn("named.txt"), "CWPRSSOMM" & vbCrLf & "My total=12.5" & vbCrLf)
        Dim tape = calc.TextBoxOPList.Text
        Dim texts As New List(Of String)
        ' No to the overwrite question leaves the list; a file of the other kind is refused.
        Answer(ChooseFile(FileIn("t.txt")), Press("No"))
        ' Only the file dialog and the No are queued, so refusing the overwrite leaves the list
        ' without any further box.
        calc.MenuLoadSO.PerformClick()
        Answer(ChooseFile(FileIn("s.txt")), Press("Yes"), Said(texts, "OK"))
        calc.MenuLoad.PerformClick()
        ' Each wrong-kind load is refused after the Yes, leaving both the tape and the list
        ' unchanged.
        Answer(ChooseFile(FileIn("t.txt")), Press("Yes"), Said(texts, "OK"))
        calc.MenuLoadSO.PerformClick()
        Assert.Equal(tape, calc.TextBoxOPList.Text)
        Assert.Equal({"A=3"}, Rows(calc))
        Answer(ChooseFile(FileIn("named.txt")), Press("Yes"))
        calc.MenuLoadSO.PerformClick()
        Assert.Equal({"My total=12.5"}, Rows(calc))
        ' An unknown file is loaded only when the user says so.
        Answer(ChooseFile(FileIn("plain.txt")), Press("Yes"), Said(texts, "Yes"))
        calc.MenuLoad.PerformClick()
        Answer(ChooseFile(FileIn("plain.txt")), Press("Yes"), Said(texts, "Yes"))
        calc.MenuLoadSO.PerformClick()
        Assert.Contains("x=1", calc.TextBoxOPList.Text)
        ' Only x=1 becomes a row, so the first line is passed over as a marker line would be.
        Assert.Equal({"x=1"}, Rows(calc))
        Dim wrongKind = "Error ! You are trying to load a Stored Operands File in Operations List or vice versa"
        Dim unknown = "Warning ! Type of File not recognized by this version of Calculator With Paper Roll !!! Do you want to load it anyway ? It might not be compatible."""
        ' The messages arrive in the order of the loads: two refusals, then two warnings.
        Assert.Equal({wrongKind, wrongKind, unknown, unknown}, texts)
    End Sub
End Class
