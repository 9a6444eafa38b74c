' Menu and toolbar handlers for the calculator form: switching the number base, saving and loading
' the operations list and the stored operations, unit conversion, settings and closing. The
' toolbar buttons only forward to the matching menu handler, so each action has a single
' implementation. The four view handlers follow one pattern. Each enables the keys valid in the
' new base, syncs the menu checks and toolbar states, converts CalcField.Text from the base still
' held in CalcView, and then sets CalcView and logs the switch to OperationsList. Both kinds of
' text file start with a header line that tells them apart, and each loader checks that header
' before replacing anything.
Imports System.IO

Partial Public Class Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which file to write from the visible tab: the operations tab saves the operations
    ''' list, and any other tab saves the stored operations.
    ''' </summary>
    Private Sub ToolStripButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSave.Click
        If TabControl1.SelectedTab.Name = "TabOP" Then
            MenuSave_Click(sender, e)
        Else
            MenuSaveSO_Click(sender, e)
        End If
    End Sub

    Private Sub ToolStripButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPrint.Click
        MenuPrint_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonDec.Click
        MenuViewDec_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHex.Click
        MenuViewHex_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonBin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonBin.Click
        MenuViewBin_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonOct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOct.Click
        MenuViewOct_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonConv.Click
        MenuConv_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSetting.Click
        MenuSetting_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Decimal is the only view that enables the decimal point, percent, square root and
    ''' parenthesis keys, and the only one that disables AND, OR and XOR; the other three views
    ''' reverse both groups.
    ''' </summary>
    Private Sub MenuViewDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewDec.Click
        '2
        Calc2.Enabled = True
        '3
        Calc3.Enabled = True
        '4
        Calc4.Enabled = True
        '5
        Calc5.Enabled = True
        '6
        Calc6.Enabled = True
        '7
        Calc7.Enabled = True
        '8
        Calc8.Enabled = True
        '9
        Calc9.Enabled = True
        'A
        CalcA.Enabled = False
        'B
        CalcB.Enabled = False
        'C
        CalcC.Enabled = False
        'D
        CalcD.Enabled = False
        'E
        CalcE.Enabled = False
        'F
        CalcF.Enabled = False
        '&
        CalcAND.Enabled = False
        '|
        CalcOR.Enabled = False
        'XOR
        CalcXOR.Enabled = False

        MenuViewDec.Checked = True
        MenuViewHex.Checked = False
        MenuViewBin.Checked = False
        MenuViewOct.Checked = False
        ToolStripButtonDec.CheckState = CheckState.Checked
        ToolStripButtonHex.CheckState = CheckState.Unchecked
        ToolStripButtonBin.CheckState = CheckState.Unchecked
        ToolStripButtonOct.CheckState = CheckState.Unchecked
        CalcDec.Enabled = True
        '%
        CalcPercent.Enabled = True
        'Sqrt
        CalcSqrt.Enabled = True
        '(
        CalcLeftPar.Enabled = True
        ')
        CalcRightPar.Enabled = True

        Dim CurrentNumber As String = CalcField.Text
        ' CalcView still holds the previous view here, so the conversion must run before it is
        ' reassigned. If decimal is already active, no Case matches and the text stays as it is.
        Select Case CalcView
            Case CalcMode.Hex
                ' The &H prefix makes CDbl parse the text as a hex literal, so "1F" becomes 31,
                ' and the assignment turns the Double back into text.
                CalcField.Text = CDbl("&H" & CurrentNumber)
            Case CalcMode.Bin
                ' ConvBinToDec reads CalcField.Text itself, so it has to run while the field still
                ' holds the binary digits.
                CalcField.Text = ConvBinToDec().ToString
            Case CalcMode.Oct
                ' Works like the hex case but with the &O prefix: "17" becomes 15.
                CalcField.Text = CDbl("&O" & CurrentNumber)
        End Select
        CalcView = CalcMode.Dec
        ' A blank entry goes in before the mode message so the switch stands apart in the list.
        OperationsList.Add(" ")
        OperationsList.Add(MSGDecMode)
        ShowOperationsList()
    End Sub


    ''' <summary>
    ''' Hex enables every digit key, including A to F, along with AND, OR and XOR, and turns off the
    ''' decimal-only keys.
    ''' </summary>
    Private Sub MenuViewHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewHex.Click
        Calc2.Enabled = True

        '3
        Calc3.Enabled = True
        '4
        Calc4.Enabled = True
        '5
        Calc5.Enabled = True
        '6
        Calc6.Enabled = True
        '7
        Calc7.Enabled = True
        '8
        Calc8.Enabled = True
        '9
        Calc9.Enabled = True
        'A
        CalcA.Enabled = True
        'B
        CalcB.Enabled = True
        'C
        CalcC.Enabled = True
        'D
        CalcD.Enabled = True
        'E
        CalcE.Enabled = True
        'F
        CalcF.Enabled = True

        '&
        CalcAND.Enabled = True
        '|
        CalcOR.Enabled = True
        'XOR
        CalcXOR.Enabled = True

        MenuViewDec.Checked = False
        MenuViewHex.Checked = True
        MenuViewBin.Checked = False
        MenuViewOct.Checked = False
        ToolStripButtonDec.CheckState = CheckState.Unchecked
        ToolStripButtonHex.CheckState = CheckState.Checked
        ToolStripButtonBin.CheckState = CheckState.Unchecked
        ToolStripButtonOct.CheckState = CheckState.Unchecked
        CalcDec.Enabled = False
        '%
        CalcPercent.Enabled = False
        'Sqrt
        CalcSqrt.Enabled = False

        '(
        CalcLeftPar.Enabled = False
        ')
        CalcRightPar.Enabled = False

        Dim CurrentNumber As String = CalcField.Text
        Select Case CalcView
            Case CalcMode.Dec
                ' Val reads the leading number of the text and Hex formats it, so "255" gives
                ' "FF"; Val stops at the first character it cannot parse, so anything after the
                ' number is ignored.
                CalcField.Text = Hex(Val(CurrentNumber))
            Case CalcMode.Bin
                ' The binary text goes through decimal: "1010" gives 10, then "A".
                CalcField.Text = Hex(ConvBinToDec().ToString)
            Case CalcMode.Oct
                ' Octal reaches hex in two steps through decimal: "17" becomes 15 here and "F" on
                ' the next line.
                CalcField.Text = CDbl("&O" & CurrentNumber)
                CalcField.Text = Hex(Val(CalcField.Text))
        End Select
        CalcView = CalcMode.Hex
        OperationsList.Add(" ")
        OperationsList.Add(MSGHexMode)
        ShowOperationsList()
    End Sub

    ''' <summary>
    ''' Binary turns off digits 2 to 9 and A to F; the 0 and 1 keys are not changed here.
    ''' </summary>
    Private Sub MenuViewBin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewBin.Click
        '2
        Calc2.Enabled = False
        '3
        Calc3.Enabled = False
        '4
        Calc4.Enabled = False
        '5
        Calc5.Enabled = False
        '6
        Calc6.Enabled = False
        '7
        Calc7.Enabled = False
        '8
        Calc8.Enabled = False
        '9
        Calc9.Enabled = False
        'A
        CalcA.Enabled = False
        'B
        CalcB.Enabled = False
        'C
        CalcC.Enabled = False
        'D
        CalcD.Enabled = False
        'E
        CalcE.Enabled = False
        'F
        CalcF.Enabled = False

        '&
        CalcAND.Enabled = True
        '|
        CalcOR.Enabled = True
        'XOR
        CalcXOR.Enabled = True

        MenuViewDec.Checked = False
        MenuViewHex.Checked = False
        MenuViewBin.Checked = True
        MenuViewOct.Checked = False
        ToolStripButtonDec.CheckState = CheckState.Unchecked
        ToolStripButtonHex.CheckState = CheckState.Unchecked
        ToolStripButtonBin.CheckState = CheckState.Checked
        ToolStripButtonOct.CheckState = CheckState.Unchecked
        CalcDec.Enabled = False
        '%
        CalcPercent.Enabled = False
        'Sqrt
        CalcSqrt.Enabled = False

        '(
        CalcLeftPar.Enabled = False
        ')
        CalcRightPar.Enabled = False

        'Convert to Dec
        Dim CalcFieldDec As String = CalcFieldToDec()
        'Convert to Bin
        CalcField.Text = ConvDecToBin(CLng(CalcFieldDec))
        ' CalcView changes only after the conversion above, which goes through CalcFieldToDec and
        ' ConvDecToBin rather than a Select Case on the old view.
        CalcView = CalcMode.Bin
        OperationsList.Add(" ")
        OperationsList.Add(MSGBinMode)
        ShowOperationsList()
    End Sub

    ''' <summary>
    ''' Octal keeps digits 2 to 7 and turns off 8, 9 and A to F.
    ''' </summary>
    Private Sub MenuViewOct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewOct.Click
        'Convert to Oct
        '2
        Calc2.Enabled = True
        '3
        Calc3.Enabled = True
        '4
        Calc4.Enabled = True
        '5
        Calc5.Enabled = True
        '6
        Calc6.Enabled = True
        '7
        Calc7.Enabled = True
        '8
        Calc8.Enabled = False
        '9
        Calc9.Enabled = False
        'A
        CalcA.Enabled = False
        'B
        CalcB.Enabled = False
        'C
        CalcC.Enabled = False
        'D
        CalcD.Enabled = False
        'E
        CalcE.Enabled = False
        'F
        CalcF.Enabled = False

        '&
        CalcAND.Enabled = True
        '|
        CalcOR.Enabled = True
        'XOR
        CalcXOR.Enabled = True

        MenuViewDec.Checked = False
        MenuViewHex.Checked = False
        MenuViewBin.Checked = False
        MenuViewOct.Checked = True
        ToolStripButtonDec.CheckState = CheckState.Unchecked
        ToolStripButtonHex.CheckState = CheckState.Unchecked
        ToolStripButtonBin.CheckState = CheckState.Unchecked
        ToolStripButtonOct.CheckState = CheckState.Checked
        CalcDec.Enabled = False
        '%
        CalcPercent.Enabled = False
        'Sqrt
        CalcSqrt.Enabled = False

        '(
        CalcLeftPar.Enabled = False
        ')
        CalcRightPar.Enabled = False

        Dim CurrentNumber As String = CalcField.Text
        Select Case CalcView
            Case CalcMode.Dec
                ' For example, Oct(Val("8")) gives "10".
                CalcField.Text = Oct(Val(CurrentNumber))
            Case CalcMode.Hex
                ' Hex reaches octal through decimal: "1F" becomes 31 here and "37" on the next
                ' line.
                CalcField.Text = CDbl("&H" & CurrentNumber)
                CalcField.Text = Oct(Val(CalcField.Text))
            Case CalcMode.Bin
                ' ConvBinToDec reads the field before it is overwritten, so "1000" gives 8 and
                ' then "10".
                CalcField.Text = Oct(ConvBinToDec().ToString)
        End Select
        CalcView = CalcMode.Oct
        OperationsList.Add(" ")
        OperationsList.Add(MSGOctMode)
        ShowOperationsList()
    End Sub

    ''' <summary>
    ''' Builds the binary text one hex digit at a time: Hex formats the value in base 16, rounding
    ''' any fraction to a whole number, and each digit is replaced by its 4-bit pattern from the
    ''' table. Example: 10 gives "A" and then "1010"; 5 gives "5" and then "0101".
    ''' </summary>
    Public Function ConvDecToBin(ByVal Val As Double) As String
        Dim HexDigit As Long
        Dim ValHex As String
        Dim ValBin As String
        ValHex = Hex(Val)
        For Index As Long = 1 To Len(ValHex)
            ' Maps each hex digit to 0 to 15: "0" to "9" give 0 to 9, and "A" gives 65 - 48 - 7 =
            ' 10. The digit then picks the 4-character slice starting at HexDigit * 4 + 1 in the
            ' table below. For "A" that slice starts at 41.
            HexDigit = Asc(Mid(ValHex, Index, 1)) - 48
            If HexDigit > 9 Then
                HexDigit = HexDigit - 7
            End If
            ValBin = ValBin & Mid("0000000100100011010001010110011110001001101010111100110111101111", HexDigit * 4 + 1, 4)
        Next
        On Error GoTo Errentry
        ' Starting at the first "1" drops the leading zeros, and at most 32 characters are kept,
        ' so "0101" becomes "101". For zero there is no "1", InStr returns 0, Mid rejects a start
        ' of 0, and the error handler returns "0".
        ConvDecToBin = Mid(ValBin, InStr(ValBin, "1"), 32)
        Exit Function
