' Runs the calculator form's stored-operand list, keyboard input, reset, clearing, language
' settings and some toolbar actions. Key presses in CalcField go to the same click handlers the
' on-screen buttons use. KeyPr and KeyPressed are set just before each such call and cleared by
' ClearKeyPressed right after it. Stored operands live in ListView1, and the second column holds
' the value that recall copies into CalcField. LoadSettings fills the MSG* text fields that Reset
' and CalcCOL_Click later show, so it must run first for those texts to be localized.
Partial Public Class Calculator
    Inherits System.Windows.Forms.Form

#Region "Routine Events for stored Operand"
    Private Sub MenuCLRStoredOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCLRStoredOP.Click
        ' Removes every stored operand at once, so there is nothing left to recall and the recall
        ' button is turned off.
        ListView1.Items.Clear()
        CalcRCL.Enabled = False
        ' Focus goes back to CalcField so that further typing reaches CalcField_KeyPress.
        CalcField.Focus()
    End Sub

    Private Sub MenuCLRSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCLRSelected.Click
        ' Only the highlighted rows are removed; any other stored operands stay in the list.
        Dim slc As ListView.SelectedListViewItemCollection = ListView1.SelectedItems
        Dim itm As ListViewItem
        For Each itm In slc
            ListView1.Items.Remove(itm)
        Next
        ' The recall button is disabled only when this removal empties the list; if any rows
        ' remain it keeps its current state.
        If ListView1.Items.Count = 0 Then
            CalcRCL.Enabled = False
        End If
        CalcField.Focus()
    End Sub
    ''' <summary>
    ''' Copies the value column (SubItems(1)) of the selected stored operand into the display. With
    ''' several rows selected, each pass overwrites CalcField.Text, so the last selected row wins.
    ''' With none selected, the display is left unchanged.
    ''' </summary>
    Private Sub CalcRCL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcRCL.Click
        Dim slc As ListView.SelectedListViewItemCollection = ListView1.SelectedItems
        Dim itm As ListViewItem
        For Each itm In slc
            CalcField.Text = itm.SubItems(1).Text
        Next
        ' Marks the last input as an operand, so the next operator treats the recalled value like
        ' a typed number. This happens even when no row was selected.
        mLastInput = Operation.Operand
        CalcField.Focus()
    End Sub
    Private Sub MenuRCL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRCL.Click
        ' The menu entry has no logic of its own; it forwards to the recall button handler with
        ' the same sender and arguments.
        CalcRCL_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Column 0 sorts by name and column 1 by value, each with its own direction flag. A flag that
    ''' is True gives an ascending sort and is then set to False, so clicks on the same column
    ''' alternate ascending, descending, ascending. Clicking one column does not change the other
    ''' column's flag.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Select Case e.Column
            Case 0
                If ListSortNameAsc Then
                    ' A new comparer object is made on each click. The Sorting property is set to
                    ' match its direction.
                    ListView1.ListViewItemSorter = New ListNameSorterAsc()
                    ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
                    ListSortNameAsc = False
                Else
                    ListView1.ListViewItemSorter = New ListNameSorterDesc()
                    ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                    ListSortNameAsc = True
                End If
            Case 1
                If ListSortValueAsc Then
                    ListView1.ListViewItemSorter = New ListValueSorterAsc()
                    ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
                    ListSortValueAsc = False
                Else
                    ListView1.ListViewItemSorter = New ListValueSorterDesc()
                    ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                    ListSortValueAsc = True
                End If
        End Select

    End Sub
