' Declares the state of a calculator window built on a Windows Forms Form: numeric operands and
' operator strings that carry a calculation from one input to the next, fields that track position
' and nesting while an expression string is parsed, localized message texts, and every control,
' dialog and child form the window owns. All of these are instance fields, so each event handler
' reads and writes the same copies, and a value set while handling one click or key is still there
' when the next event arrives. Fields declared WithEvents let handler methods bind to their events
' through Handles clauses.
Partial Public Class Calculator
    Inherits System.Windows.Forms.Form

#Region "Private Member Variables"
    ''' <summary>
    ''' Doubles start at 0.0 and keep their value between events, so whatever an earlier handler
    ''' left here is what the next handler sees until it is overwritten.
    ''' </summary>
    Private mOp1 As Double
    Private mOp2 As Double
    Private RepOperand As Double 'Operand used again by a repeated operator
    Private mNumOps As Integer
    Private mLastInput As Operation
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string. A VB comparison such as
    ''' mOpFlag = "+" still works and gives False before any assignment, but calling a String method
    ''' on the field before it is assigned throws NullReferenceException.
    ''' </summary>
    Private mOpFlag As String  'Last input operator
    Private mOpPrev As String  'Previous Operation 
    Private mMinus As String 'Manage negative numbers or subtractions
    ''' <summary>
    ''' Typed as String, matching how .NET culture number formats expose the decimal separator,
    ''' since that separator may be more than one character.
    ''' </summary>
    Private mDecSeparator As String 'decimal separator of the machine's locale
    Private mAllowBackSpace As Boolean ' a true disable the backspace features
    Private KeyPressed As Boolean       'true if a key was pressed
    Private KeyPr As String
    Private CalcView As CalcMode
    ''' <summary>
    ''' A Microsoft.VisualBasic.Collection, whose items are indexed from 1, not 0, and may carry
    ''' string keys. The field is Nothing until a Collection is created and assigned to it.
    ''' </summary>
    Private OperationsList As Collection
    Private ConversionVal As String
    ''' <summary>
    ''' Shadows hides the inherited Control.Cursor property. VB names are case-insensitive, so
    ''' inside this class both cursor and Cursor mean this Integer, and the mouse pointer can only
    ''' be reached through MyBase.Cursor. The value must live in a field because a PrintDocument
    ''' raises PrintPage once per page, and a local variable would restart at 0 on every page.
    ''' </summary>
    Private Shadows cursor As Integer 'tape position kept between printed pages
    ''' <summary>
    ''' There are two separate flags, so each column keeps its own direction. Sorting by one column
    ''' does not reset the direction the other column will use next.
    ''' </summary>
    Private ListSortNameAsc As Boolean = True 'next click on a column sorts ascending
    Private ListSortValueAsc As Boolean = True
#End Region

#Region "Public Member Variables"
    ''' <summary>
    ''' Public, so code outside this class can read or set these values directly. An Integer field
    ''' with no initializer starts at 0.
    ''' </summary>
    Public WindowsColorIndex As Integer
    Public BTNColorIndex As Integer
    Public Language As String
    Public Exiting As Boolean ' to execute actions on closing (es. save last status)
    Public ExitingInterval As Integer 'for the closing control
    Public SplashOnExit As Boolean
#End Region

#Region "Private Member Methods to support the parsing rutine"
    ''' <summary>
    ''' Parse state is kept in instance fields rather than passed as arguments, so every parsing
    ''' method sees the same current character, token and parenthesis count. These values persist
    ''' after a parse ends and are still there when the next one starts.
    ''' </summary>
    Private tokenValue As Double
    Private cur_Char As Integer
    Private cur_token As Integer
    Private NumOpenPar As Integer
    Private ExprString As String
    ''' <summary>
    ''' A Boolean field with no initializer starts as False.
    ''' </summary>
    Private ExprMode As Boolean
    Private PLeftIndex As Integer
    Private PRightIndex As Integer
#End Region

#Region "Messages"
    ''' <summary>
    ''' Each message field is Nothing until text is assigned to it. A MessageBox shown with a
    ''' Nothing text displays an empty message.
    ''' </summary>
    Private MSGDiv0 As String
    Private MSGDiv0Title As String
    Private MSGResult As String
    Private MSGSubtotal As String
    Private MSGSQR As String
    Private MSGSQR1 As String
    Private MSGClosePar As String
    Private MSGOpenPar As String
    Private MSGTitleOL As String
    Private MSGTitleSizeOL As String
    Private MSGTitleSO As String
    Private MSGTitleSizeSO As String
    Private MSGPrintFailed As String
    Private MSGStore As String
    Private MSGSTNameExist As String
    Private MSGToolStripStandard As String
    Private MSGDecMode As String
    Private MSGHexMode As String
    Private MSGBinMode As String
    Private MSGOctMode As String
    Private MSGFileNotCreatedOL As String
    Private MSGOverWriteOL As String
    Private MSGFileExistSO As String
    Private MSGFileNotCreatedSO As String
    Private MSGOverWriteSO As String
    Private MSGDeleteOL As String
    Private MSGDeleteSO As String
    Private MSGDeleteTitle As String
    Private MSGSTNameExistTitle As String
    Private MSGFileFilter As String
    Private MSGFileNotRecognized As String
    Private MSGFileFormat As String
    Private MSGTitleFileNotRecognized As String
    Private MSGLastOperand As String
    Private MSGRepOperator As String
    ''' <summary>
    ''' Unlike the other message fields, these two are Public, so other classes in the program can
    ''' read or replace the text.
    ''' </summary>
    Public MSGErrNumeric As String
    Public LBLClosingTime As String
#End Region

    ''' <summary>
    ''' Because these child-form fields are WithEvents, assigning a new instance moves every
    ''' Handles-bound handler to the new form. Setting a field to Nothing detaches those handlers.
    ''' </summary>
    Private WithEvents FRMStoreName As StoreName
    Private WithEvents FRMSettings As Settings
    Private WithEvents FRMAbout As CalcAbout
    ''' <summary>
    ''' Private rather than Friend, so only code inside this class can reach this TextBox. The event
    ''' bindings still work as for the other WithEvents controls.
    ''' </summary>
    Private WithEvents CalcField As TextBox
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents CalcMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLoadAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSaveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPrintAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuViewDec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuViewHex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuViewBin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuViewOct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuConv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHlp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSTO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRCL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLoadSO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSaveSO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuCLRSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCLRStoredOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSTOAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSTOSub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSTOMul As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSTODiv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelpTopics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonDec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonHex As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonBin As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonOct As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonConv As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBoxYellow As System.Windows.Forms.PictureBox
    Friend WithEvents CalcLeftPar As System.Windows.Forms.Button
    Friend WithEvents CalcRightPar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCalcCOL As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuClearOL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBoxWater As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGray1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDeepGreen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDeepBlue As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxWhite As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSalmon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxViolet As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPink As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLightGreen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBlack As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNYellow As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNGray As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNGreen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNCopper As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNBW As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNBlue As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNDeepGreen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNDeepBlue As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNGray1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNWater As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNRed As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNOY As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNOrange As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNBlack As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNWhite As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNSalmon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNViolet As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNPink As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBTNLightGreen As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can touch these
    ''' controls without marshalling. It does not fire while Enabled is False.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuSetting As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An IContainer disposes every component added to it when it is itself disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CalcRes As System.Windows.Forms.Button
    Friend WithEvents CalcPlus As System.Windows.Forms.Button
    Friend WithEvents CalcDec As System.Windows.Forms.Button
    Friend WithEvents CalcSign As System.Windows.Forms.Button
    Friend WithEvents Calc0 As System.Windows.Forms.Button
    Friend WithEvents CalcCan As System.Windows.Forms.Button
    Friend WithEvents CalcSub As System.Windows.Forms.Button
    Friend WithEvents Calc3 As System.Windows.Forms.Button
    Friend WithEvents Calc2 As System.Windows.Forms.Button
    Friend WithEvents Calc1 As System.Windows.Forms.Button
    Friend WithEvents CalcCE As System.Windows.Forms.Button
    Friend WithEvents CalcMul As System.Windows.Forms.Button
    Friend WithEvents Calc6 As System.Windows.Forms.Button
    Friend WithEvents Calc5 As System.Windows.Forms.Button
    Friend WithEvents Calc4 As System.Windows.Forms.Button
    Friend WithEvents CalcBS As System.Windows.Forms.Button
    Friend WithEvents CalcDiv As System.Windows.Forms.Button
    Friend WithEvents Calc9 As System.Windows.Forms.Button
    Friend WithEvents Calc8 As System.Windows.Forms.Button
    Friend WithEvents Calc7 As System.Windows.Forms.Button
    ''' <summary>
    ''' Typed as the plain Form base class, so Handles clauses on this field can bind only to events
    ''' that Form declares.
    ''' </summary>
    Private WithEvents Calculator As System.Windows.Forms.Form
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CalcRCL As System.Windows.Forms.Button
    Friend WithEvents CalcSTO As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabStored As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxOPList As System.Windows.Forms.TextBox
    Friend WithEvents TabOP As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is the older MenuItem type, used by MainMenu and ContextMenu. It is distinct from the
    ''' ToolStripMenuItem entries that the MenuStrip above holds.
    ''' </summary>
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' PrintDocument raises PrintPage for each page. Setting HasMorePages to True in that event
    ''' requests another page, which is why any position carried across pages has to be kept outside
    ''' the handler.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents CalcPercent As System.Windows.Forms.Button
    Friend WithEvents CalcSqrt As System.Windows.Forms.Button
    ''' <summary>
    ''' A ListView shown with two column headers. Its ColumnClick event reports the clicked column's
    ''' index, and that index can be matched against the two sort-direction flags above.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CalcA As System.Windows.Forms.Button
    Friend WithEvents CalcB As System.Windows.Forms.Button
    Friend WithEvents CalcC As System.Windows.Forms.Button
    Friend WithEvents CalcD As System.Windows.Forms.Button
    Friend WithEvents CalcE As System.Windows.Forms.Button
    Friend WithEvents CalcF As System.Windows.Forms.Button
    Friend WithEvents CalcAND As System.Windows.Forms.Button
    Friend WithEvents CalcOR As System.Windows.Forms.Button
    Friend WithEvents CalcXOR As System.Windows.Forms.Button
    ''' <summary>
    ''' A HelpProvider attaches help text or a help file topic to individual controls, and shows it
    ''' when the user presses F1 while such a control has focus.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PictureBoxBlue As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGray As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBW As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxCopper As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGreen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOrange As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOY As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRed As System.Windows.Forms.PictureBox

End Class