Errentry:
        ConvDecToBin = "0"
    End Function

    ''' <summary>
    ''' Reads CalcField.Text as binary digits and sums them from the right with weight 2 ^ I. For
    ''' "101", I = 0 adds 1, I = 1 adds 0 and I = 2 adds 4, giving 5. An empty field skips the loop
    ''' and returns 0.
    ''' </summary>
    Public Function ConvBinToDec() As Long
        Dim ValBin As String = CalcField.Text
        Dim Result As Long = 0
        For I As Integer = 0 To Len(ValBin) - 1
            Result = Result + Val(Mid(ValBin, Len(ValBin) - I, 1)) * 2 ^ I
        Next
        Return Result
    End Function

    Private Sub Calculator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If SplashOnExit Then
            CreateTime()
            ' Application.Exit below raises FormClosing again. Exiting keeps the About dialog from
            ' opening a second time, and the second pass, raised by Application.Exit itself, does not
            ' call it again.
            If Not Exiting Then
                Exiting = True
                FRMAbout.WColorIndex = WindowsColorIndex
                FRMAbout.ShowDialog(Me)
            End If
            ' Any result other than OK leaves Application.Exit uncalled, and since e.Cancel is
            ' never set, this form's own close still goes ahead.
            If FRMAbout.DialogResult = Windows.Forms.DialogResult.OK AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
                Application.Exit()
            End If
        End If
    End Sub

    Private Sub Calculator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting through the decimal handler sets the key states, the view checks and CalcView
        ' before the user can type anything.
        MenuViewDec_Click(sender, e)
    End Sub

    Private Sub MenuHelpTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHelpTopics.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub MenuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSave.Click
        Dim OutStream As StreamWriter
        ' MSGFileFilter supplies the filter's description, and the pattern limits the dialog to
        ' .txt files.
        SaveFileDialog1.Filter = MSGFileFilter & "(*.txt)|*.txt"
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' OutStream starts as Nothing, so the Finally check still works when CreateText
                ' fails before the stream exists.
                OutStream = File.CreateText(SaveFileDialog1.FileName)
                ' This header, trailing space included, is what MenuLoad compares the first line
                ' against, and what MenuLoadSO refuses as the wrong kind of file.
                OutStream.Write("CWPRSOLMM " & vbCrLf)
                OutStream.Write(Me.TextBoxOPList.Text)
                OutStream.Flush()
            Catch ex As Exception
                MsgBox(MSGFileNotCreatedOL & ex.Message)
            Finally
                If Not OutStream Is Nothing Then OutStream.Close()
            End Try
        End If
    End Sub

    Private Sub MenuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoad.Click
        Dim InStream As StreamReader
        OpenFileDialog1.Filter = MSGFileFilter & "(*.txt)|*.txt"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The overwrite question comes after a file is picked; answering No opens nothing and
            ' leaves the list untouched.
            If MsgBox(MSGOverWriteOL, MsgBoxStyle.YesNo, MSGTitleSizeOL) = MsgBoxResult.No Then Exit Sub
            Try
                InStream = File.OpenText(OpenFileDialog1.FileName)
                Dim LineStr As String = InStream.ReadLine()
                ' The comparison is exact, so a header missing its trailing space falls through to
                ' the unrecognised-file branch.
                If LineStr = "CWPRSOLMM " Then
                    Me.TextBoxOPList.Text = ""
                    If OperationsList.Count <> 0 Then
                        For I As Integer = OperationsList.Count To 1 Step -1
                            OperationsList.Remove(I)
                        Next
                    End If
                    ' Everything after the header becomes the text box content and is also added
                    ' to OperationsList as a single entry.
                    Me.TextBoxOPList.Text = InStream.ReadToEnd
                    OperationsList.Add(Me.TextBoxOPList.Text)
                ElseIf LineStr = "CWPRSSOMM" Then
                    ' A stored-operations file is recognised and refused here, so it never ends up
                    ' in the operations list.
                    MsgBox(MSGFileFormat, , MSGTitleFileNotRecognized)
                Else
                    ' For an unknown header the user may load the file anyway; ReadLine has
                    ' already consumed the first line, so that line is left out of the loaded
                    ' text.
                    Select Case MsgBox(MSGFileNotRecognized, MsgBoxStyle.YesNo, MSGTitleFileNotRecognized)
                        Case MsgBoxResult.Yes
                            Me.TextBoxOPList.Text = ""
                            If OperationsList.Count <> 0 Then
                                For I As Integer = OperationsList.Count To 1 Step -1
                                    OperationsList.Remove(I)
                                Next
                            End If
                            Me.TextBoxOPList.Text = InStream.ReadToEnd
                            OperationsList.Add(Me.TextBoxOPList.Text)
                        Case Else 'MsgBoxResult.No, MsgBoxResult.Cancel
                    End Select
                End If
            Catch ex As Exception
                MsgBox(MSGFileNotCreatedOL & ex.Message)
            Finally
                If Not InStream Is Nothing Then InStream.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Replaces the contents of ListView1 with the name=value lines of a stored-operations file.
    ''' </summary>
    Private Sub MenuLoadSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoadSO.Click
        Dim InStream As StreamReader
        OpenFileDialog1.Filter = MSGFileFilter & "(*.txt)|*.txt"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If MsgBox(MSGOverWriteSO, MsgBoxStyle.YesNo, MSGTitleSizeSO) = MsgBoxResult.No Then Exit Sub
            Try
                InStream = File.OpenText(OpenFileDialog1.FileName)
                Dim LineStr As String
                Dim FirstS As Integer
                Dim ReadListV As ListViewItem
                Dim ReadList As ListViewItem
                LineStr = InStream.ReadLine()
                If LineStr = "CWPRSSOMM" Then
                    ' The header is skipped, and the loop runs until ReadLine returns Nothing at
                    ' end of file; a file with only a header leaves the cleared list empty.
                    LineStr = InStream.ReadLine()
                    ListView1.Items.Clear()
                    While Not LineStr Is Nothing
                        ReadListV = New ListViewItem
                        ' Splits at the first "=": IndexOf is 0-based and Mid is 1-based, so
                        ' FirstS + 2 starts just past it. For "x=42", FirstS = 1, the text is "x"
                        ' and the subitem is "42". A line without "=" gives -1, Left throws, and
                        ' the Catch reports it while keeping the items already added.
                        FirstS = LineStr.IndexOf("=")
                        ReadListV.Text = Microsoft.VisualBasic.Left(LineStr, FirstS)
                        ReadListV.SubItems.Add(Mid(LineStr, FirstS + 2))
                        ListView1.Items.Add(ReadListV)
                        LineStr = InStream.ReadLine()
                    End While
                ElseIf LineStr = "CWPRSOLMM " Then
                    MsgBox(MSGFileFormat, , MSGTitleFileNotRecognized)
                Else
                    Select Case MsgBox(MSGFileNotRecognized, MsgBoxStyle.YesNo, MSGTitleFileNotRecognized)
                        Case MsgBoxResult.Yes
                            ' In the unknown-header case the first line has already been read
                            ' past, so any name=value pair on it is not loaded.
                            LineStr = InStream.ReadLine()
                            ListView1.Items.Clear()
                            While Not LineStr Is Nothing
                                ReadList = New ListViewItem
                                FirstS = LineStr.IndexOf("=")
                                ReadList.Text = Microsoft.VisualBasic.Left(LineStr, FirstS)
                                ReadList.SubItems.Add(Mid(LineStr, FirstS + 2))
                                ListView1.Items.Add(ReadList)
                                LineStr = InStream.ReadLine()
                            End While
                        Case Else 'MsgBoxResult.No, MsgBoxResult.Cancel
                    End Select
                End If
            Catch ex As Exception
                MsgBox(MSGFileNotCreatedSO & ex.Message)
            Finally
                If Not InStream Is Nothing Then InStream.Close()
                ' CalcRCL is enabled whenever the Try block was entered, whether the file loaded,
                ' was refused or failed.
                CalcRCL.Enabled = True
            End Try
        End If
    End Sub

    Private Sub MenuSaveSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSaveSO.Click
        Dim OutStream As StreamWriter
        SaveFileDialog1.Filter = MSGFileFilter & "(*.txt)|*.txt"
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                OutStream = File.CreateText(SaveFileDialog1.FileName)
                ' The header ends with a bare carriage return rather than vbCrLf;
                ' StreamReader.ReadLine treats a lone CR as a line end, so MenuLoadSO still reads
                ' it as one line.
                OutStream.Write("CWPRSSOMM" & vbCr)
                Dim PrintSO As String
                For Each item As ListViewItem In Me.ListView1.Items
                    ' Each row is written as text=first subitem, the format MenuLoadSO splits at
                    ' the first "="; a row with no subitem makes SubItems(1) throw, and the Catch
                    ' reports it.
                    PrintSO = item.Text & "=" & item.SubItems(1).Text & vbCrLf
                    OutStream.Write(PrintSO)
                    OutStream.Flush()
                Next

            Catch ex As Exception
                MsgBox(MSGFileNotCreatedSO & ex.Message)
            Finally
                If Not OutStream Is Nothing Then OutStream.Close()
            End Try
        End If
    End Sub

    Private Sub MenuLoadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoadAll.Click
        ' Each call shows its own file dialog and prompts, so cancelling one still lets the other
        ' run.
        MenuLoad_Click(sender, e)
        MenuLoadSO_Click(sender, e)
    End Sub
    Private Sub MenuSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSaveAll.Click
        ' Writes two separate files, with a dialog for each.
        MenuSave_Click(sender, e)
        MenuSaveSO_Click(sender, e)
    End Sub

    Private Sub MenuConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuConv.Click
        Dim OPtemp As String = CalcField.Text
        ' The text is converted to a number for the multiplication and the product back to text,
        ' so "10" with a ConversionVal of 2.54 gives "25.4".
        CalcField.Text = CalcField.Text * ConversionVal
        ' Logs the step as, for example, "10 = 25.4".
        OperationsList.Add(OPtemp & " = " & CalcField.Text)
        ShowOperationsList()
    End Sub

    Private Sub MenuClearOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuClearOL.Click
        CalcCOL_Click(sender, e)
    End Sub


    Private Sub MenuSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSetting.Click
        ' The settings form is filled from the current state before it opens, and nothing on this
        ' form changes unless the dialog returns OK.
        FRMSettings.ConversionValue.Text = ConversionVal
        FRMSettings.WColorIndex = WindowsColorIndex
        FRMSettings.BTNColorIndex = BTNColorIndex
        FRMSettings.LabelFont.Font = TextBoxOPList.Font
        FRMSettings.FontDialog1.Font = TextBoxOPList.Font
        ' Maps the saved language code to a combo index; an unknown code makes IndexOf return -1,
        ' which Math.Max raises to 0, the "EN" entry.
        FRMSettings.ComboBoxLang.SelectedIndex = Math.Max(0, Array.IndexOf({"EN", "IT", "FR"}, My.Settings.Language))
        FRMSettings.ShowDialog(Me)
        If FRMSettings.DialogResult = Windows.Forms.DialogResult.OK Then
            WindowsColorIndex = FRMSettings.WColorIndex
            BTNColorIndex = FRMSettings.BTNColorIndex
            ShowOperationsList()
            ' The color fields are updated first because SetBKGColor chooses the images from
            ' WindowsColorIndex rather than from its argument.
            SetBKGColor(WindowsColorIndex, BTNColorIndex)
            'Save settings
            My.Settings.CalculatorBckG = WindowsColorIndex
            My.Settings.ButtonsBckG = BTNColorIndex
            My.Settings.LastChanged = Today
            My.Settings.Fonts = FRMSettings.FontDialog1.Font
            ' My.Settings.Save persists the values so that they survive a restart.
            My.Settings.Save()
        End If
        ' Focus returns to the input field whether or not the settings were accepted.
        CalcField.Focus()
    End Sub

    ''' <summary>
    ''' Chooses the form and status strip backgrounds from WindowsColorIndex, 0 to 18; any other
    ''' value changes neither image, and SetButtonBKG runs in every case. Cases 0 and 18 use the
    ''' same status strip image.
    ''' </summary>
    Public Sub SetBKGColor(ByVal Windex As Integer, ByVal BIndex As Integer)
        Select Case WindowsColorIndex
            Case 0
                Me.BackgroundImage = PictureBoxGray.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkg
            Case 1
                Me.BackgroundImage = PictureBoxBlue.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgBlue
            Case 2
                Me.BackgroundImage = PictureBoxBW.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgBW
            Case 3
                Me.BackgroundImage = PictureBoxCopper.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgCooper
            Case 4
                Me.BackgroundImage = PictureBoxGreen.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgGreen
            Case 5
                Me.BackgroundImage = PictureBoxOrange.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgOrange
            Case 6
                Me.BackgroundImage = PictureBoxOY.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgOY
            Case 7
                Me.BackgroundImage = PictureBoxRed.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgRed
            Case 8
                Me.BackgroundImage = PictureBoxYellow.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgYellow
            Case 9
                Me.BackgroundImage = PictureBoxWater.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgWater
            Case 10
                Me.BackgroundImage = PictureBoxGray1.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgGray
            Case 11
                Me.BackgroundImage = PictureBoxDeepBlue.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgDeepBlue
            Case 12
                Me.BackgroundImage = PictureBoxDeepGreen.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgDeepGreen
            Case 13
                Me.BackgroundImage = PictureBoxLightGreen.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgLightGreen
            Case 14
                Me.BackgroundImage = PictureBoxPink.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgPink
            Case 15
                Me.BackgroundImage = PictureBoxViolet.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgViolet
            Case 16
                Me.BackgroundImage = PictureBoxSalmon.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgSalmon
            Case 17
                Me.BackgroundImage = PictureBoxWhite.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkgWhite
            Case 18
                Me.BackgroundImage = PictureBoxBlack.BackgroundImage
                StatusStrip.BackgroundImage = My.Resources.ButtonBkg
        End Select
        SetButtonBKG()
    End Sub

End Class
