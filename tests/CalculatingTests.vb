Public Class CalculatingTests
    <Fact>
    Public Sub ArithmeticWithTheKeys()
        Dim calc = StartCalculator()
        For Each k In {calc.Calc1, calc.Calc2, calc.CalcPlus, calc.Calc3, calc.Calc0, calc.CalcRes}
            k.PerformClick()
        Next
        Assert.Equal("42", Display(calc))
        Assert.Contains("Subresult : 12", calc.TextBoxOPList.Text)
        Assert.Contains("Result: 42", calc.TextBoxOPList.Text)
    End Sub

    <Fact>
    Public Sub DivisionByZeroShowsTheMessage()
        Dim calc = StartCalculator()
        Dim seen As String = Nothing
        Dim titles = Answer(Sub(f)
                                seen = Message(f)
                                Press("OK")(f)
                            End Sub)
        Type(calc, "7/0=")
        Assert.Equal("Zero division not permitted.", seen)
        Assert.Equal({"Calculator"}, titles)
    End Sub
End Class
