<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StoreName
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StoreName))
        Me.ButtonSTNOK = New System.Windows.Forms.Button
        Me.STName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelValue = New System.Windows.Forms.Label
        Me.ButtonSTNCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ButtonSTNOK
        '
        Me.ButtonSTNOK.AccessibleDescription = Nothing
        Me.ButtonSTNOK.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSTNOK, "ButtonSTNOK")
        Me.ButtonSTNOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonSTNOK.Font = Nothing
        Me.ButtonSTNOK.Name = "ButtonSTNOK"
        '
        'STName
        '
        Me.STName.AccessibleDescription = Nothing
        Me.STName.AccessibleName = Nothing
        resources.ApplyResources(Me.STName, "STName")
        Me.STName.BackgroundImage = Nothing
        Me.STName.Font = Nothing
        Me.STName.Name = "STName"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'LabelValue
        '
        Me.LabelValue.AccessibleDescription = Nothing
        Me.LabelValue.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelValue, "LabelValue")
        Me.LabelValue.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelValue.Font = Nothing
        Me.LabelValue.ForeColor = System.Drawing.Color.Blue
        Me.LabelValue.Name = "LabelValue"
        '
        'ButtonSTNCancel
        '
        Me.ButtonSTNCancel.AccessibleDescription = Nothing
        Me.ButtonSTNCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSTNCancel, "ButtonSTNCancel")
        Me.ButtonSTNCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonSTNCancel.Font = Nothing
        Me.ButtonSTNCancel.Name = "ButtonSTNCancel"
        '
        'StoreName
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ButtonSTNCancel)
        Me.Controls.Add(Me.LabelValue)
        Me.Controls.Add(Me.STName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonSTNOK)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StoreName"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonSTNOK As System.Windows.Forms.Button
    Friend WithEvents STName As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelValue As System.Windows.Forms.Label
    Friend WithEvents ButtonSTNCancel As System.Windows.Forms.Button
End Class
