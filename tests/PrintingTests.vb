Imports System.Drawing.Printing

''' <summary>
''' Printing through the program's own PrintDocument1 to the default printer: CUPS with the
''' cups-pdf printer, whose PDFs land in /tmp/cups-pdf-out (the README's printer setup).
''' </summary>
Public Class PrintingTests
    Const PdfFolder As String = "/tmp/cups-pdf-out"

    <Fact>
    Public Sub PrintingTheTape()
        Dim calc = StartCalculator()
        ' A tape saved before: loading it and going on leaves a blank line within the tape.
        Dim saved = IO.Path.Combine(IO.Path.GetTempPath(), "print-saved-tape.txt")
        IO.File.WriteAllText(saved, "CWPRSOLMM " & vbCrLf & "DECIMAL MODE" & vbCrLf & "Result: 7" & vbCrLf)
        Answer(ChooseFile(saved), Press("Yes"))
        calc.MenuLoad.PerformClick()
        Type(calc, "12+30=")
        Dim previews = Answer(Sub(f) f.Close())
        calc.MenuPrintPreview.PerformClick()
        Assert.Equal(1, previews.Count)

        ' The preview went through the tape already: the printer gets it from the top.
        Dim text = Printed(calc, calc.ToolStripButtonPrint)
        Assert.StartsWith("OPERATIONS LIST", text)
        For Each line In {"Result: 7", "Subresult : 12", "Result: 42"}
            Assert.Contains(line, text)
        Next

        ' Print all, from the tape's tab: the stored list, then the tape, once each.
        calc.ListView1.Items.Add(New ListViewItem({"STORE1", "5"}))
        text = Printed(calc, calc.MenuPrintAll)
        Assert.Matches("^STORED OPERANDS\s+STORE1 = 5\s+OPERATIONS LIST(?![\s\S]*OPERATIONS LIST)", text)
    End Sub

    <Fact>
    Public Sub LongListsRunOntoTheNextPages()
        Dim calc = StartCalculator()
        Type(calc, String.Concat(Enumerable.Repeat("1+", 45)) & "=")
        Dim text = Printed(calc, calc.MenuPrint)
        Assert.True(text.Count(Function(c) c = ControlChars.FormFeed) >= 2, text)
        Assert.Equal(45, text.Split({vbLf}, StringSplitOptions.None).Count(Function(l) l.StartsWith("Subresult : ")))
        Assert.Contains("Result: 46", text)

        calc.TabControl1.SelectedTab = calc.TabStored
        For i = 1 To 80
            calc.ListView1.Items.Add(New ListViewItem({"STORE" & i, CStr(i)}))
        Next
        text = Printed(calc, calc.MenuPrint)
        Assert.True(text.Count(Function(c) c = ControlChars.FormFeed) >= 2, text)
        Assert.Contains("STORE1 = 1" & vbLf, text)
        Assert.Contains("STORE80 = 80", text)
    End Sub

    ''' <summary>
    ''' Clicks the item and returns the text of the PDFs the printer made of it, in order. A print
    ''' that runs past 20 pages is cut there.
    ''' </summary>
    Function Printed(calc As Calculator, item As ToolStripItem) As String
        Dim started = Date.UtcNow
        Dim pages = 0
        Dim guard As PrintPageEventHandler = Sub(s, e)
                                                  pages += 1
                                                  If pages = 20 Then e.Cancel = True
                                              End Sub
        AddHandler calc.PrintDocument1.PrintPage, guard
        item.PerformClick()
        RemoveHandler calc.PrintDocument1.PrintPage, guard
        For i = 1 To 120
            Dim pdfs = New IO.DirectoryInfo(PdfFolder).GetFiles("*.pdf").Where(Function(f) f.LastWriteTimeUtc >= started).OrderBy(Function(f) f.LastWriteTimeUtc).ToList()
            If pdfs.Any() AndAlso Run("lpstat", "-o") = "" Then Return String.Concat(pdfs.Select(Function(pdf) Run("pdftotext", "-q """ & pdf.FullName & """ -")))
            Threading.Thread.Sleep(250)
        Next
        Throw New TimeoutException("no PDF in " & PdfFolder)
    End Function

    Function Run(program As String, args As String) As String
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(program, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim out = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return out
        End Using
    End Function
End Class
