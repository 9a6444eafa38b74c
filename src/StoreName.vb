Public Class StoreName
    ' Damit die Sprache zwischen zwei Sessions beibehalten bleibt, ist die Variable Language
    ' in my.Setting gespeichert
    Public Language As String

    Public Sub New()
        ' The UI culture must be set before InitializeComponent, since ApplyResources reads it;
        ' any setting other than IT or FR gives English.
        If My.Settings.Language = "IT" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = _
            New System.Globalization.CultureInfo("it")
        ElseIf My.Settings.Language = "FR" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = _
            New System.Globalization.CultureInfo("fr")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = _
            New System.Globalization.CultureInfo("en")
        End If

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#Region "Events"

    ''' <summary>
    ''' Raised only by OK or Enter, after the dialog is closed; Cancel never raises it.
    ''' </summary>
    Public Event UpdateSTOList()
#End Region
    Private Sub ButtonSTNOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSTNOK.Click
        ' Empty text and names already in the list are added as they are.
        STName.Items.Add(STName.Text) 'Now add it to the list
        Me.DialogResult = Windows.Forms.DialogResult.OK
        STName.Focus()
        LabelValue.Text = ""
        Me.Close()
        RaiseEvent UpdateSTOList()
    End Sub

    Private Sub STName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles STName.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                ButtonSTNOK_Click(sender, e)
        End Select
    End Sub

    Private Sub ButtonSTNCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSTNCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        STName.Focus()
        LabelValue.Text = ""
        Me.Close()
    End Sub
End Class
