' Drives the calculator form's keypad. Digit and hex-letter keys build a number in CalcField, and
' operator keys fold it into a running two-operand accumulator in CalcRes_Click, which applies the
' operator chosen on the previous press and logs each step to OperationsList. The handlers share
' state through fields such as mLastInput, mNumOps, mOp1, mOp2, mOpFlag, mOpPrev and RepOperand,
' so any handler that reroutes to CalcRes_Click sets mLastInput, and KeyPr with KeyPressed, first.
' CalcFieldToDec turns values shown in hex, octal or binary back to decimal before any arithmetic.
' In expression mode the keys append text instead, and a recursive-descent parser (next_token,
' factor, term, expr) evaluates ExprString following the grammar written in the comments.
Imports System.Math

Partial Public Class Calculator
    Inherits System.Windows.Forms.Form

#Region "...Operation Event..."

    ''' <summary>
    ''' Backspace works only while a number is being typed: CalcNum_Click enables it and
    ''' CalcRes_Click disables it. A one-character entry becomes "0".
    ''' </summary>
    Private Sub CalcBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcBS.Click
        Dim Value As String
        If mAllowBackSpace Then
            Value = CalcField.Text
            If Len(Value) > 1 Then
                Value = Mid(Value, 1, Len(Value) - 1)
            Else
                Value = "0"
            End If
            ' A lone minus left over from a negative number is not a value, so it also becomes
            ' "0": "-5" trims to "-" and then to "0".
            If Value = "-" Then Value = "0"
            CalcField.Text = Value
            CalcField.Focus()
        End If
    End Sub

    Private Sub CalcCan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcCan.Click
        Reset()
    End Sub

    ''' <summary>
    ''' After typing, Clear Entry blanks the entry and any pending expression text. After an
    ''' operator, it restores the operator that was pending before that press (mOpPrev), so a
    ''' mistaken operator can be replaced. Setting mLastInput to CE makes the next digit start a
    ''' fresh number and stops a following operator from counting as repeated.
    ''' </summary>
    Private Sub CalcCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcCE.Click
        If mLastInput.Equals(Operation.Operand) Then
            CalcField.Text = "0"
            ExprString = ""
        ElseIf mLastInput.Equals(Operation.Operators) Then
            mOpFlag = mOpPrev
        End If
        mLastInput = Operation.CE
        CalcField.Focus()
    End Sub

    ''' <summary>
    ''' mNumOps counts the operands held. At 1, the entry becomes mOp1. At 2, the operator saved
    ''' from the previous press (mOpFlag) combines mOp1 with mOp2, the result goes back into mOp1
    ''' and the count drops to 1. Only after that is this press's operator recorded, so each
    ''' operator is applied one press late.
    ''' </summary>
    Private Sub CalcRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcRes.Click
        Dim Value As String
        Dim RepeatedOperator As Boolean
        Dim ChosenButton As Button

        ' In expression mode the result key closes a parenthesis instead, handing over to
        ' CalcRightPar_Click.
        If ExprMode Then
            CalcRightPar_Click(sender, e)
            Exit Sub
        End If

        mAllowBackSpace = False

        ' An operator pressed right after another reuses the last operand. For example, 5 + + sets
        ' mOp2 from RepOperand (5) and gives 10.
        If mLastInput = Operation.Operators Then
            RepeatedOperator = True
        End If

        ' After CE or any other non-operand input, an operator press counts no operand, so nothing
        ' is combined.
        If mLastInput.Equals(Operation.Operand) Or RepeatedOperator Then
            mNumOps = mNumOps + 1
        End If
        ' Hex, octal and binary entries arrive here as decimal strings, ready for Double.Parse.
        Value = CalcFieldToDec()

        Select Case mNumOps
            Case 1
                mOp1 = Double.Parse(Value)
                RepOperand = mOp1
            Case 2
                If Not RepeatedOperator Then
                    mOp2 = Double.Parse(Value)
                    RepOperand = mOp2
                Else
                    mOp2 = RepOperand
                End If
                ToolStripStatusLabel.Text = MSGLastOperand & _
                            RepOperand.ToString() & " || " & MSGRepOperator
                Select Case mOpFlag
                    Case "+"
                        mOp1 = mOp1 + mOp2

                    Case "-"
                        mOp1 = mOp1 - mOp2

                    Case "*"
                        mOp1 = mOp1 * mOp2

                    Case "/"
                        ' Dividing by zero only warns; mOp1 keeps its value and the sequence goes
                        ' on.
                        If mOp2 = 0 Then
                            MsgBox(MSGDiv0, MsgBoxStyle.OkOnly, MSGDiv0Title)
                        Else
                            mOp1 = mOp1 / mOp2
                        End If

                    ' Bitwise operators round both operands to Long with CLng before combining
                    ' them. The two spellings cover the button captions and the upper-case names
                    ' that Calculate passes in KeyPr.
                    Case "And", "AND"
                        mOp1 = CLng(mOp1) And CLng(mOp2)

                    Case "Or", "OR"
                        mOp1 = CLng(mOp1) Or CLng(mOp2)

                    Case "Xor", "XOR"
                        mOp1 = CLng(mOp1) Xor CLng(mOp2)

                    ' Percent takes mOp2 percent of mOp1, shows it as the entry, restores the
                    ' operator CalcPercent_Click saved in mOpPrev, and leaves one operand held.
                    ' For 200 + 10 %, mOp2 = 200 / 100 * 10 = 20, the field shows 20, and a
                    ' following = adds it to give 220.
                    Case "%"
                        OperationsList.Add(mOp2.ToString & "%")
                        mOp2 = mOp1 / 100 * mOp2
                        CalcField.Text = mOp2.ToString
                        mNumOps = 1
                        mOpFlag = mOpPrev
                        CalcField.Focus()
                        Exit Sub

                    ' After "=", the next entry replaces the accumulator instead of combining with
                    ' the old result.
                    Case "="
                        mOp1 = mOp2
                End Select
                ' Only the decimal view shows mOp1 directly and logs the operand. The other views
                ' log the field text before overwriting it with the result converted to their
                ' base, through Val with Hex or Oct, or through ConvDecToBin.
                If CalcView = CalcMode.Dec Then
                    CalcField.Text = mOp1.ToString()
                    If ExprString = "" Then
                        OperationsList.Add(mOp2.ToString())
                    Else
                        ' The last character of ExprString is dropped before it is logged together
                        ' with the operand.
                        ExprString = Strings.Left(ExprString, ExprString.Length - 1)
                        OperationsList.Add(ExprString + " || " & mOp2.ToString())
                        ExprString = ""
                    End If

                ElseIf CalcView = CalcMode.Hex Then
                    OperationsList.Add(CalcField.Text)
                    CalcField.Text = Hex(Val(mOp1.ToString()))
                ElseIf CalcView = CalcMode.Oct Then
                    OperationsList.Add(CalcField.Text)
                    CalcField.Text = Oct(Val(mOp1.ToString()))
                Else
                    OperationsList.Add(CalcField.Text)
                    CalcField.Text = ConvDecToBin(mOp1).ToString

                End If
                ' The result stays held as the first operand for the next operator.
                mNumOps = 1
        End Select
        mLastInput = Operation.Operators
        ' mOpPrev keeps the operator just applied, so that CE or percent can restore it.
        mOpPrev = mOpFlag
        ' The operator is the button caption unless a keystroke supplied KeyPr. Captions must
        ' match the Case labels above, and so must the operators that Calculate hands on in KeyPr.
        If Not (KeyPressed) Then
            ChosenButton = CType(sender, Button)
            mOpFlag = ChosenButton.Text
        Else
            mOpFlag = KeyPr
        End If
        ' "=" closes a block in the log and stores the shown result as RepOperand, so a repeated
        ' operator reuses it.
        If mOpFlag = "=" Then
            OperationsList.Add("______________________")
            OperationsList.Add(MSGResult & CalcField.Text)
            RepOperand = CalcFieldToDec()
            ToolStripStatusLabel.Text = MSGLastOperand & _
                 RepOperand.ToString() & " || " & MSGRepOperator
        Else
            If ExprString = "" Then
                OperationsList.Add(MSGSubtotal & CalcField.Text)
            Else
                OperationsList.Add(ExprString & " " & CalcField.Text)
                ExprString = ""
            End If
        End If

        ShowOperationsList()
    End Sub

    ''' <summary>
    ''' Returns the entry as a decimal number string. Hex and octal text gets the "&amp;H" or
    ''' "&amp;O" prefix and goes through CDbl. A leading minus sits after the prefix, so it is taken
    ''' out, the digits are converted and the minus is put back: hex "-1F" becomes "&amp;H-1F", then
    ''' "&amp;H1F", then 31, then "-31". Binary goes through ConvBinToDec, and decimal text is
    ''' returned unchanged.
    ''' </summary>
    Function CalcFieldToDec() As String
        Dim NewVal As String
        Dim DecValue As Long
        If CalcView = CalcMode.Hex Then
            NewVal = "&H" + CalcField.Text
            If Mid(NewVal, 3, 1) = mMinus Then
                NewVal = NewVal.Remove(2, 1)
                ' CDbl yields a Double, which is stored back into the String variable as its text.
                NewVal = CDbl(NewVal)
                NewVal = NewVal.Insert(0, mMinus)
            Else
                NewVal = CDbl(NewVal)
            End If
        ElseIf CalcView = CalcMode.Bin Then
            DecValue = ConvBinToDec()
            NewVal = DecValue.ToString
        ElseIf CalcView = CalcMode.Oct Then
            NewVal = "&O" + CalcField.Text
            If Mid(NewVal, 3, 1) = mMinus Then
                NewVal = NewVal.Remove(2, 1)
                NewVal = CDbl(NewVal)
                NewVal = NewVal.Insert(0, mMinus)
            Else
                NewVal = CDbl(NewVal)
            End If
        Else
            NewVal = CalcField.Text
        End If
        Return NewVal
    End Function

    ''' <summary>
    ''' Rebuilds the whole log box from OperationsList on every call, one entry per line. It then
    ''' moves the caret to the end so the newest lines are visible, and gives focus back to the
    ''' entry field.
    ''' </summary>
    Private Sub ShowOperationsList()
        Dim strings As String
        ' The font is read from FRMSettings on each refresh, so a changed setting applies the next
        ' time the log is shown.
        TextBoxOPList.Font = FRMSettings.FontDialog1.Font
        TextBoxOPList.Text = ""
        For Each strings In OperationsList

            TextBoxOPList.Text = TextBoxOPList.Text & strings & vbCrLf

        Next

        TextBoxOPList.SelectionStart = TextBoxOPList.Text.Length
        TextBoxOPList.ScrollToCaret()
        CalcField.Focus()
    End Sub

    ''' <summary>
    ''' Outside expression mode the operator goes to Calculate. Inside it, the symbol is appended
    ''' only while a parenthesis is open (NumOpenPar nonzero); otherwise the press does nothing.
    ''' </summary>
    Private Sub CalcPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcPlus.Click
        If Not ExprMode Then
            Calculate("+", sender, e)
        Else
            If NumOpenPar <> 0 Then
                CalcField.Text = CalcField.Text & "+"
            End If
        End If
    End Sub

    Private Sub CalcSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcSub.Click
        If Not ExprMode Then
            Calculate("-", sender, e)
        Else
            If NumOpenPar <> 0 Then
                CalcField.Text = CalcField.Text & "-"
            End If
        End If
    End Sub

    Private Sub CalcMul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcMul.Click
        If Not ExprMode Then
            Calculate("*", sender, e)
        Else
            If NumOpenPar <> 0 Then
                CalcField.Text = CalcField.Text & "*"
            End If
        End If
    End Sub

    Private Sub CalcDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcDiv.Click
        If Not ExprMode Then
            Calculate("/", sender, e)
        Else
            If NumOpenPar <> 0 Then
                CalcField.Text = CalcField.Text & "/"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bitwise operators go to Calculate even in expression mode.
    ''' </summary>
    Private Sub CalcAND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcAND.Click
        Calculate("AND", sender, e)
    End Sub

    Private Sub CalcOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcOR.Click
        Calculate("OR", sender, e)
    End Sub

    Private Sub CalcXOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcXOR.Click
        Calculate("XOR", sender, e)
    End Sub

    ''' <summary>
    ''' The menu passes the matching button as sender, because CalcRes_Click reads the operator from
    ''' the sender's caption.
    ''' </summary>
    Private Sub MenuSTOAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSTOAdd.Click
        CalcPlus_Click(CalcPlus, e)
    End Sub

    Private Sub MenuSTOSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSTOSub.Click
        CalcSub_Click(CalcSub, e)
    End Sub

    Private Sub MenuSTOMul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSTOMul.Click
        CalcMul_Click(CalcMul, e)
    End Sub

    Private Sub MenuSTODiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSTODiv.Click
        CalcDiv_Click(CalcDiv, e)
    End Sub

    ''' <summary>
    ''' Operand holds the operator text. When two or more list items are selected, each item's
    ''' second column is loaded as a typed operand and folded in with the operator in KeyPr, so
    ''' CalcRes_Click takes the operator from KeyPr instead of a caption. The operator is logged
    ''' after every item except the last: with three items and "+", the log gets "+" after the first
    ''' and the second.
    ''' </summary>
    Private Sub Calculate(ByVal Operand As String, ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim item As ListViewItem
        Dim selected As ListView.SelectedListViewItemCollection = ListView1.SelectedItems
        Dim Count As Integer = selected.Count

        If Count >= 2 Then
            For Each item In selected

                KeyPr = Operand
                KeyPressed = True
                CalcField.Text = item.SubItems(1).Text
                ' Marking the input as an operand makes CalcRes_Click count each item as a new
                ' operand.
                mLastInput = Operation.Operand
                CalcRes_Click(sender, e)
                If Not Count <= 1 Then
                    OperationsList.Add(Operand)
                    ShowOperationsList()
                End If
                Count -= 1
                ClearKeyPressed()

            Next
            ' Clearing the selection keeps the same items from being folded in again on the next
            ' operator.
            selected.Clear()
        Else

            ' Here the operator comes from the sender's caption, or from KeyPr if a keystroke set
            ' it, and Operand is used only for the log line.
            CalcRes_Click(sender, e)
            OperationsList.Add(Operand)
            ShowOperationsList()
        End If

    End Sub


    ''' <summary>
    ''' Replaces the entry with its square root. The text is parsed as a decimal number whatever the
    ''' view, and a negative entry gives NaN. Both the old and new values are logged.
    ''' </summary>
    Private Sub CalcSqrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcSqrt.Click
        Dim strCalcField As String
        strCalcField = CalcField.Text
        CalcField.Text = Sqrt(Double.Parse(CalcField.Text)).ToString
        OperationsList.Add(MSGSQR & strCalcField & MSGSQR1 & CalcField.Text)
        ShowOperationsList()
        CalcField.Focus()
    End Sub

    ''' <summary>
    ''' Percent needs an operand already held. It saves the pending operator in mOpPrev, makes "%"
    ''' the pending one and reruns CalcRes_Click with the entry counted as an operand, so the % case
    ''' there computes the share and restores the saved operator. With nothing held, the entry is
    ''' just set to "0".
    ''' </summary>
    Private Sub CalcPercent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcPercent.Click
        Dim ChosenButton As Button
        If mNumOps > 0 Then
            mOpPrev = mOpFlag
            If Not KeyPressed Then
                ChosenButton = CType(sender, Button)
                mOpFlag = ChosenButton.Text
            Else
                mOpFlag = KeyPr
            End If
            mLastInput = Operation.Operand
            CalcRes_Click(sender, e)
            ShowOperationsList()
        Else
            CalcField.Text = "0"
        End If
    End Sub

    Private Sub CalcSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcSign.Click
        With CalcField
            ' After an operator or CE, the entry restarts at "0" instead of being negated. Either
            ' way the field then counts as an operand being typed.
            If mLastInput <> Operation.Operand Then
                .Text = "0"
            Else
                If Mid(.Text, 1, 1) = mMinus Then
                    .Text = Mid(.Text, 2)
                Else
                    ' "0" is never given a minus sign.
                    If .Text <> "0" Then .Text = mMinus & .Text
                End If
            End If
        End With
        mLastInput = Operation.Operand
        CalcField.Focus()
    End Sub

    ''' <summary>
    ''' Outside expression mode, digits go through CalcNum_Click. In expression mode they are
    ''' appended raw to the field.
    ''' </summary>
    Private Sub Calc5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc5.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "5"
        End If
    End Sub

    Private Sub Calc3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc3.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "3"
        End If
    End Sub

    Private Sub Calc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc1.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "1"
        End If
    End Sub

    Private Sub Calc4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc4.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "4"
        End If
    End Sub

    Private Sub Calc9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc9.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "9"
        End If
    End Sub

    Private Sub CalcDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcDec.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            ' In expression mode the separator is appended without the single-separator check that
            ' FormatEditField makes.
            CalcField.Text = CalcField.Text & mDecSeparator
        End If
    End Sub

    Private Sub Calc8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc8.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "8"
        End If
    End Sub

    Private Sub Calc2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc2.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "2"
        End If
    End Sub

    Private Sub Calc0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc0.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "0"
        End If
    End Sub

    Private Sub Calc7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc7.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "7"
        End If
    End Sub

    Private Sub Calc6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc6.Click
        If Not ExprMode Then
            CalcNum_Click(sender, e)
        Else
            CalcField.Text = CalcField.Text & "6"
        End If
    End Sub

    ''' <summary>
    ''' Hex letter keys always go through CalcNum_Click, whether or not expression mode is on.
    ''' </summary>
    Private Sub CalcA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcA.Click
        CalcNum_Click(sender, e)
    End Sub

    Private Sub CalcB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcB.Click
        CalcNum_Click(sender, e)
    End Sub

    Private Sub CalcC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcC.Click
        CalcNum_Click(sender, e)
    End Sub

    Private Sub CalcD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcD.Click
        CalcNum_Click(sender, e)
    End Sub

    Private Sub CalcE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcE.Click
        CalcNum_Click(sender, e)
    End Sub

    Private Sub CalcF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcF.Click
        CalcNum_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared handler for number keys. It enables backspace and starts a new number from "0" when
    ''' the previous input was not an operand, so the first digit after an operator replaces the
    ''' shown result. It then appends the key's caption or, for a keystroke, KeyPr.
    ''' </summary>
    Private Sub CalcNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ChosenButton As Button
        mAllowBackSpace = True
        If mLastInput <> Operation.Operand Then CalcField.Text = "0"
        If Not KeyPressed Then
            ChosenButton = CType(sender, Button)
            FormatEditField(ChosenButton.Text)
        Else
            FormatEditField(KeyPr)
        End If
        mLastInput = Operation.Operand
        CalcField.Focus()
    End Sub

#End Region

    Public Sub CreateTime()
        ' Arms Timer1 with ExitingInterval; each tick then answers the About dialog.
        Timer1.Interval = ExitingInterval
        Timer1.Enabled = True
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The first tick answers the closing About dialog with OK, so FormClosing ends the whole
        ' application as the OK button does.
        FRMAbout.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub ExitMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Appends one key to the entry. A decimal separator is added only once, so a second one after
    ''' "1.5" is ignored. A digit replaces a lone "0", so "0" followed by 7 gives "7", while the
    ''' separator keeps the zero, giving "0" plus mDecSeparator.
    ''' </summary>
    Private Sub FormatEditField(ByVal NewChar As String)
        Dim Value As String
        Value = CalcField.Text
        If NewChar = mDecSeparator Then
            If InStr(Value, mDecSeparator) > 0 Then Exit Sub
            Value = Value & mDecSeparator
        Else
            If Value = "0" Then
                Value = NewChar
            Else
                Value = Value & NewChar
            End If
        End If
        CalcField.Text = Value
    End Sub


    '**************************
    'Parser grammar
    '**************************

    'expr   --> expr + term
    '       --> expr - term
    '       --> term

    'term   --> term * factor
    '       --> term / factor
    '       --> factor

    'factor --> number
    '       --> (expr)


    '-----------------------------------------------
    '          Scanner Component
    '-----------------------------------------------

    Public Sub next_token()

        ' Reads ExprString at cur_Char, a zero-based index (Mid is one-based, hence the +1). It
        ' sets cur_token, sets tokenValue for numbers, and leaves cur_Char on the next unread
        ' character.
        Dim C As Char
        Dim TempVal As String
        Dim strDec As String = mDecSeparator

        'Skip white spaces.
        C = Mid(ExprString, cur_Char + 1, 1)
        ' A space leaves cur_token as it was and only advances the position.
        If C = " " Then
            'Do nothing
        ElseIf C = "(" Then
            cur_token = Parser.opPAR
        ElseIf C = ")" Then
            cur_token = Parser.clPAR
        ElseIf C = "*" Then
            cur_token = Parser.MULT
        ElseIf C = "/" Then
            cur_token = Parser.SLASH
        ElseIf C = "+" Then
            cur_token = Parser.PLUS
        ElseIf C = "-" Then
            cur_token = Parser.MINUS
        ElseIf C = "|" Then
            cur_token = Parser.LF
        ElseIf IsNumeric(C) Or C = strDec Then
            'Scan a number
            Do While IsNumeric(C) Or C = strDec
                ' Digits and the separator are gathered into TempVal, and the first other
                ' character steps cur_Char back. For "12+3" from 0, "1" and "2" are read and
                ' cur_Char reaches 2; on "+" it drops to 0, the +1 below makes it 1 and the final
                ' +1 makes it 2, so the next call reads "+".
                C = Mid(ExprString, cur_Char + 1, 1)
                Select Case C
                    Case "0" To "9"
                        cur_token = Parser.NUM
                        TempVal = TempVal + C
                    Case strDec
                        cur_token = Parser.NUM
                        TempVal = TempVal + C
                    Case Else
                        cur_Char = cur_Char - 2

                End Select
                cur_Char = cur_Char + 1
            Loop
        End If
        ' TempVal is parsed with Double.Parse under the current culture, so mDecSeparator must
        ' match that culture's separator for fractions to parse.
        If TempVal <> "" Then tokenValue = Double.Parse(TempVal)
        cur_Char = cur_Char + 1

    End Sub

    '****************************************
    '  Parser Component
    '****************************************

    Public Function factor()

        Dim F As Double

        ' A number yields its value and advances. "(" parses a nested expr and requires ")",
        ' showing MSGClosePar if it is missing. Any other token yields 0 without advancing.
        Select Case cur_token
            Case Parser.NUM
                F = tokenValue
                next_token()
                Return F

            Case Parser.opPAR
                next_token()
                F = expr()
                If cur_token = Parser.clPAR Then
                    next_token()
                    Return F
                Else
                    MsgBox(MSGClosePar)
                End If

        End Select
        Return 0
    End Function

    Public Function term()

        Dim T, F As Double

        ' Multiplies and divides factors left to right, so "8/2*3" gives 12.
        T = factor()
        Do
            Select Case cur_token
                Case Parser.MULT
                    next_token()
                    F = factor()
                    T = T * F
                Case Parser.SLASH
                    next_token()
                    F = factor()
                    ' The division still runs after the warning and gives infinity or NaN under
                    ' Double rules.
                    If F = 0 Then
                        MsgBox(MSGDiv0)
                    End If
                    T = T / F
                Case Else
                    Return T
            End Select
        Loop
    End Function

    Public Function expr()

        Dim T, E As Double

        ' A leading minus negates only the first term. Terms are then added and subtracted left to
        ' right: "-2*3+1" gives -6 + 1 = -5. cur_token must already hold the first token, so
        ' next_token has to be called once before the outer expr.
        If cur_token = Parser.MINUS Then
            next_token()
            T = -term()
        Else
            T = term()
        End If

        Do
            Select Case cur_token
                Case Parser.PLUS
                    next_token()
                    E = term()
                    T = T + E
                Case Parser.MINUS
                    next_token()
                    E = term()
                    T = T - E
                Case Else
                    Return T
            End Select
        Loop
    End Function

End Class
