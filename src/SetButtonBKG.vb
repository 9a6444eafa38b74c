' Applies the chosen button skin to the calculator keypad and declares Calculator's private mode,
' operation and token enumerations. SetButtonBKG maps BTNColorIndex to one swatch PictureBox and
' copies that swatch's image onto every keypad button. Four independent IComparer classes order
' ListViewItem objects either by item text, ignoring case, or by the numeric value of the second
' column, each ascending or descending. These classes fit wherever a ListView takes an IComparer
' sorter.
Partial Public Class Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Buttons keep the image they were last given, so this must run again after BTNColorIndex
    ''' changes.
    ''' </summary>
    Public Sub SetButtonBKG()
        'Modifica il colore dei pulsanti
        Dim selectedButton

        ' selectedButton has no declared type, so the BackgroundImage reads below are late bound;
        ' an index outside 0 to 18 matches no case, leaves it Nothing, and the first read throws
        ' instead of leaving the skin unchanged.
        Select Case BTNColorIndex
            Case 0
                selectedButton = PictureBoxBTNGray
            Case 1
                selectedButton = PictureBoxBTNBlue
            Case 2
                selectedButton = PictureBoxBTNBW
            Case 3
                selectedButton = PictureBoxBTNCopper
            Case 4
                selectedButton = PictureBoxBTNGreen
            Case 5
                selectedButton = PictureBoxBTNOrange
            Case 6
                selectedButton = PictureBoxBTNOY
            Case 7
                selectedButton = PictureBoxBTNRed
            Case 8
                selectedButton = PictureBoxBTNYellow
            Case 9
                selectedButton = PictureBoxBTNWater
            Case 10
                selectedButton = PictureBoxBTNGray1
            Case 11
                selectedButton = PictureBoxBTNDeepBlue
            Case 12
                selectedButton = PictureBoxBTNDeepGreen
            Case 13
                selectedButton = PictureBoxBTNLightGreen
            Case 14
                selectedButton = PictureBoxBTNPink
            Case 15
                selectedButton = PictureBoxBTNViolet
            Case 16
                selectedButton = PictureBoxBTNSalmon
            Case 17
                selectedButton = PictureBoxBTNWhite
            Case 18
                selectedButton = PictureBoxBTNBlack

        End Select

        ' All 35 keypad buttons receive the same swatch image, and a button added to the keypad
        ' keeps its old look unless it gets its own line here.
        CalcA.BackgroundImage = selectedButton.BackgroundImage
        CalcB.BackgroundImage = selectedButton.BackgroundImage
        CalcC.BackgroundImage = selectedButton.BackgroundImage
        CalcD.BackgroundImage = selectedButton.BackgroundImage
        CalcE.BackgroundImage = selectedButton.BackgroundImage
        CalcF.BackgroundImage = selectedButton.BackgroundImage
        Calc0.BackgroundImage = selectedButton.BackgroundImage
        Calc1.BackgroundImage = selectedButton.BackgroundImage
        Calc2.BackgroundImage = selectedButton.BackgroundImage
        Calc3.BackgroundImage = selectedButton.BackgroundImage
        Calc4.BackgroundImage = selectedButton.BackgroundImage
        Calc5.BackgroundImage = selectedButton.BackgroundImage
        Calc6.BackgroundImage = selectedButton.BackgroundImage
        Calc7.BackgroundImage = selectedButton.BackgroundImage
        Calc8.BackgroundImage = selectedButton.BackgroundImage
        Calc9.BackgroundImage = selectedButton.BackgroundImage
        CalcSign.BackgroundImage = selectedButton.BackgroundImage
        CalcDec.BackgroundImage = selectedButton.BackgroundImage
        CalcDiv.BackgroundImage = selectedButton.BackgroundImage
        CalcMul.BackgroundImage = selectedButton.BackgroundImage
        CalcPlus.BackgroundImage = selectedButton.BackgroundImage
        CalcSub.BackgroundImage = selectedButton.BackgroundImage
        CalcLeftPar.BackgroundImage = selectedButton.BackgroundImage
        CalcRightPar.BackgroundImage = selectedButton.BackgroundImage
        CalcBS.BackgroundImage = selectedButton.BackgroundImage
        CalcPercent.BackgroundImage = selectedButton.BackgroundImage
        CalcSqrt.BackgroundImage = selectedButton.BackgroundImage
        CalcAND.BackgroundImage = selectedButton.BackgroundImage
        CalcOR.BackgroundImage = selectedButton.BackgroundImage
        CalcXOR.BackgroundImage = selectedButton.BackgroundImage
        CalcSTO.BackgroundImage = selectedButton.BackgroundImage
        CalcRCL.BackgroundImage = selectedButton.BackgroundImage
        CalcCE.BackgroundImage = selectedButton.BackgroundImage
        CalcCan.BackgroundImage = selectedButton.BackgroundImage
        CalcRes.BackgroundImage = selectedButton.BackgroundImage

    End Sub

    ''' <summary>
    ''' Values are fixed explicitly, here and in the two enums below, so reordering members does not
    ''' change their numbers; being Private, they are usable only inside Calculator.
    ''' </summary>
    Private Enum CalcMode As Integer
        Dec = 0
        Hex = 1
        Bin = 2
        Oct = 3
    End Enum

    Private Enum Operation As Integer
        None = 0
        Operand = 1
        Operators = 2
        CE = 3
        Cancel = 4
    End Enum

    Private Enum Parser As Integer
        opPAR = 0
        clPAR = 1
        PLUS = 2
        MINUS = 3
        MULT = 4
        SLASH = 5
        NUM = 6
        LF = 7
    End Enum

