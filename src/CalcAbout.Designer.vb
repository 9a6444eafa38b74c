<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcAbout
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblCodebase As System.Windows.Forms.Label
    Friend WithEvents LabelDonate As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LBLClosingTime As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcAbout))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblCodebase = New System.Windows.Forms.Label()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.LabelDonate = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LBLClosingTime = New System.Windows.Forms.Label()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'lblTitle
        Me.lblTitle.AccessibleDescription = Nothing
        Me.lblTitle.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        'lblVersion
        Me.lblVersion.AccessibleDescription = Nothing
        Me.lblVersion.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Font = Nothing
        Me.lblVersion.Name = "lblVersion"
        'lblDescription
        Me.lblDescription.AccessibleDescription = Nothing
        Me.lblDescription.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Font = Nothing
        Me.lblDescription.Name = "lblDescription"
        'cmdOK
        Me.cmdOK.AccessibleDescription = Nothing
        Me.cmdOK.AccessibleName = Nothing
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = Nothing
        Me.cmdOK.Name = "cmdOK"
        'lblCopyright
        Me.lblCopyright.AccessibleDescription = Nothing
        Me.lblCopyright.AccessibleName = Nothing
        resources.ApplyResources(Me.lblCopyright, "lblCopyright")
        Me.lblCopyright.Font = Nothing
        Me.lblCopyright.Name = "lblCopyright"
        'lblCodebase
        Me.lblCodebase.AccessibleDescription = Nothing
        Me.lblCodebase.AccessibleName = Nothing
        resources.ApplyResources(Me.lblCodebase, "lblCodebase")
        Me.lblCodebase.Font = Nothing
        Me.lblCodebase.Name = "lblCodebase"
        'pbIcon
        Me.pbIcon.AccessibleDescription = Nothing
        Me.pbIcon.AccessibleName = Nothing
        resources.ApplyResources(Me.pbIcon, "pbIcon")
        Me.pbIcon.BackgroundImage = Nothing
        Me.pbIcon.Font = Nothing
        Me.pbIcon.ImageLocation = Nothing
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.TabStop = False
        'LabelDonate
        Me.LabelDonate.AccessibleDescription = Nothing
        Me.LabelDonate.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelDonate, "LabelDonate")
        Me.LabelDonate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelDonate.ForeColor = System.Drawing.Color.White
        Me.LabelDonate.Name = "LabelDonate"
        'LinkLabel1
        Me.LinkLabel1.AccessibleDescription = Nothing
        Me.LinkLabel1.AccessibleName = Nothing
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Image = My.Resources.Resources.Donate
        Me.LinkLabel1.LinkColor = System.Drawing.Color.CornflowerBlue
        Me.LinkLabel1.Name = "LinkLabel1"
        'LBLClosingTime
        Me.LBLClosingTime.AccessibleDescription = Nothing
        Me.LBLClosingTime.AccessibleName = Nothing
        resources.ApplyResources(Me.LBLClosingTime, "LBLClosingTime")
        Me.LBLClosingTime.Name = "LBLClosingTime"
        'CalcAbout
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.LBLClosingTime)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LabelDonate)
        Me.Controls.Add(Me.lblCodebase)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pbIcon)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CalcAbout"
        Me.ShowInTaskbar = False
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
