' Evaluates bracketed expressions typed with the parenthesis buttons, prints the operation tape or
' the stored results, and stores results under names. A "(" click starts expression mode; the ")"
' that closes the last group appends "|" to the text and calls do_Line. do_Line calls parsestring
' to rewrite ExprString, then next_token and expr compute the value. parsestring relies on
' GetValueBeforeOp and GetValueAfterOp, which set PLeftIndex and PRightIndex to the operand bounds
' it uses for each insert. Printing pages through either list with the shared cursor field and
' rewinds it to 0 when a list is finished.
Imports System.Drawing.Printing

Partial Public Class Calculator
    Inherits System.Windows.Forms.Form

#Region "Parse String Calc"
    ''' <summary>
    ''' Rewrites ExprString in place so that each operator and its operands form their own
    ''' parenthesised group, with * and / grouped before + and -. It expects the text to start with
    ''' "(" and end with ")|", as CalcRightPar_Click builds it. Mid positions are 1-based, while
    ''' Insert and Remove indexes are 0-based, so a Mid position p is index p - 1.
    ''' </summary>
    Sub parsestring()
        Try
            Dim s1 As Char
            Dim s2 As Char
            Dim i As Integer
            Dim j As Integer
            Dim strLen As Integer
            Dim ValA As String
            Dim ValB As String
            Dim ValAc As Boolean
            Dim ValBc As Boolean
            Dim NumP As Integer

            ' strLen is read once here, and each group inserted below adds 2 to it so the scanning
            ' loops reach the new end.
            strLen = Len(ExprString)
            ValAc = False
            ValBc = False

            i = 1
            ' Checks each pair of adjacent characters. Two operators side by side, as in
            ' "(3*-2)|", reject the whole expression.
            While i <= strLen - 1
                s1 = Mid(ExprString, i, 1)
                s2 = Mid(ExprString, i + 1, 1)

                Select Case s1
                    Case "*"
                        ValAc = True
                    Case "/"
                        ValAc = True
                    Case "+"
                        ValAc = True
                    Case "-"
                        ValAc = True
                    Case Else
                        ValAc = False
                End Select

                Select Case s2
                    Case "*"
                        ValBc = True
                    Case "/"
                        ValBc = True
                    Case "+"
                        ValBc = True
                    Case "-"
                        ValBc = True
                    Case Else
                        ValBc = False
                End Select

                If ValAc And ValBc Then
                    ' The number becomes the string "0", which is not empty, so do_Line still
                    ' evaluates it and shows 0.
                    ExprString = 0
                    Exit Sub
                End If

                ValAc = False
                ValBc = False

                i += 1
            End While

            ' Position 2 is the first character inside the opening "(", and Len - 2 is the last
            ' character before ")|". For "(3+4)|" (length 6) these are "3" and "4".
            s1 = Mid(ExprString, 2, 1)
            s2 = Mid(ExprString, Len(ExprString) - 2, 1)

            If Not IsNumeric(s1) And Not s1 = "-" And Not s1 = "(" Then
                ' Index 1 is Mid position 2, so a leading operator such as the "*" in "(*3+4)|" is
                ' dropped, while a leading "-" is kept as a sign.
                ExprString = ExprString.Remove(1, 1)
            End If

            If Not IsNumeric(s2) And Not s2 = ")" Then
                ExprString = ExprString.Remove(Len(ExprString) - 3, 1)
            End If

            ' The first grouping pass handles * and /, so their operands are bound before + and -
            ' see them.
            i = 1
            While i < strLen
                If Mid(ExprString, i, 1) = "*" Or Mid(ExprString, i, 1) = "/" Then
                    ValA = GetValueBeforeOp(i)
                    ValB = GetValueAfterOp(i)
                    If IsNumeric(ValA) And IsNumeric(ValB) Then
                        ' PLeftIndex and PRightIndex were just set by the two calls above. These
                        ' are the characters just outside the operand pair.
                        s1 = Mid(ExprString, PLeftIndex - 1, 1)
                        s2 = Mid(ExprString, PRightIndex + 1, 1)
                        If s1 = "(" And s2 = ")" Then
                        Else
                            ' Example: "(3+4*2)|" with "*" at position 5 gives PLeftIndex 4 and
                            ' PRightIndex 6. "(" goes in at index 3, which makes "(3+(4*2)|". The
                            ' operand has shifted one place right, so index PRightIndex + 1 = 7
                            ' lands just after "2", which gives "(3+(4*2))|".
                            ExprString = ExprString.Insert(PLeftIndex - 1, "(")
                            ExprString = ExprString.Insert(PRightIndex + 1, ")")
                            ' The inserted "(" moved the operator one place right, so i steps past
                            ' it here and again at the end of the loop.
                            i += 1
                            strLen += 2
                        End If
                    ElseIf IsNumeric(ValB) Then
                        ' If the left operand is a closed group, a second "(" is placed just
                        ' after the nearest "(" to its left. A right operand that is a group
                        ' is already bracketed.
                        If Mid(ExprString, i - 1, 1) = ")" Then
                            For j = i To 1 Step -1
                                If Mid(ExprString, j, 1) = "(" Then
                                    ExprString = ExprString.Insert(j, "(")
                                    GoTo SkipP1
                                End If
                            Next
                        End If

