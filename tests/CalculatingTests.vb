''' <summary>
''' Drives the calculator window with button clicks and typed characters, then checks the display
''' and the tape, which is the operations list in TextBoxOPList. Each test starts its own calculator
''' and feeds it keys with Click or text with Type. It then compares Display with the expected
''' number and reads tape lines through Tape. Several entries often run one after another on the
''' same calculator, so later steps depend on the state earlier ones leave behind, such as a pending
''' operator or an open bracket.
''' </summary>
Public Class CalculatingTests
    Private Shared Sub Click(ParamArray keys As Button())
        For Each k In keys
            k.PerformClick()
        Next
    End Sub

    Private Shared Function Tape(calc As Calculator) As String()
        ' Splits on CRLF and drops empty entries, so blank tape lines disappear and the indexes of
        ' the remaining lines shift.
        Return calc.TextBoxOPList.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub ArithmeticWithTheKeys()
        Dim calc = StartCalculator()
        Click(calc.Calc1, calc.Calc2, calc.CalcPlus, calc.Calc3, calc.Calc0, calc.CalcRes)
        Assert.Equal("42", Display(calc))
        ' The first tape line is skipped. 12 + 30 is logged as the first operand as a subresult,
        ' then the operator, then the second operand, then a rule line and the result.
        Assert.Equal({"DECIMAL MODE", "Subresult : 12", "+", "30", "______________________", "Result: 42"}, Tape(calc).Skip(1))
    End Sub

    <Fact>
    Public Sub RepeatingAnOperatorReusesTheLastOperand()
        Dim calc = StartCalculator()
        ' A second + finishes the pending 5 + 3, so 8 shows before any = is pressed.
        Click(calc.Calc5, calc.CalcPlus, calc.Calc3, calc.CalcPlus)
        Assert.Equal("8", Display(calc))
        ' A further + with no new digits adds the last operand again: 8 + 3 = 11.
        calc.CalcPlus.PerformClick()
        Assert.Equal("11", Display(calc))
    End Sub

    <Fact>
    Public Sub DivisionByZeroShowsTheMessageAndGoesOn()
        Dim calc = StartCalculator()
        Dim seen As String = Nothing
        ' The handler records the message box text and closes it with OK. The returned list
        ' collects the title of each box answered, so a second box would show up there.
        Dim titles = Answer(Sub(f)
                                seen = Message(f)
                                Press("OK")(f)
                            End Sub)
        Type(calc, "7/0=")
        Assert.Equal("Zero division not permitted.", seen)
        Assert.Equal({"Calculator"}, titles)
        ' The failed division leaves the first operand, 7, on display, and the calculation
        ' continues from it.
        Assert.Equal("7", Display(calc))
        Type(calc, "+1=")
        Assert.Equal("8", Display(calc))
    End Sub

    <Fact>
    Public Sub KeyboardEntry()
        Dim calc = StartCalculator()
        ' Comma and dot both work as the decimal point, so 1,5 + 1.5 = 3, and a carriage return
        ' works as =.
        Type(calc, "1,5+1.5" & vbCr)
        Assert.Equal("3", Display(calc))
        Assert.Contains("Result: 3", calc.TextBoxOPList.Text)
        Type(calc, "123" & ChrW(8))
        Assert.Equal("12", Display(calc))
        Type(calc, ChrW(27))
        Assert.Equal("0", Display(calc))
        ' Percent takes a share of the running value: 200 * 3 = 600, and 5% of 600 is 30.
        Type(calc, "200*3-5%")
        Assert.Equal("30", Display(calc))
        Type(calc, "(2+3)")
        Assert.Equal("5", Display(calc))
    End Sub

    <Fact>
    Public Sub EditingKeys()
        Dim calc = StartCalculator()
        Type(calc, "123")
        calc.CalcBS.PerformClick()
        Assert.Equal("12", Display(calc))
        calc.CalcSign.PerformClick()
        Assert.Equal("-12", Display(calc))
        calc.CalcSign.PerformClick()
        Assert.Equal("12", Display(calc))
        ' 12 + 5 followed by CE clears only the 5. Typing 3= then gives 12 + 3 = 15.
        Type(calc, "+5")
        calc.CalcCE.PerformClick()
        Assert.Equal("0", Display(calc))
        Type(calc, "3=")
        Assert.Equal("15", Display(calc))
        ' CE after an operator undoes it, so another operator takes its place.
        Type(calc, "+")
        calc.CalcCE.PerformClick()
        Type(calc, "*2=")
        Assert.Equal("30", Display(calc))
        ' Cancel clears everything, including the status text.
        calc.CalcCan.PerformClick()
        Assert.Equal("0", Display(calc))
        Assert.Equal("Ready", calc.ToolStripStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub Percent()
        Dim calc = StartCalculator()
        Type(calc, "200+15")
        ' After +, percent turns the entry into that share of the first operand: 15% of 200 = 30.
        ' = then gives 200 + 30 = 230.
        calc.CalcPercent.PerformClick()
        Assert.Equal("30", Display(calc))
        calc.CalcRes.PerformClick()
        Assert.Equal("230", Display(calc))
        ' The tape logs the percent entry and then the value it stood for, on consecutive lines.
        Assert.Equal({"15%", "30"}, Tape(calc).SkipWhile(Function(l) l <> "15%").Take(2))
    End Sub

    <Fact>
    Public Sub SquareRoot()
        Dim calc = StartCalculator()
        Type(calc, "81")
        calc.CalcSqrt.PerformClick()
        Assert.Equal("9", Display(calc))
        Assert.Equal("SQR of 81 is: 9", Tape(calc).Last())
    End Sub

    <Fact>
    Public Sub BracketedExpressions()
        Dim calc = StartCalculator()
        ' Multiplication inside the bracket binds tighter: 2 + 3 * 4 = 14, not 20.
        calc.CalcLeftPar.PerformClick()
        Type(calc, "2+3*4")
        Assert.StartsWith("Opened Parentheses: 1", calc.ToolStripStatusLabel.Text)
        calc.CalcRightPar.PerformClick()
        Assert.Equal("14", Display(calc))
        ' = closes a bracket left open. 8 - 2 - 1 is worked left to right, giving 5.
        Type(calc, "(8-2-1=")
        Assert.Equal("5", Display(calc))
    End Sub

    <Fact>
    Public Sub ExpressionRules()
        Dim calc = StartCalculator()
        ' The calculator is not cleared between cases. Each case begins with a bracket and must
        ' still show its own value, so division and subtraction chain left to right, nesting is
        ' honoured and a leading minus negates.
        For Each c In {"(8/2/2)=2", "(10-2*3)=4", "((1+2)*4)=12", "(2*(3+4))=14", "((1+2)*(3+4))=21", "(1+(2*(3+4)))=15", "(-2+5)=3"}
            Dim parts = c.Split("="c)
            Type(calc, parts(0))
            Assert.Equal(parts(0) & "=" & Display(calc), c)
        Next
    End Sub

    <Fact>
    Public Sub NumberBases()
        Dim calc = StartCalculator()
        Type(calc, "255")
        calc.MenuViewHex.PerformClick()
        Assert.Equal("FF", Display(calc))
        ' Hexadecimal enables the A–F digits and the bitwise keys, and disables CalcDec.
        Assert.True(calc.CalcF.Enabled And calc.CalcAND.Enabled And Not calc.CalcDec.Enabled)
        calc.ToolStripButtonBin.PerformClick()
        Assert.Equal("11111111", Display(calc))
        ' In binary every digit key above 1 is disabled, including Calc2.
        Assert.False(calc.Calc2.Enabled)
        calc.MenuViewOct.PerformClick()
        Assert.Equal("377", Display(calc))
        ' In octal 7 is still a digit, but 8 is not.
        Assert.True(calc.Calc7.Enabled And Not calc.Calc8.Enabled)
        calc.ToolStripButtonDec.PerformClick()
        Assert.Equal("255", Display(calc))
        Assert.False(calc.CalcA.Enabled Or calc.CalcXOR.Enabled)
        calc.MenuViewHex.PerformClick()
        Click(calc.CalcCan, calc.CalcC, calc.CalcAND, calc.CalcA, calc.CalcRes)
        ' In hexadecimal, C AND A = 1100 AND 1010 = 1000, which is 8. The tape's last six lines
        ' log it in the same shape as a decimal sum.
        Assert.Equal("8", Display(calc))
        Assert.Equal({"HEX MODE", "Subresult : C", "AND", "A", "______________________", "Result: 8"}, Tape(calc).Skip(Tape(calc).Length - 6))
    End Sub

    <Fact>
    Public Sub ResultsInOtherBases()
        Dim calc = StartCalculator()
        calc.MenuViewHex.PerformClick()
        Click(calc.CalcC, calc.CalcOR, calc.CalcA, calc.CalcRes)
        ' C OR A = 1110 = E, and C XOR A = 0110 = 6.
        Assert.Equal("E", Display(calc))
        Click(calc.CalcC, calc.CalcXOR, calc.CalcA, calc.CalcRes)
        Assert.Equal("6", Display(calc))
        calc.MenuViewBin.PerformClick()
        Type(calc, "101+11=")
        ' In binary, 101 + 11 is 5 + 3 = 8, shown as 1000. In octal, 17 + 1 is 15 + 1 = 16, shown
        ' as 20.
        Assert.Equal("1000", Display(calc))
        calc.MenuViewOct.PerformClick()
        Type(calc, "17+1=")
        Assert.Equal("20", Display(calc))
    End Sub

    <Fact>
    Public Sub Conversion()
        Dim calc = StartCalculator()
        Type(calc, "2")
        calc.MenuConv.PerformClick()
        ' The expected value is built the same way the conversion should work: the entry times
        ' ConversionVal, parsed by CDbl under the current culture.
        Dim converted = (2 * CDbl(Global.Calc.My.MySettings.Default.ConversionVal)).ToString()
        Assert.Equal(converted, Display(calc))
        Assert.Equal("2 = " & converted, Tape(calc).Last())
    End Sub
End Class