#End Region
#Region "Keyboard and key pressed events"
    Private Sub CalcField_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CalcField.KeyPress
        Dim ccode As Integer = Asc(e.KeyChar)
        ' Digits pass unless the view is binary, where only '0' and '1' (codes 48-49) pass. The
        ' hex view also takes A-F in either case. Keys that pass go to the digit path; all other
        ' keys fall to the Select below.
        If (IsNumeric(e.KeyChar) And CalcView <> CalcMode.Bin) Or (CalcView = CalcMode.Bin And (ccode >= 48 And ccode <= 49)) Or (CalcView = CalcMode.Hex And ((ccode >= 65 And ccode <= 70) Or (ccode >= 97 And ccode <= 102))) Then
            ' KeyPr is upper-cased so that 'a'-'f' and 'A'-'F' reach the digit handler as the same
            ' character; digits are unaffected by ToUpper.
            KeyPr = e.KeyChar
            KeyPr = KeyPr.ToUpper
            ' KeyPressed and KeyPr stay set only for the length of the handler call below.
            ' ClearKeyPressed resets them right after it, so a later mouse click does not see
            ' stale keyboard values.
            KeyPressed = True
            ' Outside expression mode the key goes through the normal digit handler. In expression
            ' mode the raw character, not the upper-cased KeyPr, is added to the end of the text.
            If Not ExprMode Then
                CalcNum_Click(sender, e)
            Else
                CalcField.Text = CalcField.Text & e.KeyChar.ToString()
            End If
            ClearKeyPressed()
        Else
            Select Case e.KeyChar
                Case ControlChars.Back
                    'Backspace 
                    CalcBS_Click(sender, e)
                ' Enter is handled exactly like '=': it sets the same KeyPr value and calls the
                ' same result handler.
                Case ControlChars.Cr
                    KeyPr = "="
                    KeyPressed = True
                    CalcRes_Click(sender, e)
                    ClearKeyPressed()
                Case Convert.ToChar(Keys.Escape)
                    CalcCan_Click(sender, e)
                ' '.' and ',' both enter the decimal separator in use (mDecSeparator), so either
                ' key works whatever the locale. This only applies in decimal view. In the
                ' other views the key is ignored.
                Case "."
                    If CalcView = CalcMode.Dec Then
                        If mDecSeparator = "." Then
                            KeyPr = "."
                        Else
                            KeyPr = ","
                        End If
                        KeyPressed = True
                        CalcDec_Click(sender, e)
                        ClearKeyPressed()
                    End If
                Case ","
                    If CalcView = CalcMode.Dec Then
                        If mDecSeparator = "." Then
                            KeyPr = "."
                        Else
                            KeyPr = ","
                        End If
                        KeyPressed = True
                        CalcDec_Click(sender, e)
                        ClearKeyPressed()
                    End If
                Case "+"
                    KeyPr = "+"
                    KeyPressed = True
                    CalcPlus_Click(sender, e)
                    ClearKeyPressed()
                Case "-"
                    KeyPr = "-"
                    KeyPressed = True
                    CalcSub_Click(sender, e)
                    ClearKeyPressed()
                Case "*"
                    KeyPr = "*"
                    KeyPressed = True
                    CalcMul_Click(sender, e)
                    ClearKeyPressed()
                Case "/"
                    KeyPr = "/"
                    KeyPressed = True
                    CalcDiv_Click(sender, e)
                    ClearKeyPressed()
                Case "="
                    KeyPr = "="
                    KeyPressed = True
                    CalcRes_Click(sender, e)
                    ClearKeyPressed()
                Case "%"
                    ' Percent only takes effect in decimal view. In hex, binary or octal view the
                    ' key does nothing.
                    If CalcView = CalcMode.Dec Then
                        KeyPr = "%"
                        KeyPressed = True
                        CalcPercent_Click(sender, e)
                        ClearKeyPressed()
                    End If
                Case "("
                    KeyPr = "("
                    KeyPressed = True
                    CalcLeftPar_Click(sender, e)
                    ClearKeyPressed()
                Case ")"
                    KeyPr = ")"
                    KeyPressed = True
                    CalcRightPar_Click(sender, e)
                    ClearKeyPressed()
                ' Any other key triggers no calculator action.
                Case Else

            End Select
        End If


    End Sub
    ''' <summary>
    ''' Resets the keyboard pair to its idle state (empty KeyPr, KeyPressed False). It is called
    ''' after every keyboard-driven handler call above and by Reset.
    ''' </summary>
    Public Sub ClearKeyPressed()
        KeyPr = ""
        KeyPressed = False
    End Sub
