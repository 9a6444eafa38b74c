''' <summary>
''' Holds the settings form: it stores a conversion value, language code and font in My.Settings,
''' and previews background images for the window and for buttons. The two index fields pick the
''' background images. The forward and back buttons step each index through 0 to 18, wrapping at
''' both ends. ChangeBKGCol and ChangeBtnBkgCol copy the matching image from a new Calculator
''' instance's picture boxes. The conversion text box disables the OK button while its text is not
''' numeric. The OK handler saves everything, closes the form and raises UpdateConvValue when a
''' numeric conversion value was stored.
''' </summary>
Public Class Settings
    ''' <summary>
    ''' Raised by the OK handler only after a numeric conversion value has been written and saved,
    ''' so a handler can read My.Settings.ConversionVal and get the new value.
    ''' </summary>
    Event UpdateConvValue()
    ''' <summary>
    ''' Valid range is 0 to 18, matching the cases in ChangeBKGCol. Settings_Load reads it, so its
    ''' value when the form loads sets the first background. Any other value matches no case and
    ''' leaves the images unchanged.
    ''' </summary>
    Public WColorIndex As Integer 'to change the background color
    ''' <summary>
    ''' Same 0 to 18 range as WColorIndex, but it selects the sample button image in
    ''' ChangeBtnBkgCol. Settings_Load also applies it when the form opens.
    ''' </summary>
    Public BTNColorIndex As Integer 'to change the buttons background color
    Private Sub ButtonSettingsOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSettingsOK.Click
        'saves the Conversion settings and raises Conversion values event
        If IsNumeric(ConversionValue.Text) Then
            ' ConversionValue.Text is assigned directly after passing IsNumeric. If the text is
            ' not numeric this whole block is skipped, the event is not raised, and the language
            ' and font are still saved below.
            My.Settings.ConversionVal = ConversionValue.Text
            My.Settings.LastChanged = Today
            My.Settings.Save()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Close does not leave this handler. The event is raised after it, and the language
            ' and font steps below still run on the same click.
            Me.Close()
            RaiseEvent UpdateConvValue()
        End If

        'saves the Language setting
        If ComboBoxLang.Text = "English" Then
            ' Only the exact combo box texts "English" and "Français" map to "EN" and "FR".
            My.Settings.Language = "EN"
        ElseIf ComboBoxLang.Text = "Français" Then
            My.Settings.Language = "FR"
        Else
            ' Any other text, including an empty selection, is stored as "IT".
            My.Settings.Language = "IT"
        End If

        'saves the Font Dialog
        My.Settings.Fonts = FontDialog1.Font
        'sets the Last Change found in Help -> About
        My.Settings.LastChanged = Today
        'saves the settings
        My.Settings.Save()
        'sets the result to Ok
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        'closes the form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps the window background forward one image. For example, from 18 the index wraps to 0,
    ''' and ChangeBKGCol then shows the gray image.
    ''' </summary>
    Private Sub ButtonWCForw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWCForw.Click
        WColorIndex += 1
        ' 18 is the last case in ChangeBKGCol, so this bound must change along with that Select
        ' Case.
        If WColorIndex > 18 Then WColorIndex = 0
        ChangeBKGCol()
    End Sub

    ''' <summary>
    ''' Steps the window background back one image. From 0 the index wraps to 18, the black image.
    ''' </summary>
    Private Sub ButtonWCBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWCBack.Click
        WColorIndex -= 1
        If WColorIndex < 0 Then WColorIndex = 18
        ChangeBKGCol()
    End Sub

    'changes the background color of the form and its tab pages to the selected color
    Sub ChangeBKGCol()
        ' A new Calculator is created on each call only to read the BackgroundImage of its picture
        ' boxes. The same image object is then given to the form and to all four tab pages.
        Dim BC As New Calculator
        ' Each case sets the same five controls and differs only in the source picture box. Adding
        ' a colour means adding a case here and raising the wrap bounds in both window-colour
        ' click handlers.
        Select Case WColorIndex
            Case 0

                Me.BackgroundImage = BC.PictureBoxGray.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxGray.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxGray.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxGray.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxGray.BackgroundImage

            Case 1

                Me.BackgroundImage = BC.PictureBoxBlue.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxBlue.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxBlue.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxBlue.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxBlue.BackgroundImage

            Case 2

                Me.BackgroundImage = BC.PictureBoxBW.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxBW.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxBW.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxBW.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxBW.BackgroundImage

            Case 3

                Me.BackgroundImage = BC.PictureBoxCopper.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxCopper.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxCopper.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxCopper.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxCopper.BackgroundImage

            Case 4

                Me.BackgroundImage = BC.PictureBoxGreen.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxGreen.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxGreen.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxGreen.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxGreen.BackgroundImage

            Case 5

                Me.BackgroundImage = BC.PictureBoxOrange.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxOrange.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxOrange.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxOrange.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxOrange.BackgroundImage

            Case 6

                Me.BackgroundImage = BC.PictureBoxOY.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxOY.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxOY.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxOY.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxOY.BackgroundImage

            Case 7

                Me.BackgroundImage = BC.PictureBoxRed.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxRed.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxRed.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxRed.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxRed.BackgroundImage

            Case 8

                Me.BackgroundImage = BC.PictureBoxYellow.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxYellow.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxYellow.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxYellow.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxYellow.BackgroundImage

            Case 9

                Me.BackgroundImage = BC.PictureBoxWater.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxWater.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxWater.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxWater.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxWater.BackgroundImage

            Case 10

                Me.BackgroundImage = BC.PictureBoxGray1.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxGray1.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxGray1.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxGray1.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxGray1.BackgroundImage

            Case 11

                Me.BackgroundImage = BC.PictureBoxDeepBlue.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxDeepBlue.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxDeepBlue.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxDeepBlue.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxDeepBlue.BackgroundImage

            Case 12

                Me.BackgroundImage = BC.PictureBoxDeepGreen.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxDeepGreen.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxDeepGreen.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxDeepGreen.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxDeepGreen.BackgroundImage

            Case 13

                Me.BackgroundImage = BC.PictureBoxLightGreen.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxLightGreen.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxLightGreen.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxLightGreen.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxLightGreen.BackgroundImage

            Case 14

                Me.BackgroundImage = BC.PictureBoxPink.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxPink.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxPink.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxPink.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxPink.BackgroundImage

            Case 15

                Me.BackgroundImage = BC.PictureBoxViolet.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxViolet.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxViolet.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxViolet.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxViolet.BackgroundImage

            Case 16

                Me.BackgroundImage = BC.PictureBoxSalmon.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxSalmon.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxSalmon.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxSalmon.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxSalmon.BackgroundImage

            Case 17

                Me.BackgroundImage = BC.PictureBoxWhite.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxWhite.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxWhite.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxWhite.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxWhite.BackgroundImage

            Case 18

                Me.BackgroundImage = BC.PictureBoxBlack.BackgroundImage
                TabPageConv.BackgroundImage = BC.PictureBoxBlack.BackgroundImage
                TabPageBCKG.BackgroundImage = BC.PictureBoxBlack.BackgroundImage
                TabPageLang.BackgroundImage = BC.PictureBoxBlack.BackgroundImage
                TabPageFonts.BackgroundImage = BC.PictureBoxBlack.BackgroundImage

        End Select
    End Sub

    ''' <summary>
    ''' Mirrors ButtonWCBack_Click, but for the button colour, which only ButtonSample previews.
    ''' </summary>
    Private Sub ButtonBCBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBCBack.Click
        BTNColorIndex -= 1
        ' BTNColorIndex cycles 0 to 18 here and in ButtonBCForw_Click; stepping back from 0 gives
        ' 18. Both bounds must move together with the cases in ChangeBtnBkgCol.
        If BTNColorIndex < 0 Then BTNColorIndex = 18
        ChangeBtnBkgCol()
    End Sub

    Private Sub ButtonBCForw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBCForw.Click
        BTNColorIndex += 1
        ' From 18 the index wraps to 0, so the sample button shows the gray image again.
        If BTNColorIndex > 18 Then BTNColorIndex = 0
        ChangeBtnBkgCol()
    End Sub

    Sub ChangeBtnBkgCol()
        ' Reads the BTN-prefixed picture boxes of a fresh Calculator instance. Cases 0 to 18 use
        ' the same colour order as ChangeBKGCol, so equal index values give matching window and
        ' button colours.
        Dim BC As New Calculator
        ' An index outside 0 to 18 matches no case, and ButtonSample keeps its current image.
        Select Case BTNColorIndex
            Case 0
                ButtonSample.BackgroundImage = BC.PictureBoxBTNGray.BackgroundImage
            Case 1
                ButtonSample.BackgroundImage = BC.PictureBoxBTNBlue.BackgroundImage
            Case 2
                ButtonSample.BackgroundImage = BC.PictureBoxBTNBW.BackgroundImage
            Case 3
                ButtonSample.BackgroundImage = BC.PictureBoxBTNCopper.BackgroundImage
            Case 4
                ButtonSample.BackgroundImage = BC.PictureBoxBTNGreen.BackgroundImage
            Case 5
                ButtonSample.BackgroundImage = BC.PictureBoxBTNOrange.BackgroundImage
            Case 6
                ButtonSample.BackgroundImage = BC.PictureBoxBTNOY.BackgroundImage
            Case 7
                ButtonSample.BackgroundImage = BC.PictureBoxBTNRed.BackgroundImage
            Case 8
                ButtonSample.BackgroundImage = BC.PictureBoxBTNYellow.BackgroundImage
            Case 9
                ButtonSample.BackgroundImage = BC.PictureBoxBTNWater.BackgroundImage
            Case 10
                ButtonSample.BackgroundImage = BC.PictureBoxBTNGray1.BackgroundImage
            Case 11
                ButtonSample.BackgroundImage = BC.PictureBoxBTNDeepBlue.BackgroundImage
            Case 12
                ButtonSample.BackgroundImage = BC.PictureBoxBTNDeepGreen.BackgroundImage
            Case 13
                ButtonSample.BackgroundImage = BC.PictureBoxBTNLightGreen.BackgroundImage
            Case 14
                ButtonSample.BackgroundImage = BC.PictureBoxBTNPink.BackgroundImage
            Case 15
                ButtonSample.BackgroundImage = BC.PictureBoxBTNViolet.BackgroundImage
            Case 16
                ButtonSample.BackgroundImage = BC.PictureBoxBTNSalmon.BackgroundImage
            Case 17
                ButtonSample.BackgroundImage = BC.PictureBoxBTNWhite.BackgroundImage
            Case 18
                ButtonSample.BackgroundImage = BC.PictureBoxBTNBlack.BackgroundImage
        End Select
    End Sub

    'changing language, is too hard to change it on the main window and to change windows language with language selected.
    Private Sub ComboBoxLang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLang.SelectedIndexChanged
        ' Label4 is hidden in Settings_Load and is shown here once the language selection changes.
        ' It stays visible for the rest of the form's life.
        Label4.Enabled = True
        Label4.Visible = True
    End Sub
    'when load set all the backgrounds
    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Applies whatever WColorIndex and BTNColorIndex hold when the form opens, so their values
        ' at that moment decide the first images shown.
        ChangeBKGCol()
        ChangeBtnBkgCol()
        ' Hidden at load so that it only appears after the user changes the language combo box.
        Label4.Enabled = False
        Label4.Visible = False

    End Sub

    ''' <summary>
    ''' Clears the numeric error and re-enables OK without checking the text again. The OK handler
    ''' still tests IsNumeric before it stores the conversion value.
    ''' </summary>
    Private Sub ButtonSCRCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSCRCancel.Click
        ErrorProvider1.SetError(ConversionValue, "") 'clears error message
        ButtonSettingsOK.Enabled = True 'enables the OK button
    End Sub

    'Enable or Disable the OK button to avoid Wrong Values
    Private Sub ConversionValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversionValue.TextChanged
        ' Runs on every keystroke. An empty box or a partial entry that IsNumeric rejects disables
        ' OK until the text becomes numeric again.
        If Not IsNumeric(ConversionValue.Text) Then 'check for numeric value only
            ' The error text comes from the shared Calculator.MSGErrNumeric, not from this form.
            ErrorProvider1.SetError(ConversionValue, Calculator.MSGErrNumeric)
            ButtonSettingsOK.Enabled = False
            Exit Sub
        Else 'if Okay then set the error message to empty and enable the button
            ' Setting an empty string removes the error icon that the branch above set.
            ErrorProvider1.SetError(ConversionValue, "")
            ButtonSettingsOK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the font picker. The chosen font stays in FontDialog1.Font, which the OK handler later
    ''' saves to My.Settings.Fonts.
    ''' </summary>
    Private Sub ButtonFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFont.Click
        Dim BC As New Calculator
        ' Seeds the dialog with the font of TextBoxOPList on a newly created Calculator, not on
        ' any Calculator form already open.
        FontDialog1.Font = BC.TextBoxOPList.Font
        ' On Cancel nothing is previewed, and FontDialog1.Font keeps the font seeded just above.
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then

        Else
            ' Previews the selected font on LabelFont. Nothing is saved until OK is clicked.
            LabelFont.Font = FontDialog1.Font
        End If
    End Sub
End Class
