Option Explicit On
Public Class CalcAbout
    ''' <summary>
    ''' Index of the background swatch that ChangeBKGCol reads during Load, so it must be set before
    ''' the form is shown; left at its default of 0 it selects the gray swatch.
    ''' </summary>
    Public WColorIndex As Integer
#Region "About Window"


#Region "About Window Load"
    Private Sub CalcAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Owner must be set, for example by showing the form with an owner; if it is Nothing
            ' this line throws, control jumps to the empty Catch, and none of the labels below are
            ' filled.
            Me.Icon = Owner.Icon
            pbIcon.Image = Me.Owner.Icon.ToBitmap
            Dim aboutInfo As New AssemblyInfo
            ChangeBKGCol()
            ' Only the exact codes "IT" and "FR" get translated texts; any other setting value
            ' falls through to the assembly metadata branch.
            If My.Settings.Language = "IT" Then

                lblTitle.Text = "Calcolatrice con Rullo di Carta (Paper Roll)"
                ' In every branch the version number comes from AssemblyInfo; only the word around
                ' it changes per language.
                lblVersion.Text = String.Format("Versione {0}", aboutInfo.Version)
                lblCopyright.Text = "Copyright © 2012-2013 Elroria Syvevo.  Tutti i diritti riservati."
                lblDescription.Text = "Calcolatrice avanzata con funzioni di Rullo di Carta, Multi-Memoria, Multi-Lingua, Stampa e Conversione, Finestre di dialogo Apri e Salva."
                LabelDonate.Text = "Se pensi che Calculator With Paper Roll sia un software utile per te, fai una donazione. Grazie."
                ' Whatever is written here is what LinkLabel1_LinkClicked later passes to
                ' Process.Start.
                LinkLabel1.Text = "http://www.syvevo.it/DonateIT.html"
            ElseIf My.Settings.Language = "FR" Then

                lblTitle.Text = "Calculatrice avec rouleau de papier (Paper Roll)"
                lblVersion.Text = String.Format("Version {0}", aboutInfo.Version)
                lblCopyright.Text = "Copyright © 2012-2013 Elroria Syvevo.  Tous droits réservés."
                lblDescription.Text = "Calculatrice améliorée, multi-mémoires, multi-langues, options d'impression et de conversion, boîtes de dialogue ouvrir et sauver."
                LabelDonate.Text = "Si ce logiciel vous semble utile, faites un don s'il vous plaît."
                LinkLabel1.Text = "http://www.syvevo.it/Donate.html"
            Else
                lblTitle.Text = aboutInfo.Title
                lblVersion.Text = String.Format("Version {0}", aboutInfo.Version)
                lblCopyright.Text = aboutInfo.Copyright
                lblDescription.Text = aboutInfo.Description
                LabelDonate.Text = "It you think Calculator With Paper Roll is a useful software for you, please consider Donating. Thank You"
                LinkLabel1.Text = "http://www.syvevo.it/Donate.html"
            End If
            ' Reset to hidden first, so the label shows only when the check below finds the
            ' calculator exiting, and then carries Calculator's closing text.
            LBLClosingTime.Visible = False
            If Calculator.Exiting Then
                LBLClosingTime.Visible = True
                LBLClosingTime.Text = Calculator.LBLClosingTime

            End If

        Catch ex As Exception


        End Try
    End Sub
    
    ''' <summary>
    ''' Builds a new Calculator only to read its swatch images, then disposes it. A WColorIndex
    ''' outside 0 to 18 leaves the current background unchanged.
    ''' </summary>
    Public Sub ChangeBKGCol()
        Dim calcform As New Calculator
        Select Case WColorIndex
            Case 0
                Me.BackgroundImage = calcform.PictureBoxGray.BackgroundImage
            Case 1
                Me.BackgroundImage = calcform.PictureBoxBlue.BackgroundImage
            Case 2
                Me.BackgroundImage = calcform.PictureBoxBW.BackgroundImage
            Case 3
                Me.BackgroundImage = calcform.PictureBoxCopper.BackgroundImage
            Case 4
                Me.BackgroundImage = calcform.PictureBoxGreen.BackgroundImage
            Case 5
                Me.BackgroundImage = calcform.PictureBoxOrange.BackgroundImage
            Case 6
                Me.BackgroundImage = calcform.PictureBoxOY.BackgroundImage
            Case 7
                Me.BackgroundImage = calcform.PictureBoxRed.BackgroundImage
            Case 8
                Me.BackgroundImage = calcform.PictureBoxYellow.BackgroundImage
            Case 9
                Me.BackgroundImage = calcform.PictureBoxWater.BackgroundImage
            Case 10
                Me.BackgroundImage = calcform.PictureBoxGray1.BackgroundImage
            Case 11
                Me.BackgroundImage = calcform.PictureBoxDeepBlue.BackgroundImage
            Case 12
                Me.BackgroundImage = calcform.PictureBoxDeepGreen.BackgroundImage
            Case 13
                Me.BackgroundImage = calcform.PictureBoxLightGreen.BackgroundImage
            Case 14
                Me.BackgroundImage = calcform.PictureBoxPink.BackgroundImage
            Case 15
                Me.BackgroundImage = calcform.PictureBoxViolet.BackgroundImage
            Case 16
                Me.BackgroundImage = calcform.PictureBoxSalmon.BackgroundImage
            Case 17
                Me.BackgroundImage = calcform.PictureBoxWhite.BackgroundImage
            Case 18
                Me.BackgroundImage = calcform.PictureBoxGray.BackgroundImage


        End Select
        calcform.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Hands the label's whole text to Process.Start, which opens it with the system's default
    ''' handler; changing the Load texts changes the destination.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(LinkLabel1.Text)
    End Sub

#End Region
End Class
