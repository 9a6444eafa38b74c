Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ButtonSCRCancel = New System.Windows.Forms.Button()
        Me.ButtonSettingsOK = New System.Windows.Forms.Button()
        Me.TabPageFonts = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelFont = New System.Windows.Forms.Label()
        Me.ButtonFont = New System.Windows.Forms.Button()
        Me.TabPageLang = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxLang = New System.Windows.Forms.ComboBox()
        Me.TabPageBCKG = New System.Windows.Forms.TabPage()
        Me.ButtonSample = New System.Windows.Forms.Button()
        Me.ButtonBCForw = New System.Windows.Forms.Button()
        Me.ButtonBCBack = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonWCForw = New System.Windows.Forms.Button()
        Me.ButtonWCBack = New System.Windows.Forms.Button()
        Me.TabPageConv = New System.Windows.Forms.TabPage()
        Me.ConversionValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControlSetting = New System.Windows.Forms.TabControl()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageFonts.SuspendLayout()
        Me.TabPageLang.SuspendLayout()
        Me.TabPageBCKG.SuspendLayout()
        Me.TabPageConv.SuspendLayout()
        Me.TabControlSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'ButtonSCRCancel
        '
        Me.ButtonSCRCancel.AccessibleDescription = Nothing
        Me.ButtonSCRCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSCRCancel, "ButtonSCRCancel")
        Me.ButtonSCRCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ErrorProvider1.SetError(Me.ButtonSCRCancel, resources.GetString("ButtonSCRCancel.Error"))
        Me.ButtonSCRCancel.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonSCRCancel, CType(resources.GetObject("ButtonSCRCancel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonSCRCancel, CType(resources.GetObject("ButtonSCRCancel.IconPadding"), Integer))
        Me.ButtonSCRCancel.Name = "ButtonSCRCancel"
        '
        'ButtonSettingsOK
        '
        Me.ButtonSettingsOK.AccessibleDescription = Nothing
        Me.ButtonSettingsOK.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSettingsOK, "ButtonSettingsOK")
        Me.ButtonSettingsOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ErrorProvider1.SetError(Me.ButtonSettingsOK, resources.GetString("ButtonSettingsOK.Error"))
        Me.ButtonSettingsOK.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonSettingsOK, CType(resources.GetObject("ButtonSettingsOK.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonSettingsOK, CType(resources.GetObject("ButtonSettingsOK.IconPadding"), Integer))
        Me.ButtonSettingsOK.Name = "ButtonSettingsOK"
        '
        'TabPageFonts
        '
        Me.TabPageFonts.AccessibleDescription = Nothing
        Me.TabPageFonts.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPageFonts, "TabPageFonts")
        Me.TabPageFonts.BackgroundImage = Nothing
        Me.TabPageFonts.Controls.Add(Me.Label7)
        Me.TabPageFonts.Controls.Add(Me.LabelFont)
        Me.TabPageFonts.Controls.Add(Me.ButtonFont)
        Me.TabPageFonts.Font = Nothing
        Me.TabPageFonts.Name = "TabPageFonts"
        Me.TabPageFonts.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.Label7.Font = Nothing
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErrorProvider1.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        '
        'LabelFont
        '
        Me.LabelFont.AccessibleDescription = Nothing
        Me.LabelFont.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelFont, "LabelFont")
        Me.LabelFont.BackColor = System.Drawing.SystemColors.Info
        Me.LabelFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ErrorProvider1.SetError(Me.LabelFont, resources.GetString("LabelFont.Error"))
        Me.LabelFont.Font = Nothing
        Me.LabelFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErrorProvider1.SetIconAlignment(Me.LabelFont, CType(resources.GetObject("LabelFont.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.LabelFont, CType(resources.GetObject("LabelFont.IconPadding"), Integer))
        Me.LabelFont.Name = "LabelFont"
        '
        'ButtonFont
        '
        Me.ButtonFont.AccessibleDescription = Nothing
        Me.ButtonFont.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonFont, "ButtonFont")
        Me.ButtonFont.BackgroundImage = Nothing
        Me.ErrorProvider1.SetError(Me.ButtonFont, resources.GetString("ButtonFont.Error"))
        Me.ButtonFont.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonFont, CType(resources.GetObject("ButtonFont.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonFont, CType(resources.GetObject("ButtonFont.IconPadding"), Integer))
        Me.ButtonFont.Name = "ButtonFont"
        '
        'TabPageLang
        '
        Me.TabPageLang.AccessibleDescription = Nothing
        Me.TabPageLang.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPageLang, "TabPageLang")
        Me.TabPageLang.BackgroundImage = Nothing
        Me.TabPageLang.Controls.Add(Me.Label4)
        Me.TabPageLang.Controls.Add(Me.Label5)
        Me.TabPageLang.Controls.Add(Me.ComboBoxLang)
        Me.TabPageLang.Font = Nothing
        Me.TabPageLang.Name = "TabPageLang"
        Me.TabPageLang.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.Label4.Font = Nothing
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.Label5.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        '
        'ComboBoxLang
        '
        Me.ComboBoxLang.AccessibleDescription = Nothing
        Me.ComboBoxLang.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBoxLang, "ComboBoxLang")
        Me.ComboBoxLang.BackgroundImage = Nothing
        Me.ErrorProvider1.SetError(Me.ComboBoxLang, resources.GetString("ComboBoxLang.Error"))
        Me.ComboBoxLang.Font = Nothing
        Me.ComboBoxLang.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.ComboBoxLang, CType(resources.GetObject("ComboBoxLang.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ComboBoxLang, CType(resources.GetObject("ComboBoxLang.IconPadding"), Integer))
        Me.ComboBoxLang.Items.AddRange(New Object() {resources.GetString("ComboBoxLang.Items"), resources.GetString("ComboBoxLang.Items1"), resources.GetString("ComboBoxLang.Items2")})
        Me.ComboBoxLang.Name = "ComboBoxLang"
        '
        'TabPageBCKG
        '
        Me.TabPageBCKG.AccessibleDescription = Nothing
        Me.TabPageBCKG.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPageBCKG, "TabPageBCKG")
        Me.TabPageBCKG.BackgroundImage = Nothing
        Me.TabPageBCKG.Controls.Add(Me.ButtonSample)
        Me.TabPageBCKG.Controls.Add(Me.ButtonBCForw)
        Me.TabPageBCKG.Controls.Add(Me.ButtonBCBack)
        Me.TabPageBCKG.Controls.Add(Me.Label2)
        Me.TabPageBCKG.Controls.Add(Me.Label3)
        Me.TabPageBCKG.Controls.Add(Me.ButtonWCForw)
        Me.TabPageBCKG.Controls.Add(Me.ButtonWCBack)
        Me.TabPageBCKG.Font = Nothing
        Me.TabPageBCKG.Name = "TabPageBCKG"
        Me.TabPageBCKG.UseVisualStyleBackColor = True
        '
        'ButtonSample
        '
        Me.ButtonSample.AccessibleDescription = Nothing
        Me.ButtonSample.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSample, "ButtonSample")
        Me.ErrorProvider1.SetError(Me.ButtonSample, resources.GetString("ButtonSample.Error"))
        Me.ButtonSample.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonSample, CType(resources.GetObject("ButtonSample.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonSample, CType(resources.GetObject("ButtonSample.IconPadding"), Integer))
        Me.ButtonSample.Name = "ButtonSample"
        '
        'ButtonBCForw
        '
        Me.ButtonBCForw.AccessibleDescription = Nothing
        Me.ButtonBCForw.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonBCForw, "ButtonBCForw")
        Me.ButtonBCForw.BackgroundImage = Nothing
        Me.ErrorProvider1.SetError(Me.ButtonBCForw, resources.GetString("ButtonBCForw.Error"))
        Me.ButtonBCForw.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonBCForw, CType(resources.GetObject("ButtonBCForw.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonBCForw, CType(resources.GetObject("ButtonBCForw.IconPadding"), Integer))
        Me.ButtonBCForw.Name = "ButtonBCForw"
        '
        'ButtonBCBack
        '
        Me.ButtonBCBack.AccessibleDescription = Nothing
        Me.ButtonBCBack.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonBCBack, "ButtonBCBack")
        Me.ButtonBCBack.BackgroundImage = Nothing
        Me.ErrorProvider1.SetError(Me.ButtonBCBack, resources.GetString("ButtonBCBack.Error"))
        Me.ButtonBCBack.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonBCBack, CType(resources.GetObject("ButtonBCBack.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonBCBack, CType(resources.GetObject("ButtonBCBack.IconPadding"), Integer))
        Me.ButtonBCBack.Name = "ButtonBCBack"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.Label2.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.Label3.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'ButtonWCForw
        '
        Me.ButtonWCForw.AccessibleDescription = Nothing
        Me.ButtonWCForw.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonWCForw, "ButtonWCForw")
        Me.ErrorProvider1.SetError(Me.ButtonWCForw, resources.GetString("ButtonWCForw.Error"))
        Me.ButtonWCForw.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonWCForw, CType(resources.GetObject("ButtonWCForw.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonWCForw, CType(resources.GetObject("ButtonWCForw.IconPadding"), Integer))
        Me.ButtonWCForw.Name = "ButtonWCForw"
        '
        'ButtonWCBack
        '
        Me.ButtonWCBack.AccessibleDescription = Nothing
        Me.ButtonWCBack.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonWCBack, "ButtonWCBack")
        Me.ButtonWCBack.BackgroundImage = Nothing
        Me.ErrorProvider1.SetError(Me.ButtonWCBack, resources.GetString("ButtonWCBack.Error"))
        Me.ButtonWCBack.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ButtonWCBack, CType(resources.GetObject("ButtonWCBack.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ButtonWCBack, CType(resources.GetObject("ButtonWCBack.IconPadding"), Integer))
        Me.ButtonWCBack.Name = "ButtonWCBack"
        '
        'TabPageConv
        '
        Me.TabPageConv.AccessibleDescription = Nothing
        Me.TabPageConv.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPageConv, "TabPageConv")
        Me.TabPageConv.BackgroundImage = Nothing
        Me.TabPageConv.Controls.Add(Me.ConversionValue)
        Me.TabPageConv.Controls.Add(Me.Label1)
        Me.TabPageConv.Font = Nothing
        Me.TabPageConv.Name = "TabPageConv"
        Me.TabPageConv.UseVisualStyleBackColor = True
        '
        'ConversionValue
        '
        Me.ConversionValue.AccessibleDescription = Nothing
        Me.ConversionValue.AccessibleName = Nothing
        resources.ApplyResources(Me.ConversionValue, "ConversionValue")
        Me.ConversionValue.BackgroundImage = Nothing
        Me.ConversionValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProvider1.SetError(Me.ConversionValue, resources.GetString("ConversionValue.Error"))
        Me.ConversionValue.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.ConversionValue, CType(resources.GetObject("ConversionValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ConversionValue, CType(resources.GetObject("ConversionValue.IconPadding"), Integer))
        Me.ConversionValue.Name = "ConversionValue"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.Label1.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'TabControlSetting
        '
        Me.TabControlSetting.AccessibleDescription = Nothing
        Me.TabControlSetting.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControlSetting, "TabControlSetting")
        Me.TabControlSetting.BackgroundImage = Nothing
        Me.TabControlSetting.Controls.Add(Me.TabPageConv)
        Me.TabControlSetting.Controls.Add(Me.TabPageBCKG)
        Me.TabControlSetting.Controls.Add(Me.TabPageLang)
        Me.TabControlSetting.Controls.Add(Me.TabPageFonts)
        Me.ErrorProvider1.SetError(Me.TabControlSetting, resources.GetString("TabControlSetting.Error"))
        Me.TabControlSetting.Font = Nothing
        Me.ErrorProvider1.SetIconAlignment(Me.TabControlSetting, CType(resources.GetObject("TabControlSetting.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.TabControlSetting, CType(resources.GetObject("TabControlSetting.IconPadding"), Integer))
        Me.TabControlSetting.Name = "TabControlSetting"
        Me.TabControlSetting.SelectedIndex = 0
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowVerticalFonts = False
        '
        'Settings
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ButtonSCRCancel)
        Me.Controls.Add(Me.ButtonSettingsOK)
        Me.Controls.Add(Me.TabControlSetting)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.Name = "Settings"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageFonts.ResumeLayout(False)
        Me.TabPageLang.ResumeLayout(False)
        Me.TabPageBCKG.ResumeLayout(False)
        Me.TabPageConv.ResumeLayout(False)
        Me.TabPageConv.PerformLayout()
        Me.TabControlSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonSCRCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonSettingsOK As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TabControlSetting As System.Windows.Forms.TabControl
    Friend WithEvents TabPageConv As System.Windows.Forms.TabPage
    Friend WithEvents ConversionValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPageBCKG As System.Windows.Forms.TabPage
    Friend WithEvents ButtonSample As System.Windows.Forms.Button
    Friend WithEvents ButtonBCForw As System.Windows.Forms.Button
    Friend WithEvents ButtonBCBack As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonWCForw As System.Windows.Forms.Button
    Friend WithEvents ButtonWCBack As System.Windows.Forms.Button
    Friend WithEvents TabPageLang As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxLang As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageFonts As System.Windows.Forms.TabPage
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonFont As System.Windows.Forms.Button
    Friend WithEvents LabelFont As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