#End Region 
#Region " App Specific Code"
    ''' <summary>
    ''' Returns the calculation to its starting state: both operands and the operation count at
    ''' zero, no pending or previous operator, display "0", no open parentheses, and expression mode
    ''' off. It does not touch the stored operands or the operations tape.
    ''' </summary>
    Private Sub Reset()
        mOp1 = 0
        mOp2 = 0
        mNumOps = 0
        mLastInput = Operation.None
        mOpFlag = ""
        mOpPrev = ""
        CalcField.Text = "0"
        ClearKeyPressed()
        NumOpenPar = 0
        ExprMode = False
        ToolStripStatusLabel.Visible = True
        ' The status label shows the language's "ready" text, so its wording depends on
        ' LoadSettings having set MSGToolStripStandard beforehand.
        ToolStripStatusLabel.Text = MSGToolStripStandard
        mAllowBackSpace = True
        CalcField.Focus()
    End Sub
    Private Sub CalcCOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCalcCOL.Click
        Dim ct As Integer
        Dim result As New MsgBoxResult
        ' The active tab decides what gets cleared. "TabStored" clears the stored operands. Any
        ' other tab clears the operations tape. Both paths ask for Yes/No confirmation first, and
        ' answering No changes nothing.
        If TabControl1.SelectedTab.Name = "TabStored" Then
            result = MsgBox(MSGDeleteSO, MsgBoxStyle.Question + MsgBoxStyle.YesNo, MSGDeleteTitle)
            If result = MsgBoxResult.Yes Then
                MenuCLRStoredOP_Click(sender, e)
            End If
        Else
            result = MsgBox(MSGDeleteOL, MsgBoxStyle.Question + MsgBoxStyle.YesNo, MSGDeleteTitle)
            If result = MsgBoxResult.Yes Then
                TextBoxOPList.Text = ""
                ' Items are removed from the last position down to 1, so each removal leaves the
                ' positions still to be visited unchanged. For example, with 3 entries the loop
                ' removes 3, then 2, then 1.
                If OperationsList.Count <> 0 Then
                    For ct = OperationsList.Count To 1 Step -1
                        OperationsList.Remove(ct)
                    Next
                End If
                ' After the tape is cleared, the handler for the active notation runs again.
                If CalcView = CalcMode.Dec Then
                    MenuViewDec_Click(sender, e)
                ElseIf CalcView = CalcMode.Hex Then
                    MenuViewHex_Click(sender, e)
                ElseIf CalcView = CalcMode.Bin Then
                    MenuViewBin_Click(sender, e)
                ElseIf CalcView = CalcMode.Oct Then
                    MenuViewOct_Click(sender, e)
                End If
            End If
        End If
        
        CalcField.Focus()
    End Sub
    ''' <summary>
    ''' Loads the saved settings into the form and fills every user-visible string for the chosen
    ''' language. "IT" selects Italian and "FR" selects French. Any other value, including an unset
    ''' one, falls through to the English branch.
    ''' </summary>
    Private Sub LoadSettings()

        ConversionVal = My.Settings.ConversionVal
        WindowsColorIndex = My.Settings.CalculatorBckG
        BTNColorIndex = My.Settings.ButtonsBckG
        ' The two colour indices are kept in fields before being applied. MenuAbout_Click later
        ' passes WindowsColorIndex on to the About form.
        SetBKGColor(WindowsColorIndex, BTNColorIndex)
        TextBoxOPList.Font = My.Settings.Fonts
        ' The settings form's font dialog is seeded with the tape font, so the dialog opens on the
        ' font currently in use.
        FRMSettings.FontDialog1.Font = TextBoxOPList.Font
        SplashOnExit = My.Settings.SplshOnEx
        If My.Settings.Language = "IT" Then
            ' Italian branch. Each branch assigns the same set of fields, so a string added to one
            ' branch must be added to all three or it keeps its previous value in the others.
            MSGDiv0 = "Impossibile dividere per zero."
            MSGDiv0Title = "Calcolatrice"
            MSGResult = "Risultato: "
            MSGSubtotal = "Parziale : "
            MSGSQR = "SQR di "
            MSGSQR1 = " é: "
            MSGClosePar = "Attesa parentesi chiusa"
            MSGOpenPar = "Parentesi Aperte: "
            MSGTitleOL = "LISTA OPERAZIONI"
            MSGTitleSizeOL = "Lista Operazioni"
            MSGTitleSO = "OP.MEMORIZZATI"
            MSGTitleSizeSO = "Op.Memorizzati"
            MSGPrintFailed = "Operazione di Stampa Fallita "
            MSGStore = "Memoria"
            MSGSTNameExist = "Nome già esistente !! SOVRASCRIVERE ?"

            ' The status and mode texts set here are shown later by Reset and by the notation
            ' handlers, not by this method.
            MSGToolStripStandard = "Pronto"
            MSGDecMode = "MODO DECIMALE"
            MSGHexMode = "MODO ESADECIMALE"
            MSGBinMode = "MODO BINARIO"
            MSGOctMode = "MODO OTTALE"
            MSGFileNotCreatedOL = "Il File non può essere creato o scritto." & vbNewLine & "Si prega di verificare che il nome del file sia corretto, e di avere le necessarie autorizzazioni per la cartella desiderata " & vbNewLine & vbNewLine & "Eccezione: "
            MSGOverWriteOL = "Si desidera sovrascrivere la Lista Operazioni corrente ?"
            MSGFileNotCreatedSO = "Il File non può essre creato o scritto." & vbNewLine & "Si prega di verificare che il nome del file sia corretto, e di avere le necessarie autorizzazioni per la directory desiderata " & vbNewLine & vbNewLine & "Eccezione: "
            MSGOverWriteSO = "Si desidera sovrascrivere gli Operandi Memorizzati corrente ?"
            MSGDeleteOL = "La Lista Operazioni corrente verrà CANCELLATA !! Continuare ? "
            MSGDeleteSO = "La lista degli Operandi Memorizzati corrente verrà CANCELLATA !! Continuare ? "
            MSGDeleteTitle = "Conferma Cancellazione"
            MSGSTNameExistTitle = "Nome Esistente"

            MSGFileFilter = "File di Testo"
            MSGFileNotRecognized = "Attenzione ! Tipo di file non riconosciuto da questa versione di Calculator With Paper Roll !!! Vuoi caricarlo ugualmente ? Potrebbe non essere caompatibile."
            MSGFileFormat = "Errore ! Si sta cercando di caricare un file di Lista Operazioni in Operandi Memorizzati o viceversa"
            MSGTitleFileNotRecognized = "Errore di Formato del File."
            MSGLastOperand = "Operando Corrente in Memoria: "
            MSGRepOperator = "Sugg.: Ripetere un operatore +, -, *, /, per usare l'operando"
            MSGErrNumeric = "Questo Valore deve essere numerico!"
            ' ExitingInterval is divided by 1000 and shown as seconds; for example, 5000 gives
            ' "5". The text is built once at load, so a later change to ExitingInterval does not
            ' update it.
            LBLClosingTime = "Questa finestra si chiuderà automaticamente in " & (ExitingInterval / 1000).ToString() & " secondi, oppure premere OK"
            ' The on-screen buttons get their tooltips through ToolTip1, while the toolstrip
            ' buttons below use their own ToolTipText property.
            ToolTip1.SetToolTip(CalcDiv, "Divide")
            ToolTip1.SetToolTip(CalcMul, "Moltiplica")
            ToolTip1.SetToolTip(CalcSub, "Sottrae")
            ToolTip1.SetToolTip(CalcPlus, "Addiziona")
            ToolTip1.SetToolTip(CalcLeftPar, "Apre Parentesi")
            ToolTip1.SetToolTip(CalcRightPar, "Chiude Parentesi")
            ToolTip1.SetToolTip(CalcSqrt, "Radice quadrata")
            ToolTip1.SetToolTip(CalcPercent, "Percentuale")
            ToolTip1.SetToolTip(CalcRes, "Calcola il Risultato")
            ToolTip1.SetToolTip(CalcAND, "Effettua un AND logico tra due operandi")
            ToolTip1.SetToolTip(CalcOR, "Effettua un OR logico tra due operandi")
            ToolTip1.SetToolTip(CalcXOR, "Effettua un XOR logico tra due operandi")
            ToolTip1.SetToolTip(CalcBS, "Cancella l'ultimo carattere digitato")
            ToolTip1.SetToolTip(CalcSTO, "Memorizza l'operando Corrente")
            ToolTip1.SetToolTip(CalcRCL, "Richiama l'operando selezionato")
            ToolTip1.SetToolTip(CalcCE, "Cancella l'ultima operazione effettuata")
            ToolTip1.SetToolTip(CalcCan, "Riazzera la calcolatrice")
            ToolStripButtonOpen.ToolTipText = "Carica da File nel Paper Roll Corrente"
            ToolStripButtonSave.ToolTipText = "Salva su File il Paper Roll Corrente"
            ToolStripButtonPrint.ToolTipText = "Anteprima di Stampa e stampa il Paper Roll Corrente"
            ToolStripButtonDec.ToolTipText = "Passa alla notazione Decimale"
            ToolStripButtonHex.ToolTipText = "Passa alla notazione Esadecimale"
            ToolStripButtonBin.ToolTipText = "Passa alla notazione Binaria"
            ToolStripButtonOct.ToolTipText = "Passa alla notazione Ottale"
            ToolStripButtonConv.ToolTipText = "Converte il valore corrente"
            ToolStripButtonCalcCOL.ToolTipText = "A seconda della selezione cancella il contenuto della Lista Operazioni o degli Operandi Memorizzati"
            ToolStripButtonSetting.ToolTipText = "Impostazioni Calcolatrice"
            ' The Italian help file is a separate .chm found in the application's start-up folder.
            ' French and English both use Calchelp.chm.
            HelpProvider1.HelpNamespace = Application.StartupPath & "\Calchelpit.chm"
        ElseIf My.Settings.Language = "FR" Then
            ' French branch; it fills the same fields as the Italian branch.
            MSGDiv0 = "Division par Zéro non permise."
            MSGDiv0Title = "Calculatrice"
            MSGResult = "Total: "
            MSGSubtotal = "Sous-total : "
            MSGSQR = "RC de "
            MSGSQR1 = " est: "
            MSGClosePar = "Parenthèses fermées attendues"
            MSGOpenPar = "Parenthèses ouvertes: "
            MSGTitleOL = "LISTE DES OPÉRATIONS"
            MSGTitleSizeOL = "Liste des opérations"
            MSGTitleSO = "OPÉRANDES STOCKÉES"
            MSGTitleSizeSO = "Opérandes stockée"
            MSGPrintFailed = "Échec de l'impression "
            MSGStore = "MÉMOIRE"
            MSGSTNameExist = "Nom existant! REMPLACER"

            MSGToolStripStandard = "Prêt"
            MSGDecMode = "MODE DÉCIMAL"
            MSGHexMode = "MODE HEXADÉCIMAL"
            MSGBinMode = "MODE BINAIRE"
            MSGOctMode = "MODE OCTAL"
            MSGFileNotCreatedOL = "Ce fichier ne peut être créé ou écrit sur." & vbNewLine & "Veuillez vérifier que le nom est correct, et que vous disposez des droits d'écriture pour ce répertoire." & vbNewLine & vbNewLine & "Exception: "
            MSGOverWriteOL = "Voulez-vous remplacer cette liste d'opérations ?"
            MSGFileNotCreatedSO = "Ce fichier ne peut être créé ou lu" & vbNewLine & "Veuillez vérifier que le nom est correct, et que vous disposez des droits de lecture pour ce répertoire." & vbNewLine & vbNewLine & "Exception: "
            MSGOverWriteSO = "Voulez-vous remplacer les opérandes stockées ?"
            MSGDeleteOL = "La liste des opérations sera EFFACÉE !! Confirmer ? "
            MSGDeleteSO = "Les opérandes stockées seront EFFACÉES !! Confirmer ? "
            MSGDeleteTitle = "Effacer"
            MSGSTNameExistTitle = "Nom existant"

            MSGFileFilter = "Fichiers texte"
            MSGFileNotRecognized = "Attention ! Ce type de fichier n'est pas reconnu par cette version de Calculator With Paper Roll !!! Voulez-vous l'ouvrir tout de même alors qu'il peut être incompatible ?"""
            MSGFileFormat = "Erreur ! Vous tentez d'ouvrir un fichier opérandes dans la liste d'opérations ou vice versa"
            MSGTitleFileNotRecognized = "Erreur de format fichier. "
            MSGLastOperand = "Opérandes actuellement stockées : "
            MSGRepOperator = "Astuce: Répétez l'opérateur +, -, *, /, pour utiliser cette opérande"
            MSGErrNumeric = "Cette valeur doit être numérique!"
            LBLClosingTime = "Cette fenêtre se fermera automatiquement dans " & (ExitingInterval / 1000).ToString() & " secondes ou appuyez sur OK"
            ToolTip1.SetToolTip(CalcDiv, "Diviser")
            ToolTip1.SetToolTip(CalcMul, "Multiplier")
            ToolTip1.SetToolTip(CalcSub, "Soustraire")
            ToolTip1.SetToolTip(CalcPlus, "Additionner")
            ToolTip1.SetToolTip(CalcLeftPar, "Ouvrir parenthèses")
            ToolTip1.SetToolTip(CalcRightPar, "Fermer parenthèses")
            ToolTip1.SetToolTip(CalcSqrt, "Racine carrée")
            ToolTip1.SetToolTip(CalcPercent, "Pourcentage")
            ToolTip1.SetToolTip(CalcRes, "Calculer Résultat")
            ToolTip1.SetToolTip(CalcAND, "Logique AND entre deux opérandes")
            ToolTip1.SetToolTip(CalcOR, "Logique OR entre deux opérandes")
            ToolTip1.SetToolTip(CalcXOR, "Logique XOR entre deux opérandes")
            ToolTip1.SetToolTip(CalcBS, "Retour arrière")
            ToolTip1.SetToolTip(CalcSTO, "Stocker l'opérande actuelle")
            ToolTip1.SetToolTip(CalcRCL, "Rappeler l'opérande sélectionnée")
            ToolTip1.SetToolTip(CalcCE, "Annuler la dernière opération")
            ToolTip1.SetToolTip(CalcCan, "Annuler tout")
            ToolStripButtonOpen.ToolTipText = "Charger le fichier dans la bande actuelle"
            ToolStripButtonSave.ToolTipText = "Sauver la bande actuelle dans un fichier"
            ToolStripButtonPrint.ToolTipText = "Voir et imprimer la bande actuelle"
            ToolStripButtonDec.ToolTipText = "Basculer en notation décimal"
            ToolStripButtonHex.ToolTipText = "Basculer en notation hexadécimale"
            ToolStripButtonBin.ToolTipText = "Basculer en notation binaire"
            ToolStripButtonOct.ToolTipText = "Basculer en notation octale"
            ToolStripButtonConv.ToolTipText = "Convertir la valeur actuelle"
            ToolStripButtonCalcCOL.ToolTipText = "Effacer liste des opérations sélectionnée ou affichage des opérandes stockées"
            ToolStripButtonSetting.ToolTipText = "Réglages calculatrice"
            HelpProvider1.HelpNamespace = Application.StartupPath & "\Calchelp.chm"
        Else
            'Default language=Eng
            MSGDiv0 = "Zero division not permitted."
            MSGDiv0Title = "Calculator"
            MSGResult = "Result: "
            MSGSubtotal = "Subresult : "
            MSGSQR = "SQR of "
            MSGSQR1 = " is: "
            MSGClosePar = "Exepected Closed Parentheses"
            MSGOpenPar = "Opened Parentheses: "
            MSGTitleOL = "OPERATIONS LIST"
            MSGTitleSizeOL = "Operations List"
            MSGTitleSO = "STORED OPERANDS"
            MSGTitleSizeSO = "Stored Operands"
            MSGPrintFailed = "Print operation failed "
            MSGStore = "STORE"
            MSGSTNameExist = "Name already exist !! OVERWRITE ?"

            MSGToolStripStandard = "Ready"
            MSGDecMode = "DECIMAL MODE"
            MSGHexMode = "HEX MODE"
            MSGBinMode = "BINARY MODE"
            MSGOctMode = "OCTAL MODE"
            MSGFileNotCreatedOL = "This File could not be created or written to." & vbNewLine & "Please verify that the filename is correct, and that you have write permissions for the desired directory." & vbNewLine & vbNewLine & "Exception: "
            MSGOverWriteOL = "Do you Want to Overwrite Current Operations List ?"
            MSGFileNotCreatedSO = "This File could not be opened or read." & vbNewLine & "Please verify that the filename is correct, and that you have read permissions for the desired directory." & vbNewLine & vbNewLine & "Exception: "
            MSGOverWriteSO = "Do you Want to Overwrite Current Stored Operands ?"
            MSGDeleteOL = "Current Operations List will be DELETED !! Confirm ? "
            MSGDeleteSO = "Current Stored Operands will be DELETED !! Confirm ? "
            MSGDeleteTitle = "Delete"
            MSGSTNameExistTitle = "Existing Name"

            MSGFileFilter = "Text Files"
            MSGFileNotRecognized = "Warning ! Type of File not recognized by this version of Calculator With Paper Roll !!! Do you want to load it anyway ? It might not be compatible."""
            MSGFileFormat = "Error ! You are trying to load a Stored Operands File in Operations List or vice versa"
            MSGTitleFileNotRecognized = "File Format Error. "
            MSGLastOperand = "Current Stored Operand : "
            MSGRepOperator = "Tip: Repeat an operator +, -, *, /, to use this operand"
            MSGErrNumeric = "This value must be numeric!"
            LBLClosingTime = "This form will automatically close in " & (ExitingInterval / 1000).ToString() & " seconds or press OK"
            ToolTip1.SetToolTip(CalcDiv, "Divide")
            ToolTip1.SetToolTip(CalcMul, "Multiply")
            ToolTip1.SetToolTip(CalcSub, "Substract")
            ToolTip1.SetToolTip(CalcPlus, "Add")
            ToolTip1.SetToolTip(CalcLeftPar, "Open Parentheses")
            ToolTip1.SetToolTip(CalcRightPar, "Close Parentheses")
            ToolTip1.SetToolTip(CalcSqrt, "Square Root")
            ToolTip1.SetToolTip(CalcPercent, "Percent")
            ToolTip1.SetToolTip(CalcRes, "Calculate Result")
            ToolTip1.SetToolTip(CalcAND, "Logical AND bitween two Operands")
            ToolTip1.SetToolTip(CalcOR, "Logical OR bitween two Operands")
            ToolTip1.SetToolTip(CalcXOR, "Logical XOR bitween two Operands")
            ToolTip1.SetToolTip(CalcBS, "Backspace")
            ToolTip1.SetToolTip(CalcSTO, "Store Current Operand")
            ToolTip1.SetToolTip(CalcRCL, "Recall Selected Operands")
            ToolTip1.SetToolTip(CalcCE, "Cancel last operation")
            ToolTip1.SetToolTip(CalcCan, "Cancel All")
            ToolStripButtonOpen.ToolTipText = "Load From File in to Current Paper Roll"
            ToolStripButtonSave.ToolTipText = "Save To File Current Paper Roll"
            ToolStripButtonPrint.ToolTipText = "Preview and Print Current Paper Roll"
            ToolStripButtonDec.ToolTipText = "Switch to Decimal notation"
            ToolStripButtonHex.ToolTipText = "Switch to Hexadecimal notation"
            ToolStripButtonBin.ToolTipText = "Switch to Binary notation"
            ToolStripButtonOct.ToolTipText = "Switch to Octal notation"
            ToolStripButtonConv.ToolTipText = "Convert Current Value"
            ToolStripButtonCalcCOL.ToolTipText = "Clear selected Operations List or Stored Operands view"
            ToolStripButtonSetting.ToolTipText = "Calculator Settings"
            ' The help path is built from Application.StartupPath, so the .chm must sit next to
            ' the executable.
            HelpProvider1.HelpNamespace = Application.StartupPath & "\Calchelp.chm"
        End If
    End Sub

    Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAbout.Click

        ' A fresh About form is made each time and given the main window's colour index so its
        ' background matches.
        Dim FRMAbout As New CalcAbout
        FRMAbout.WColorIndex = WindowsColorIndex
        ' ShowDialog blocks until the About form closes. A form shown this way is not disposed on
        ' close, hence the explicit Dispose right after.
        FRMAbout.ShowDialog(Me)
        FRMAbout.Dispose()
    End Sub
    Private Sub ToolStripButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOpen.Click
        ' Only the "TabOP" tab loads into the operations tape; every other tab loads stored
        ' operands instead.
        If TabControl1.SelectedTab.Name = "TabOP" Then
            MenuLoad_Click(sender, e)
            ' After a tape load the caret moves to the end of the text and the box scrolls to it,
            ' so the most recent lines are in view.
            TextBoxOPList.SelectionStart = TextBoxOPList.Text.Length
            TextBoxOPList.ScrollToCaret()
        Else
            MenuLoadSO_Click(sender, e)
        End If
    End Sub

#End Region
End Class