' The ")" closes the group after the right operand. For "((1+2)*3)|" this gives "(((1+2)*3))|".
SkipP1:                     ExprString = ExprString.Insert(PRightIndex + 1, ")")
                        i += 1
                        strLen += 2
                    End If
                End If
                i += 1
            End While

            ' The second pass handles + and -. By now each product or quotient is one group and
            ' counts as a non-numeric operand.
            i = 1
            While i < strLen
                If Mid(ExprString, i, 1) = "+" Or Mid(ExprString, i, 1) = "-" Then
                    ValA = GetValueBeforeOp(i)
                    ValB = GetValueAfterOp(i)
                    If IsNumeric(ValA) And IsNumeric(ValB) Then
                        s1 = Mid(ExprString, PLeftIndex - 1, 1)
                        s2 = Mid(ExprString, PRightIndex + 1, 1)
                        ' For "((1+2)+3)|" at the first "+", the operand pair "1","2" is already
                        ' enclosed by "(" and ")", so nothing is inserted.
                        If s1 = "(" And s2 = ")" Then
                        Else
                            ExprString = ExprString.Insert(PLeftIndex - 1, "(")
                            ExprString = ExprString.Insert(PRightIndex + 1, ")")
                            i += 1
                            strLen += 2
                        End If
                    Else
                        ' When the right operand opens a group, the ")" is inserted just before
                        ' the first ")" that follows the operator.
                        If Mid(ExprString, i + 1, 1) = "(" Then
                            For j = i To Len(ExprString)
                                If Mid(ExprString, j + 1, 1) = ")" Then
                                    ExprString = ExprString.Insert(j, ")")
                                    GoTo SkipP2
                                End If
                            Next
                        Else
                            ExprString = ExprString.Insert(PRightIndex, ")")
                        End If

' Index 1 is just inside the leading "(", so the new group opens at the start of the expression.
SkipP2:                     ExprString = ExprString.Insert(1, "(")
                        i += 1
                        strLen += 2
                    End If
                End If
                i += 1
            End While

            ' Counts, up to depth 3, how many leading "(" are matched by ")" at the same depth
            ' from the end. It uses Len - i because the last character is the "|".
            NumP = 0
            For i = 1 To 3
                If Mid(ExprString, i, 1) = "(" And Mid(ExprString, Len(ExprString) - i, 1) = ")" Then
                    NumP += 1
                End If
            Next

            ' Example: "(((1+2)+3))|" has NumP 2. The first "(" is removed, then index Len - 2,
            ' the ")" before "|", which gives "((1+2)+3)|".
            If NumP >= 2 Then
                ExprString = ExprString.Remove(0, 1)
                ExprString = ExprString.Remove(Len(ExprString) - 2, 1)
            End If

        Catch ex As Exception
            ' Only a message is shown. ExprString keeps any partial rewrite, and do_Line goes on
            ' to evaluate it.
            MsgBox("Non Valid Expression")
        End Try
    End Sub
