Partial Public Class Calculator
    Inherits Form

    Public Sub New()
        ' FORMS DEFINITIONS
        OperationsList = New Collection 'First we have to instance the collection
        FRMStoreName = New StoreName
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
        mDecSeparator = Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        ' Only the UI culture was changed above, so this separator still follows the machine's
        ' regional settings. For example, an English interface on an Italian locale still shows
        ' "," on this key.
        CalcDec.Text = mDecSeparator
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


End Class
