Partial Public Class CalculatorForm
    Inherits Form

#Region "Global declarations"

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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuSetting As System.Windows.Forms.ToolStripMenuItem
#End Region

    Public Sub New()
        ' FORMS DEFINITIONS
        OperationsList = New Collection 'First we have to instance the collection
        FRM = New StoreName
        ' This must be created before the language block, which writes to
        ' FRMSettings.ComboBoxLang.
        FRMSettings = New Settings
        FRMAbout = New CalcAbout

        ' Here is possible to use the name calculator
        Calculator = Me

        ' setting language
        If My.Settings.Language = "IT" Then
            ' The UI culture must be set before InitializeComponent, because that is when the
            ' form's localised resources are read. Setting it afterwards would leave the texts in
            ' the previous language.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("it")
            FRMSettings.ComboBoxLang.Text = "Italiano"
        ElseIf My.Settings.Language = "FR" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fr")
            FRMSettings.ComboBoxLang.Text = "Français"
        Else
            ' Any stored value other than "IT" or "FR" falls back to English.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
            FRMSettings.ComboBoxLang.Text = "English"
        End If

        InitializeComponent()

        ' This Boolean is used by exit procedure but should also disable the key (it won’t let you close the form if it’s False)
        Exiting = False

        ' This value is in milliseconds, is here just to let you have a better distance between Exit the softwarem click on X ;-)
        ExitingInterval = 5000

        ' Load Setting saved in base class
        LoadSettings()
        Reset()
        ' The button exists only after InitializeComponent, so this line cannot move above it. The
        ' recall key starts disabled.
        CalcRCL.Enabled = False

        ' Defines decimal separator for local machine language
        mDecValue = Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        ' Only the UI culture was changed above, so this separator still follows the machine's
        ' regional settings. For example, an English interface on an Italian locale still shows
        ' "," on this key.
        CalcDec.Text = mDecValue
        mMinus = "-"
    End Sub

    'Form Dispose
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose. They are not released from
        ' the finalizer path, where disposing is False.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call must run in both cases so that the form's own handle and resources are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents CalcRes As System.Windows.Forms.Button
    Private WithEvents CalcPlus As System.Windows.Forms.Button
    Private WithEvents CalcDec As System.Windows.Forms.Button
    Private WithEvents CalcSign As System.Windows.Forms.Button
    Private WithEvents Calc0 As System.Windows.Forms.Button
    Private WithEvents CalcCan As System.Windows.Forms.Button
    Private WithEvents CalcSub As System.Windows.Forms.Button
    Private WithEvents Calc3 As System.Windows.Forms.Button
    Private WithEvents Calc2 As System.Windows.Forms.Button
    Private WithEvents Calc1 As System.Windows.Forms.Button
    Private WithEvents CalcCE As System.Windows.Forms.Button
    Private WithEvents CalcMul As System.Windows.Forms.Button
    Private WithEvents Calc6 As System.Windows.Forms.Button
    Private WithEvents Calc5 As System.Windows.Forms.Button
    Private WithEvents Calc4 As System.Windows.Forms.Button
    Private WithEvents CalcBS As System.Windows.Forms.Button
    Private WithEvents CalcDiv As System.Windows.Forms.Button
    Private WithEvents Calc9 As System.Windows.Forms.Button
    Private WithEvents Calc8 As System.Windows.Forms.Button
    Private WithEvents Calc7 As System.Windows.Forms.Button

End Class