#End Region

#Region "Get value before/after operator"
    '**********************************************************************
    'Get value before operator
    '**********************************************************************
    Function GetValueBeforeOp(ByVal SearchIndex As Integer)
        '*                Calcola il valore prima dell'operatore             *
        Dim sc As String = ""
        Dim s As String
        Dim c As Char

        ' Reads leftward from the character before the operator and gathers digits and the decimal
        ' separator into sc in reverse order.
        c = Mid(ExprString, SearchIndex - 1, 1)

        ' The loop tests the character read on the previous pass. The last pass therefore reads
        ' one non-digit, adds nothing (Case Else), and still decrements SearchIndex.
        While IsNumeric(c) Or c = mDecSeparator
            c = Mid(ExprString, SearchIndex - 1, 1)
            Select Case c
                Case "0"
                    sc &= c
                Case "1"
                    sc &= c
                Case "2"
                    sc &= c
                Case "3"
                    sc &= c
                Case "4"
                    sc &= c
                Case "5"
                    sc &= c
                Case "6"
                    sc &= c
                Case "7"
                    sc &= c
                Case "8"
                    sc &= c
                Case "9"
                    sc &= c
                Case CType(mDecSeparator, Char)
                    sc &= c
                Case Else
                    'do nothing
            End Select
            SearchIndex -= 1
        End While

        ' Undoes that extra step. For "(3+4*2)|" with "*" at 5, SearchIndex ends at 3 and
        ' PLeftIndex becomes 4, the position of "4".
        SearchIndex += 1
        PLeftIndex = SearchIndex

        ' Reverses sc into reading order, so "21" collected from "12" becomes "12".
        If sc <> "" Then
            SearchIndex = Len(sc)
            While SearchIndex >= 1
                s &= Mid(sc, SearchIndex, 1)
                SearchIndex -= 1
            End While
        End If

        ' When no digit was found, s was never assigned and the result is Nothing, which IsNumeric
        ' rejects in parsestring.
        Return s

    End Function
    '**********************************************************************
    'Get value after operator
    '**********************************************************************
    Function GetValueAfterOp(ByVal SearchIndex As Integer)
        '*                Calcola il valore dopo l'operatore             *
        Dim s As String
        Dim c As Char

        ' Mirrors GetValueBeforeOp, reading rightward from the character after the operator and
        ' appending in reading order.
        c = Mid(ExprString, SearchIndex + 1, 1)

        While IsNumeric(c) Or c = mDecSeparator
            c = Mid(ExprString, SearchIndex + 1, 1)
            Select Case c
                Case "0"
                    s &= c
                Case "1"
                    s &= c
                Case "2"
                    s &= c
                Case "3"
                    s &= c
                Case "4"
                    s &= c
                Case "5"
                    s &= c
                Case "6"
                    s &= c
                Case "7"
                    s &= c
                Case "8"
                    s &= c
                Case "9"
                    s &= c
                Case CType(mDecSeparator, Char)
                    s &= c
                Case Else
                    'do nothing
            End Select
            SearchIndex += 1
        End While

        ' The loop also steps one past the first non-digit. For "(3+4*2)|" with "*" at 5,
        ' PRightIndex becomes 6, the position of "2".
        SearchIndex -= 1
        PRightIndex = SearchIndex

        ' Returns Nothing when no digit follows, for example when the right operand is a "("
        ' group.
        Return s

    End Function
#End Region

#Region "Do Line"
    Public Sub do_Line()

        ' Sets cur_Char to 0 before next_token reads the new ExprString.
        cur_Char = 0

        ' A length of 3 or less, such as "()|", holds no expression, so 0 is shown.
        If Len(ExprString) > 3 Then

            parsestring()

            If ExprString <> "" Then
                ' next_token has to run before expr so that expr starts with the first token
                ' loaded.
                next_token()
                CalcField.Text = expr().ToString()
            End If
        Else
            CalcField.Text = "0"
        End If
        ' Leaves expression mode. The open count is reset even if evaluation failed.
        mLastInput = Operation.Operand
        NumOpenPar = 0
        ExprMode = False
    End Sub