End Class

#Region "List Sorters"
''' <summary>
''' Sort the items in a ListView Control Alphabetically. 
''' </summary>
Class ListNameSorterAsc
    Implements IComparer

    ''' <summary>
    ''' ListViewItem.ToString puts the same prefix before every item's text, so the item text
    ''' decides the order; for example "apple" against "Banana" compares "APPLE" with "BANANA" and
    ''' returns -1.
    ''' </summary>
    Public Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements IComparer.Compare
        Dim item1, item2 As ListViewItem
        ' DirectCast throws InvalidCastException if the list holds anything that is not a
        ' ListViewItem.
        item1 = DirectCast(o1, ListViewItem)
        item2 = DirectCast(o2, ListViewItem)
        ' The string < and > operators follow the file's Option Compare setting, and ToUpper uses
        ' the current culture.
        If (item1.ToString.ToUpper > item2.ToString.ToUpper) Then
            Return 1
        ElseIf (item1.ToString.ToUpper < item2.ToString.ToUpper) Then
            Return -1
        Else
            Return 0
        End If
    End Function

End Class

''' <summary>
''' Sort the items in a ListView Control Alphabetically, descending order. 
''' </summary>
Class ListNameSorterDesc
    Implements IComparer

    Public Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements IComparer.Compare
        Dim item1, item2 As ListViewItem
        item1 = DirectCast(o1, ListViewItem)
        item2 = DirectCast(o2, ListViewItem)
        ' The returns are swapped from ListNameSorterAsc, so Z sorts before A; names that are
        ' equal after upper-casing still return 0.
        If (item1.ToString.ToUpper < item2.ToString.ToUpper) Then
            Return 1
        ElseIf (item1.ToString.ToUpper > item2.ToString.ToUpper) Then
            Return -1
        Else
            Return 0
        End If
    End Function

End Class

''' <summary>
''' Sort the items in a ListView by the numeric value of the second column,
''' ascending order.
''' </summary>
Class ListValueSorterAsc
    Implements IComparer

    Public Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements IComparer.Compare

        Dim item1, item2 As ListViewItem
        item1 = DirectCast(o1, ListViewItem)
        item2 = DirectCast(o2, ListViewItem)
        ' Index 1 is the second column. Text that Double.Parse cannot read under the current
        ' culture throws FormatException, and an item with fewer than two columns throws here.
        Dim x As Double = Double.Parse(item1.SubItems(1).Text)
        Dim y As Double = Double.Parse(item2.SubItems(1).Text)
        ' Comparing numbers rather than text means "10" against "9" gives 10 > 9 and returns 1, so
        ' 9 sorts first.
        If x > y Then Return 1
        If x < y Then Return -1
        Return 0
    End Function

End Class

''' <summary>
''' Sort the items in a ListView by the numeric value of the second column,
''' descending order.
''' </summary>
Class ListValueSorterDesc
    Implements IComparer

    Public Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements IComparer.Compare

        Dim item1, item2 As ListViewItem
        item1 = DirectCast(o1, ListViewItem)
        item2 = DirectCast(o2, ListViewItem)
        Dim x As Double = Double.Parse(item1.SubItems(1).Text)
        Dim y As Double = Double.Parse(item2.SubItems(1).Text)
        ' The checks are swapped from ListValueSorterAsc so larger values come first; values that
        ' are neither smaller nor larger than each other return 0.
        If x < y Then Return 1
        If x > y Then Return -1
        Return 0
    End Function

End Class
#End Region