#End Region

#Region "Parenthesis Open/Close"
    'Click button Open Paren
    Private Sub CalcLeftPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcLeftPar.Click

        ' Only the first "(" enters expression mode. It clears the display and disables the
        ' single-operand keys until the groups close.
        If Not ExprMode Then
            ExprMode = True
            CalcField.Clear()
            CalcSqrt.Enabled = False
            CalcPercent.Enabled = False ' set Percent Botton false
            CalcSign.Enabled = False
        End If
        ' NumOpenPar counts unclosed groups, and the status bar shows it next to the last operand.
        NumOpenPar += 1

        ToolStripStatusLabel.Visible = True
        ToolStripStatusLabel.Text = MSGOpenPar & NumOpenPar.ToString() & " / " + MSGLastOperand & RepOperand.ToString()

        CalcField.Text &= "("
        mAllowBackSpace = True
        CalcField.Focus()
    End Sub

    'Click buttom Close Paren
    Private Sub CalcRightPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcRightPar.Click

        ' The count is clamped at 0, so a ")" with no open group still counts as closing and
        ' triggers evaluation below.
        NumOpenPar -= 1

        If NumOpenPar < 1 Then
            NumOpenPar = 0
        End If

        If NumOpenPar = 0 Then
            If RepOperand = 0 Then
                ToolStripStatusLabel.Text = MSGToolStripStandard
            Else
                ToolStripStatusLabel.Text = MSGLastOperand & RepOperand.ToString()
            End If
        Else
            ToolStripStatusLabel.Text = MSGOpenPar & NumOpenPar.ToString() & " / " + MSGLastOperand + RepOperand.ToString()
        End If

        CalcField.Text &= ")"

        If NumOpenPar = 0 Then
            ' The "|" terminator is what parsestring's Len - 2 and Len - 3 offsets and its final
            ' cleanup expect after the last ")".
            ExprString = CalcField.Text + "|"
            do_Line()
            CalcSqrt.Enabled = True
            CalcPercent.Enabled = True ' set Percent Botton True
            CalcSign.Enabled = True
        End If
        CalcField.Focus()
    End Sub
#End Region

#Region "Print Document"
    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        ' Mono's preview draws each page on an upright sheet of PaperSize, so a landscape page needs its sides swapped.
        If Type.GetType("Mono.Runtime") IsNot Nothing And e.PageSettings.Landscape And PrintDocument1.PrintController.IsPreview Then e.PageSettings.PaperSize = New PaperSize(e.PageSettings.PaperSize.PaperName, e.PageSettings.PaperSize.Height, e.PageSettings.PaperSize.Width)
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Mono's printer draws in points, not in the hundredths of an inch of the layout and the preview.
        If Type.GetType("Mono.Runtime") IsNot Nothing And Not PrintDocument1.PrintController.IsPreview Then e.Graphics.ScaleTransform(0.72, 0.72)

        ' Prints the stored-results list when its tab is selected and the operation tape
        ' otherwise. Each PrintPage call prints one page.
        If TabControl1.SelectedTab Is TabStored Then
            Call PrintStoredOperand(sender, e)
        Else
            Call PrintOperationsList(sender, e)
        End If

    End Sub

    'print OperationsList
    Private Sub PrintOperationsList(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim posY As Integer           'current height
        Dim posX As Integer           'current length
        Dim myFontTitle As New Drawing.Font(TextBoxOPList.Font.Name, TextBoxOPList.Font.Size + 2, System.Drawing.FontStyle.Bold)
        Dim myFont As Font = New Drawing.Font(TextBoxOPList.Font.Name, TextBoxOPList.Font.Size)
        Dim stringSize As New SizeF                               'to determine the length and height of the string to be printed
        Dim MyString As String = MSGTitleOL

        ' An empty tape prints nothing and leaves HasMorePages false, so the job ends.
        If TextBoxOPList.Text.Length = 0 Then
            Exit Sub
        End If

        Dim PageEnd As Integer          ' size of paper - margin: where the text of a page must end
        Dim outString As String         'line to be printed
        ' In landscape the page's vertical extent is taken from PaperSize.Width, with
        ' Margins.Right as the bottom limit. SetHPos and SetWPos use the same swapped layout.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            PageEnd = PrintDocument1.DefaultPageSettings.PaperSize.Width - PrintDocument1.DefaultPageSettings.Margins.Right
        Else
            PageEnd = PrintDocument1.DefaultPageSettings.PaperSize.Height - PrintDocument1.DefaultPageSettings.Margins.Bottom
        End If

        'First Print Title
        posY = SetHPos()
        stringSize = e.Graphics.MeasureString(MyString, myFontTitle)   'the region will be the length of the string and height of the font
        posX = SetWPos(stringSize, MSGTitleSizeOL)
        e.Graphics.DrawString(MyString, myFontTitle, Brushes.Black, posX, posY)
        posY += stringSize.Height

        'Print the list
        outString = GetNextLine()             'first line
        'Loops until Cursor reaches end of text
        Do While outString <> "" Or cursor < TextBoxOPList.Text.Length
            ' The loop keeps going on a blank line, which GetNextLine returns as "", as long as
            ' cursor has not reached the end.
            stringSize = e.Graphics.MeasureString(outString, myFont)            'the region will be the length of the string and height of the font
            posX = SetWPos(stringSize, MSGTitleSizeOL)
            ' The separator line is pushed 20 units right.
            If outString = "______________________" Then
                posX += 20
            End If
            e.Graphics.DrawString(outString, myFont, Brushes.Black, posX, posY)
            posY += stringSize.Height
            ' The line that crosses PageEnd is still drawn on this page. cursor keeps its place,
            ' so the next PrintPage call resumes with the following line and redraws the title.
            If (posY >= PageEnd) And (outString <> "") Then
                'the page is full
                e.HasMorePages = True
                posY = SetHPos()
                Exit Sub
            Else
                e.HasMorePages = False
            End If
            outString = GetNextLine()
        Loop

        ' Rewinds cursor once the whole tape is printed, so the next print job, or the stored
        ' list, starts from the beginning.
        GetNextLine(True)

    End Sub

    'Print Stored Operand
    Private Sub PrintStoredOperand(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim posY As Integer           'current height
        Dim posX As Integer           'current length
        Dim myFontTitle As New Drawing.Font(TextBoxOPList.Font.Name, TextBoxOPList.Font.Size + 2, System.Drawing.FontStyle.Bold)
        Dim myFont As Font = New Drawing.Font(TextBoxOPList.Font.Name, TextBoxOPList.Font.Size)
        Dim stringSize As New SizeF                               'to determine the length and height of the string to be printed
        Dim MyString As String = MSGTitleSO
        Dim PageEnd As Integer          ' size of paper - margin: where the text of a page must end
        Dim outString As String         'line to be printed

        If PrintDocument1.DefaultPageSettings.Landscape Then
            PageEnd = PrintDocument1.DefaultPageSettings.PaperSize.Width - PrintDocument1.DefaultPageSettings.Margins.Right
        Else
            PageEnd = PrintDocument1.DefaultPageSettings.PaperSize.Height - PrintDocument1.DefaultPageSettings.Margins.Bottom
        End If

        posY = SetHPos()
        stringSize = e.Graphics.MeasureString(MyString, myFontTitle)   'the region will be the length of the string and height of the font
        posX = SetWPos(stringSize, MSGTitleSizeSO)
        e.Graphics.DrawString(MyString, myFontTitle, Brushes.Black, posX, posY)
        ' The title is followed by a blank gap of one title height before the items.
        posY += stringSize.Height * 2

        For Each itm As ListViewItem In ListView1.Items
            ' The items printed on the pages before are skipped.
            If itm.Index < cursor Then Continue For
            ' cursor holds the number of items already printed on earlier pages of this job.
            cursor += 1
            outString = itm.Text & " = " & itm.SubItems(1).Text
            stringSize = e.Graphics.MeasureString(outString, myFont)   'the region will be the length of the string and height of the font
            posX = SetWPos(stringSize, MSGTitleSizeSO)
            e.Graphics.DrawString(outString, myFont, Brushes.Black, posX, posY)
            posY += stringSize.Height
            ' If the last item exactly fills the page, one more page is requested. That page gets
            ' only the title, because every item is then skipped.
            If (posY >= PageEnd) Then
                'the page is full
                e.HasMorePages = True
                posY = SetHPos()
                Exit Sub
            Else
                e.HasMorePages = False
            End If
        Next
        ' Resets the shared cursor after the last item so the next job starts at item 0.
        cursor = 0
    End Sub

    ''' <summary>
    ''' Returns the next CR-terminated line of TextBoxOPList from cursor and skips the CR LF
    ''' pair. The cursor persists across calls, so a multi-page print resumes where the last
    ''' page stopped. A blank line also returns "", as does the end of the text.
    ''' </summary>
    Public Function GetNextLine(Optional ByVal reset As Boolean = False) As String
        Dim strOut As String = ""
        If reset = False Then
            If cursor >= TextBoxOPList.Text.Length Then
                'reached the end of the string
                Return ""
            Else
                ' Reads characters up to the next CR. Text that ends without a CR returns the
                ' remainder and leaves cursor at the end.
                Do While TextBoxOPList.Text(cursor) <> ControlChars.Cr
                    strOut &= TextBoxOPList.Text(cursor)
                    cursor += 1
                    If cursor >= TextBoxOPList.Text.Length Then
                        Return (strOut)
                    End If
                Loop
                ' Steps over CR and the LF assumed to follow it.
                cursor += 2
                Return (strOut)
            End If
        Else
            ' With reset set, only cursor is rewound, and PrintOperationsList ignores the result.
            cursor = 0
        End If
    End Function

    'set Horizontal Printing Position
    Public Function SetWPos(ByVal stringSize As SizeF, ByVal ListTitle As String) As Integer
        Dim posX As Integer

        ' Landscape right-aligns both lists against PaperSize.Height minus Margins.Bottom.
        ' Portrait right-aligns the tape and left-aligns the stored list at Margins.Left.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            posX = PrintDocument1.DefaultPageSettings.PaperSize.Height - PrintDocument1.DefaultPageSettings.Margins.Bottom - stringSize.Width
        Else
            If ListTitle = MSGTitleSizeOL Then
                posX = PrintDocument1.DefaultPageSettings.PaperSize.Width - PrintDocument1.DefaultPageSettings.Margins.Right - stringSize.Width
            Else
                posX = PrintDocument1.DefaultPageSettings.Margins.Left
            End If
        End If
        Return posX
    End Function

    'Set Vertical Printing Position
    Public Function SetHPos() As Integer
        Dim posY As Integer
        ' The top of the text uses Margins.Right in landscape, matching the swapped layout in
        ' PageEnd.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            posY = PrintDocument1.DefaultPageSettings.Margins.Right
        Else
            posY = PrintDocument1.DefaultPageSettings.Margins.Top
        End If
        Return posY
    End Function
#End Region

#Region "Click Menu Print item"
    Private Sub MenuPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPrintSetup.Click
        ' The dialog edits a copy only when OK is pressed. SetWPos, SetHPos and PageEnd all read
        ' DefaultPageSettings, not the page settings passed to the event.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If
    End Sub
    Private Sub MenuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPrintPreview.Click
        Try
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
            ' Mono's preview leaves its own controller on the document: the next print needs the printer's.
            PrintDocument1.PrintController = New StandardPrintController
        Catch psExcpt As Exception
            MsgBox(MSGPrintFailed & vbCrLf & psExcpt.Message)
        End Try
    End Sub
    Private Sub MenuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPrint.Click
        Try
            ' Prints the list on the selected tab. Failures are reported, not thrown.
            PrintDocument1.Print()
        Catch psExcpt As Exception
            MsgBox(MSGPrintFailed & vbCrLf & psExcpt.Message)
        End Try
    End Sub
    Private Sub MenuPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPrintAll.Click
        Try
            ' PrintPage chooses the list from the selected tab: the stored list first, then the tape.
            TabControl1.SelectedTab = TabStored
            ' Two separate jobs. Each one rewinds cursor when it finishes, so the second job
            ' starts at the top of the tape.
            PrintDocument1.Print()
            TabControl1.SelectedTab = TabOP
            PrintDocument1.Print()
        Catch psExcpt As Exception
            MsgBox(MSGPrintFailed & vbCrLf & psExcpt.Message)
        End Try
    End Sub
#End Region

#Region "Store Result"
    Private Sub CalcSTO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcSTO.Click
        'Store result button click
        FRMStoreName.STName.Text = MSGStore & CStr(ListView1.Items.Count + 1)
        FRMStoreName.LabelValue.Text = CalcField.Text
        ' The item is not added here. FRMStoreName raises UpdateSTOList, and that handler does the
        ' storing.
        FRMStoreName.ShowDialog()
        CalcField.Focus()
    End Sub

    'Update the Stored Operation list after a click on OK button in the second Form
    Private Sub UpdateSTOList() Handles FRMStoreName.UpdateSTOList
        ' Handles FRMStoreName's UpdateSTOList event and stores CalcField's current text under
        ' the name entered in FRMStoreName.
        Dim aListviewitem As New ListViewItem
        'if the dialiog FRMStoreName return ok the result is added to the listview
        If FRMStoreName.DialogResult = Windows.Forms.DialogResult.OK Then
            'If a name is not givrn the name will be assigned automatically
            If FRMStoreName.STName.Text = "" Then
                ' A blank name gets the same numbered default that CalcSTO_Click proposed.
                FRMStoreName.STName.Text = MSGStore & CStr(ListView1.Items.Count + 1)
            End If
            'controll if the name is an existent one in case overwrite the existent name
            For c = 0 To ListView1.Items.Count - 1
                ' Only the first item whose name matches is handled, because the loop exits after
                ' it.
                If ListView1.Items(c).Text = FRMStoreName.STName.Text Then
                    Dim displayBox As MsgBoxResult
                    displayBox = MsgBox(MSGSTNameExist, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, MSGSTNameExistTitle)
                    If displayBox = MsgBoxResult.Yes Then
                        ' Answering Yes removes the old item and appends the new value at the end
                        ' of the list. Answering No leaves the list unchanged.
                        ListView1.Items.RemoveAt(c)
                        aListviewitem.Text = FRMStoreName.STName.Text
                        aListviewitem.ToolTipText = aListviewitem.Text
                        aListviewitem.SubItems.Add(CalcField.Text)
                        ListView1.Items.Add(aListviewitem)
                        ListView1.Refresh()
                    End If
                    Exit Sub
                End If
            Next
        End If
        ' Stores the name with the current display text as the value sub-item, which the
        ' stored-list printout reads as SubItems(1).
        aListviewitem.Text = FRMStoreName.STName.Text
        aListviewitem.ToolTipText = aListviewitem.Text
        aListviewitem.SubItems.Add(CalcField.Text)
        ListView1.Items.Add(aListviewitem)
        ' Recall becomes available once at least one result is stored.
        CalcRCL.Enabled = True
    End Sub

    Private Sub MenuSTO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSTO.Click
        ' The menu item does the same thing as the STO button.
        CalcSTO_Click(sender, e)
    End Sub
#End Region

#Region "MenuSettings"
    Private Sub UpdateConvValue() Handles FRMSettings.UpdateConvValue
        ' Copies the text entered in FRMStoreName's settings counterpart, FRMSettings, into
        ' ConversionVal whenever that form raises UpdateConvValue.
        ConversionVal = FRMSettings.ConversionValue.Text
    End Sub
#End Region

End Class
