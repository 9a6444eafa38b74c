Partial Public Class Calculator
    Inherits System.Windows.Forms.Form


    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Forms
    'Elle peut être modifiée à l'aide du Concepteur Windows Forms.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Calculator))
        Me.CalcSub = New System.Windows.Forms.Button
        Me.CalcDiv = New System.Windows.Forms.Button
        Me.CalcPlus = New System.Windows.Forms.Button
        Me.CalcRes = New System.Windows.Forms.Button
        Me.CalcCan = New System.Windows.Forms.Button
        Me.Calc7 = New System.Windows.Forms.Button
        Me.Calc6 = New System.Windows.Forms.Button
        Me.CalcBS = New System.Windows.Forms.Button
        Me.Calc4 = New System.Windows.Forms.Button
        Me.Calc3 = New System.Windows.Forms.Button
        Me.Calc2 = New System.Windows.Forms.Button
        Me.CalcSign = New System.Windows.Forms.Button
        Me.Calc0 = New System.Windows.Forms.Button
        Me.Calc9 = New System.Windows.Forms.Button
        Me.Calc8 = New System.Windows.Forms.Button
        Me.CalcCE = New System.Windows.Forms.Button
        Me.Calc5 = New System.Windows.Forms.Button
        Me.CalcDec = New System.Windows.Forms.Button
        Me.Calc1 = New System.Windows.Forms.Button
        Me.CalcMul = New System.Windows.Forms.Button
        Me.CalcField = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CalcRCL = New System.Windows.Forms.Button
        Me.CalcSTO = New System.Windows.Forms.Button
        Me.CalcSqrt = New System.Windows.Forms.Button
        Me.CalcPercent = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabOP = New System.Windows.Forms.TabPage
        Me.PictureBoxBTNBlack = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNWhite = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNSalmon = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNViolet = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNPink = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNLightGreen = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNDeepGreen = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNDeepBlue = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNGray1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNWater = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNRed = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNOY = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNOrange = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNGreen = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNCopper = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNBW = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNBlue = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNGray = New System.Windows.Forms.PictureBox
        Me.PictureBoxBTNYellow = New System.Windows.Forms.PictureBox
        Me.PictureBoxBlack = New System.Windows.Forms.PictureBox
        Me.PictureBoxWhite = New System.Windows.Forms.PictureBox
        Me.PictureBoxSalmon = New System.Windows.Forms.PictureBox
        Me.PictureBoxViolet = New System.Windows.Forms.PictureBox
        Me.PictureBoxPink = New System.Windows.Forms.PictureBox
        Me.PictureBoxLightGreen = New System.Windows.Forms.PictureBox
        Me.PictureBoxDeepGreen = New System.Windows.Forms.PictureBox
        Me.PictureBoxDeepBlue = New System.Windows.Forms.PictureBox
        Me.PictureBoxGray1 = New System.Windows.Forms.PictureBox
        Me.TextBoxOPList = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TabStored = New System.Windows.Forms.TabPage
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.CalcA = New System.Windows.Forms.Button
        Me.CalcB = New System.Windows.Forms.Button
        Me.CalcC = New System.Windows.Forms.Button
        Me.CalcD = New System.Windows.Forms.Button
        Me.CalcE = New System.Windows.Forms.Button
        Me.CalcF = New System.Windows.Forms.Button
        Me.CalcAND = New System.Windows.Forms.Button
        Me.CalcOR = New System.Windows.Forms.Button
        Me.CalcXOR = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonDec = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonHex = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonBin = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonOct = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonConv = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonCalcCOL = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonSetting = New System.Windows.Forms.ToolStripButton
        Me.PictureBoxBlue = New System.Windows.Forms.PictureBox
        Me.PictureBoxBW = New System.Windows.Forms.PictureBox
        Me.PictureBoxCopper = New System.Windows.Forms.PictureBox
        Me.PictureBoxGreen = New System.Windows.Forms.PictureBox
        Me.PictureBoxGray = New System.Windows.Forms.PictureBox
        Me.PictureBoxOrange = New System.Windows.Forms.PictureBox
        Me.PictureBoxOY = New System.Windows.Forms.PictureBox
        Me.PictureBoxRed = New System.Windows.Forms.PictureBox
        Me.CalcMenu = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLoadAll = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSaveAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuClearOL = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuPrintAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuViewDec = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuViewHex = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuViewBin = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuViewOct = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuConv = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSTO = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRCL = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuLoadSO = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSaveSO = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuCLRSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCLRStoredOP = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuSTOAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSTOSub = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSTOMul = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSTODiv = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHlp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelpTopics = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxYellow = New System.Windows.Forms.PictureBox
        Me.CalcLeftPar = New System.Windows.Forms.Button
        Me.CalcRightPar = New System.Windows.Forms.Button
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.PictureBoxWater = New System.Windows.Forms.PictureBox
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabOP.SuspendLayout()
        CType(Me.PictureBoxBTNBlack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNWhite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNSalmon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNViolet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNPink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNLightGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNDeepGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNDeepBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNGray1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNWater, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNOY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNOrange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNCopper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNBW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNGray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBTNYellow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBlack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxWhite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSalmon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxViolet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLightGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDeepGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDeepBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGray1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStored.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBoxBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCopper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOrange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CalcMenu.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxYellow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        CType(Me.PictureBoxWater, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CalcSub
        '
        resources.ApplyResources(Me.CalcSub, "CalcSub")
        Me.CalcSub.ForeColor = System.Drawing.Color.Blue
        Me.CalcSub.Name = "CalcSub"
        Me.HelpProvider1.SetShowHelp(Me.CalcSub, CType(resources.GetObject("CalcSub.ShowHelp"), Boolean))
        '
        'CalcDiv
        '
        resources.ApplyResources(Me.CalcDiv, "CalcDiv")
        Me.CalcDiv.ForeColor = System.Drawing.Color.Blue
        Me.CalcDiv.Name = "CalcDiv"
        Me.HelpProvider1.SetShowHelp(Me.CalcDiv, CType(resources.GetObject("CalcDiv.ShowHelp"), Boolean))
        '
        'CalcPlus
        '
        resources.ApplyResources(Me.CalcPlus, "CalcPlus")
        Me.CalcPlus.ForeColor = System.Drawing.Color.Blue
        Me.CalcPlus.Name = "CalcPlus"
        Me.HelpProvider1.SetShowHelp(Me.CalcPlus, CType(resources.GetObject("CalcPlus.ShowHelp"), Boolean))
        '
        'CalcRes
        '
        resources.ApplyResources(Me.CalcRes, "CalcRes")
        Me.CalcRes.ForeColor = System.Drawing.Color.DarkGreen
        Me.CalcRes.Name = "CalcRes"
        Me.HelpProvider1.SetShowHelp(Me.CalcRes, CType(resources.GetObject("CalcRes.ShowHelp"), Boolean))
        '
        'CalcCan
        '
        resources.ApplyResources(Me.CalcCan, "CalcCan")
        Me.CalcCan.ForeColor = System.Drawing.Color.Red
        Me.CalcCan.Name = "CalcCan"
        Me.HelpProvider1.SetShowHelp(Me.CalcCan, CType(resources.GetObject("CalcCan.ShowHelp"), Boolean))
        '
        'Calc7
        '
        resources.ApplyResources(Me.Calc7, "Calc7")
        Me.Calc7.Name = "Calc7"
        Me.HelpProvider1.SetShowHelp(Me.Calc7, CType(resources.GetObject("Calc7.ShowHelp"), Boolean))
        '
        'Calc6
        '
        resources.ApplyResources(Me.Calc6, "Calc6")
        Me.Calc6.Name = "Calc6"
        Me.HelpProvider1.SetShowHelp(Me.Calc6, CType(resources.GetObject("Calc6.ShowHelp"), Boolean))
        '
        'CalcBS
        '
        resources.ApplyResources(Me.CalcBS, "CalcBS")
        Me.CalcBS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CalcBS.Name = "CalcBS"
        Me.HelpProvider1.SetShowHelp(Me.CalcBS, CType(resources.GetObject("CalcBS.ShowHelp"), Boolean))
        '
        'Calc4
        '
        resources.ApplyResources(Me.Calc4, "Calc4")
        Me.Calc4.Name = "Calc4"
        Me.HelpProvider1.SetShowHelp(Me.Calc4, CType(resources.GetObject("Calc4.ShowHelp"), Boolean))
        '
        'Calc3
        '
        resources.ApplyResources(Me.Calc3, "Calc3")
        Me.Calc3.Name = "Calc3"
        Me.HelpProvider1.SetShowHelp(Me.Calc3, CType(resources.GetObject("Calc3.ShowHelp"), Boolean))
        '
        'Calc2
        '
        resources.ApplyResources(Me.Calc2, "Calc2")
        Me.Calc2.Name = "Calc2"
        Me.HelpProvider1.SetShowHelp(Me.Calc2, CType(resources.GetObject("Calc2.ShowHelp"), Boolean))
        '
        'CalcSign
        '
        resources.ApplyResources(Me.CalcSign, "CalcSign")
        Me.CalcSign.Name = "CalcSign"
        Me.HelpProvider1.SetShowHelp(Me.CalcSign, CType(resources.GetObject("CalcSign.ShowHelp"), Boolean))
        '
        'Calc0
        '
        resources.ApplyResources(Me.Calc0, "Calc0")
        Me.Calc0.Name = "Calc0"
        Me.HelpProvider1.SetShowHelp(Me.Calc0, CType(resources.GetObject("Calc0.ShowHelp"), Boolean))
        '
        'Calc9
        '
        resources.ApplyResources(Me.Calc9, "Calc9")
        Me.Calc9.Name = "Calc9"
        Me.HelpProvider1.SetShowHelp(Me.Calc9, CType(resources.GetObject("Calc9.ShowHelp"), Boolean))
        '
        'Calc8
        '
        resources.ApplyResources(Me.Calc8, "Calc8")
        Me.Calc8.Name = "Calc8"
        Me.HelpProvider1.SetShowHelp(Me.Calc8, CType(resources.GetObject("Calc8.ShowHelp"), Boolean))
        '
        'CalcCE
        '
        resources.ApplyResources(Me.CalcCE, "CalcCE")
        Me.CalcCE.ForeColor = System.Drawing.Color.Red
        Me.CalcCE.Name = "CalcCE"
        Me.HelpProvider1.SetShowHelp(Me.CalcCE, CType(resources.GetObject("CalcCE.ShowHelp"), Boolean))
        '
        'Calc5
        '
        resources.ApplyResources(Me.Calc5, "Calc5")
        Me.Calc5.Name = "Calc5"
        Me.HelpProvider1.SetShowHelp(Me.Calc5, CType(resources.GetObject("Calc5.ShowHelp"), Boolean))
        '
        'CalcDec
        '
        resources.ApplyResources(Me.CalcDec, "CalcDec")
        Me.CalcDec.Name = "CalcDec"
        Me.HelpProvider1.SetShowHelp(Me.CalcDec, CType(resources.GetObject("CalcDec.ShowHelp"), Boolean))
        '
        'Calc1
        '
        resources.ApplyResources(Me.Calc1, "Calc1")
        Me.Calc1.Name = "Calc1"
        Me.HelpProvider1.SetShowHelp(Me.Calc1, CType(resources.GetObject("Calc1.ShowHelp"), Boolean))
        '
        'CalcMul
        '
        resources.ApplyResources(Me.CalcMul, "CalcMul")
        Me.CalcMul.ForeColor = System.Drawing.Color.Blue
        Me.CalcMul.Name = "CalcMul"
        Me.HelpProvider1.SetShowHelp(Me.CalcMul, CType(resources.GetObject("CalcMul.ShowHelp"), Boolean))
        '
        'CalcField
        '
        Me.CalcField.AccessibleRole = System.Windows.Forms.AccessibleRole.StaticText
        Me.CalcField.BackColor = System.Drawing.SystemColors.Window
        Me.CalcField.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalcField.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CalcField, "CalcField")
        Me.CalcField.Name = "CalcField"
        Me.CalcField.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.CalcField, CType(resources.GetObject("CalcField.ShowHelp"), Boolean))
        '
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.BackColor = System.Drawing.SystemColors.Info
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Name = "ListView1"
        Me.HelpProvider1.SetShowHelp(Me.ListView1, CType(resources.GetObject("ListView1.ShowHelp"), Boolean))
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'CalcRCL
        '
        resources.ApplyResources(Me.CalcRCL, "CalcRCL")
        Me.CalcRCL.ForeColor = System.Drawing.Color.DarkOrange
        Me.CalcRCL.Name = "CalcRCL"
        Me.HelpProvider1.SetShowHelp(Me.CalcRCL, CType(resources.GetObject("CalcRCL.ShowHelp"), Boolean))
        '
        'CalcSTO
        '
        resources.ApplyResources(Me.CalcSTO, "CalcSTO")
        Me.CalcSTO.ForeColor = System.Drawing.Color.DarkOrange
        Me.CalcSTO.Name = "CalcSTO"
        Me.HelpProvider1.SetShowHelp(Me.CalcSTO, CType(resources.GetObject("CalcSTO.ShowHelp"), Boolean))
        '
        'CalcSqrt
        '
        resources.ApplyResources(Me.CalcSqrt, "CalcSqrt")
        Me.CalcSqrt.ForeColor = System.Drawing.Color.Blue
        Me.CalcSqrt.Name = "CalcSqrt"
        Me.HelpProvider1.SetShowHelp(Me.CalcSqrt, CType(resources.GetObject("CalcSqrt.ShowHelp"), Boolean))
        '
        'CalcPercent
        '
        resources.ApplyResources(Me.CalcPercent, "CalcPercent")
        Me.CalcPercent.ForeColor = System.Drawing.Color.Blue
        Me.CalcPercent.Name = "CalcPercent"
        Me.HelpProvider1.SetShowHelp(Me.CalcPercent, CType(resources.GetObject("CalcPercent.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabOP)
        Me.TabControl1.Controls.Add(Me.TabStored)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabOP
        '
        Me.TabOP.BackColor = System.Drawing.SystemColors.Control
        Me.TabOP.Controls.Add(Me.PictureBoxBTNBlack)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNWhite)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNSalmon)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNViolet)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNPink)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNLightGreen)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNDeepGreen)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNDeepBlue)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNGray1)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNWater)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNRed)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNOY)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNOrange)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNGreen)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNCopper)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNBW)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNBlue)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNGray)
        Me.TabOP.Controls.Add(Me.PictureBoxBTNYellow)
        Me.TabOP.Controls.Add(Me.PictureBoxBlack)
        Me.TabOP.Controls.Add(Me.PictureBoxWhite)
        Me.TabOP.Controls.Add(Me.PictureBoxSalmon)
        Me.TabOP.Controls.Add(Me.PictureBoxViolet)
        Me.TabOP.Controls.Add(Me.PictureBoxPink)
        Me.TabOP.Controls.Add(Me.PictureBoxLightGreen)
        Me.TabOP.Controls.Add(Me.PictureBoxDeepGreen)
        Me.TabOP.Controls.Add(Me.PictureBoxDeepBlue)
        Me.TabOP.Controls.Add(Me.PictureBoxGray1)
        Me.TabOP.Controls.Add(Me.TextBoxOPList)
        Me.TabOP.Controls.Add(Me.TextBox1)
        resources.ApplyResources(Me.TabOP, "TabOP")
        Me.TabOP.ForeColor = System.Drawing.SystemColors.Control
        Me.TabOP.Name = "TabOP"
        Me.HelpProvider1.SetShowHelp(Me.TabOP, CType(resources.GetObject("TabOP.ShowHelp"), Boolean))
        Me.TabOP.UseVisualStyleBackColor = True
        '
        'PictureBoxBTNBlack
        '
        Me.PictureBoxBTNBlack.BackgroundImage = My.Resources.Resources.ButtonBkgBlack
        resources.ApplyResources(Me.PictureBoxBTNBlack, "PictureBoxBTNBlack")
        Me.PictureBoxBTNBlack.Name = "PictureBoxBTNBlack"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNBlack, CType(resources.GetObject("PictureBoxBTNBlack.ShowHelp"), Boolean))
        Me.PictureBoxBTNBlack.TabStop = False
        '
        'PictureBoxBTNWhite
        '
        Me.PictureBoxBTNWhite.BackgroundImage = My.Resources.Resources.ButtonBkgWhite
        resources.ApplyResources(Me.PictureBoxBTNWhite, "PictureBoxBTNWhite")
        Me.PictureBoxBTNWhite.Name = "PictureBoxBTNWhite"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNWhite, CType(resources.GetObject("PictureBoxBTNWhite.ShowHelp"), Boolean))
        Me.PictureBoxBTNWhite.TabStop = False
        '
        'PictureBoxBTNSalmon
        '
        Me.PictureBoxBTNSalmon.BackgroundImage = My.Resources.Resources.ButtonBkgSalmon
        resources.ApplyResources(Me.PictureBoxBTNSalmon, "PictureBoxBTNSalmon")
        Me.PictureBoxBTNSalmon.Name = "PictureBoxBTNSalmon"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNSalmon, CType(resources.GetObject("PictureBoxBTNSalmon.ShowHelp"), Boolean))
        Me.PictureBoxBTNSalmon.TabStop = False
        '
        'PictureBoxBTNViolet
        '
        Me.PictureBoxBTNViolet.BackgroundImage = My.Resources.Resources.ButtonBkgViolet
        resources.ApplyResources(Me.PictureBoxBTNViolet, "PictureBoxBTNViolet")
        Me.PictureBoxBTNViolet.Name = "PictureBoxBTNViolet"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNViolet, CType(resources.GetObject("PictureBoxBTNViolet.ShowHelp"), Boolean))
        Me.PictureBoxBTNViolet.TabStop = False
        '
        'PictureBoxBTNPink
        '
        Me.PictureBoxBTNPink.BackgroundImage = My.Resources.Resources.ButtonBkgPink
        resources.ApplyResources(Me.PictureBoxBTNPink, "PictureBoxBTNPink")
        Me.PictureBoxBTNPink.Name = "PictureBoxBTNPink"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNPink, CType(resources.GetObject("PictureBoxBTNPink.ShowHelp"), Boolean))
        Me.PictureBoxBTNPink.TabStop = False
        '
        'PictureBoxBTNLightGreen
        '
        Me.PictureBoxBTNLightGreen.BackgroundImage = My.Resources.Resources.ButtonBkgLightGreen
        resources.ApplyResources(Me.PictureBoxBTNLightGreen, "PictureBoxBTNLightGreen")
        Me.PictureBoxBTNLightGreen.Name = "PictureBoxBTNLightGreen"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNLightGreen, CType(resources.GetObject("PictureBoxBTNLightGreen.ShowHelp"), Boolean))
        Me.PictureBoxBTNLightGreen.TabStop = False
        '
        'PictureBoxBTNDeepGreen
        '
        Me.PictureBoxBTNDeepGreen.BackgroundImage = My.Resources.Resources.ButtonBkgDeepGreen
        resources.ApplyResources(Me.PictureBoxBTNDeepGreen, "PictureBoxBTNDeepGreen")
        Me.PictureBoxBTNDeepGreen.Name = "PictureBoxBTNDeepGreen"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNDeepGreen, CType(resources.GetObject("PictureBoxBTNDeepGreen.ShowHelp"), Boolean))
        Me.PictureBoxBTNDeepGreen.TabStop = False
        '
        'PictureBoxBTNDeepBlue
        '
        Me.PictureBoxBTNDeepBlue.BackgroundImage = My.Resources.Resources.ButtonBkgDeepBlue
        resources.ApplyResources(Me.PictureBoxBTNDeepBlue, "PictureBoxBTNDeepBlue")
        Me.PictureBoxBTNDeepBlue.Name = "PictureBoxBTNDeepBlue"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNDeepBlue, CType(resources.GetObject("PictureBoxBTNDeepBlue.ShowHelp"), Boolean))
        Me.PictureBoxBTNDeepBlue.TabStop = False
        '
        'PictureBoxBTNGray1
        '
        Me.PictureBoxBTNGray1.BackgroundImage = My.Resources.Resources.ButtonBkgGray
        resources.ApplyResources(Me.PictureBoxBTNGray1, "PictureBoxBTNGray1")
        Me.PictureBoxBTNGray1.Name = "PictureBoxBTNGray1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNGray1, CType(resources.GetObject("PictureBoxBTNGray1.ShowHelp"), Boolean))
        Me.PictureBoxBTNGray1.TabStop = False
        '
        'PictureBoxBTNWater
        '
        Me.PictureBoxBTNWater.BackgroundImage = My.Resources.Resources.ButtonBkgWater
        resources.ApplyResources(Me.PictureBoxBTNWater, "PictureBoxBTNWater")
        Me.PictureBoxBTNWater.Name = "PictureBoxBTNWater"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNWater, CType(resources.GetObject("PictureBoxBTNWater.ShowHelp"), Boolean))
        Me.PictureBoxBTNWater.TabStop = False
        '
        'PictureBoxBTNRed
        '
        Me.PictureBoxBTNRed.BackgroundImage = My.Resources.Resources.ButtonBkgRed
        resources.ApplyResources(Me.PictureBoxBTNRed, "PictureBoxBTNRed")
        Me.PictureBoxBTNRed.Name = "PictureBoxBTNRed"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNRed, CType(resources.GetObject("PictureBoxBTNRed.ShowHelp"), Boolean))
        Me.PictureBoxBTNRed.TabStop = False
        '
        'PictureBoxBTNOY
        '
        Me.PictureBoxBTNOY.BackgroundImage = My.Resources.Resources.ButtonBkgOY
        resources.ApplyResources(Me.PictureBoxBTNOY, "PictureBoxBTNOY")
        Me.PictureBoxBTNOY.Name = "PictureBoxBTNOY"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNOY, CType(resources.GetObject("PictureBoxBTNOY.ShowHelp"), Boolean))
        Me.PictureBoxBTNOY.TabStop = False
        '
        'PictureBoxBTNOrange
        '
        Me.PictureBoxBTNOrange.BackgroundImage = My.Resources.Resources.ButtonBkgOrange
        resources.ApplyResources(Me.PictureBoxBTNOrange, "PictureBoxBTNOrange")
        Me.PictureBoxBTNOrange.Name = "PictureBoxBTNOrange"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNOrange, CType(resources.GetObject("PictureBoxBTNOrange.ShowHelp"), Boolean))
        Me.PictureBoxBTNOrange.TabStop = False
        '
        'PictureBoxBTNGreen
        '
        Me.PictureBoxBTNGreen.BackgroundImage = My.Resources.Resources.ButtonBkgGreen
        resources.ApplyResources(Me.PictureBoxBTNGreen, "PictureBoxBTNGreen")
        Me.PictureBoxBTNGreen.Name = "PictureBoxBTNGreen"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNGreen, CType(resources.GetObject("PictureBoxBTNGreen.ShowHelp"), Boolean))
        Me.PictureBoxBTNGreen.TabStop = False
        '
        'PictureBoxBTNCopper
        '
        Me.PictureBoxBTNCopper.BackgroundImage = My.Resources.Resources.ButtonBkgCooper
        resources.ApplyResources(Me.PictureBoxBTNCopper, "PictureBoxBTNCopper")
        Me.PictureBoxBTNCopper.Name = "PictureBoxBTNCopper"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNCopper, CType(resources.GetObject("PictureBoxBTNCopper.ShowHelp"), Boolean))
        Me.PictureBoxBTNCopper.TabStop = False
        '
        'PictureBoxBTNBW
        '
        Me.PictureBoxBTNBW.BackgroundImage = My.Resources.Resources.ButtonBkgBW
        resources.ApplyResources(Me.PictureBoxBTNBW, "PictureBoxBTNBW")
        Me.PictureBoxBTNBW.Name = "PictureBoxBTNBW"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNBW, CType(resources.GetObject("PictureBoxBTNBW.ShowHelp"), Boolean))
        Me.PictureBoxBTNBW.TabStop = False
        '
        'PictureBoxBTNBlue
        '
        Me.PictureBoxBTNBlue.BackgroundImage = My.Resources.Resources.ButtonBkgBlue
        resources.ApplyResources(Me.PictureBoxBTNBlue, "PictureBoxBTNBlue")
        Me.PictureBoxBTNBlue.Name = "PictureBoxBTNBlue"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNBlue, CType(resources.GetObject("PictureBoxBTNBlue.ShowHelp"), Boolean))
        Me.PictureBoxBTNBlue.TabStop = False
        '
        'PictureBoxBTNGray
        '
        Me.PictureBoxBTNGray.BackgroundImage = My.Resources.Resources.ButtonBkg
        resources.ApplyResources(Me.PictureBoxBTNGray, "PictureBoxBTNGray")
        Me.PictureBoxBTNGray.Name = "PictureBoxBTNGray"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNGray, CType(resources.GetObject("PictureBoxBTNGray.ShowHelp"), Boolean))
        Me.PictureBoxBTNGray.TabStop = False
        '
        'PictureBoxBTNYellow
        '
        Me.PictureBoxBTNYellow.BackgroundImage = My.Resources.Resources.ButtonBkgYellow
        resources.ApplyResources(Me.PictureBoxBTNYellow, "PictureBoxBTNYellow")
        Me.PictureBoxBTNYellow.Name = "PictureBoxBTNYellow"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBTNYellow, CType(resources.GetObject("PictureBoxBTNYellow.ShowHelp"), Boolean))
        Me.PictureBoxBTNYellow.TabStop = False
        '
        'PictureBoxBlack
        '
        resources.ApplyResources(Me.PictureBoxBlack, "PictureBoxBlack")
        Me.PictureBoxBlack.Image = My.Resources.Resources.ButtonBkgBlack
        Me.PictureBoxBlack.Name = "PictureBoxBlack"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBlack, CType(resources.GetObject("PictureBoxBlack.ShowHelp"), Boolean))
        Me.PictureBoxBlack.TabStop = False
        '
        'PictureBoxWhite
        '
        resources.ApplyResources(Me.PictureBoxWhite, "PictureBoxWhite")
        Me.PictureBoxWhite.Name = "PictureBoxWhite"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxWhite, CType(resources.GetObject("PictureBoxWhite.ShowHelp"), Boolean))
        Me.PictureBoxWhite.TabStop = False
        '
        'PictureBoxSalmon
        '
        resources.ApplyResources(Me.PictureBoxSalmon, "PictureBoxSalmon")
        Me.PictureBoxSalmon.Name = "PictureBoxSalmon"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxSalmon, CType(resources.GetObject("PictureBoxSalmon.ShowHelp"), Boolean))
        Me.PictureBoxSalmon.TabStop = False
        '
        'PictureBoxViolet
        '
        resources.ApplyResources(Me.PictureBoxViolet, "PictureBoxViolet")
        Me.PictureBoxViolet.Name = "PictureBoxViolet"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxViolet, CType(resources.GetObject("PictureBoxViolet.ShowHelp"), Boolean))
        Me.PictureBoxViolet.TabStop = False
        '
        'PictureBoxPink
        '
        resources.ApplyResources(Me.PictureBoxPink, "PictureBoxPink")
        Me.PictureBoxPink.Name = "PictureBoxPink"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxPink, CType(resources.GetObject("PictureBoxPink.ShowHelp"), Boolean))
        Me.PictureBoxPink.TabStop = False
        '
        'PictureBoxLightGreen
        '
        resources.ApplyResources(Me.PictureBoxLightGreen, "PictureBoxLightGreen")
        Me.PictureBoxLightGreen.Name = "PictureBoxLightGreen"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxLightGreen, CType(resources.GetObject("PictureBoxLightGreen.ShowHelp"), Boolean))
        Me.PictureBoxLightGreen.TabStop = False
        '
        'PictureBoxDeepGreen
        '
        resources.ApplyResources(Me.PictureBoxDeepGreen, "PictureBoxDeepGreen")
        Me.PictureBoxDeepGreen.Name = "PictureBoxDeepGreen"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxDeepGreen, CType(resources.GetObject("PictureBoxDeepGreen.ShowHelp"), Boolean))
        Me.PictureBoxDeepGreen.TabStop = False
        '
        'PictureBoxDeepBlue
        '
        resources.ApplyResources(Me.PictureBoxDeepBlue, "PictureBoxDeepBlue")
        Me.PictureBoxDeepBlue.Name = "PictureBoxDeepBlue"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxDeepBlue, CType(resources.GetObject("PictureBoxDeepBlue.ShowHelp"), Boolean))
        Me.PictureBoxDeepBlue.TabStop = False
        '
        'PictureBoxGray1
        '
        resources.ApplyResources(Me.PictureBoxGray1, "PictureBoxGray1")
        Me.PictureBoxGray1.Name = "PictureBoxGray1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxGray1, CType(resources.GetObject("PictureBoxGray1.ShowHelp"), Boolean))
        Me.PictureBoxGray1.TabStop = False
        '
        'TextBoxOPList
        '
        Me.TextBoxOPList.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxOPList.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBoxOPList, "TextBoxOPList")
        Me.TextBoxOPList.Name = "TextBoxOPList"
        Me.TextBoxOPList.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.TextBoxOPList, CType(resources.GetObject("TextBoxOPList.ShowHelp"), Boolean))
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.TextBox1, CType(resources.GetObject("TextBox1.ShowHelp"), Boolean))
        '
        'TabStored
        '
        Me.TabStored.Controls.Add(Me.ListView1)
        resources.ApplyResources(Me.TabStored, "TabStored")
        Me.TabStored.Name = "TabStored"
        Me.HelpProvider1.SetShowHelp(Me.TabStored, CType(resources.GetObject("TabStored.ShowHelp"), Boolean))
        Me.TabStored.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.HelpProvider1.SetShowHelp(Me.PrintPreviewDialog1, CType(resources.GetObject("PrintPreviewDialog1.ShowHelp"), Boolean))
        '
        'CalcA
        '
        resources.ApplyResources(Me.CalcA, "CalcA")
        Me.CalcA.Name = "CalcA"
        Me.HelpProvider1.SetShowHelp(Me.CalcA, CType(resources.GetObject("CalcA.ShowHelp"), Boolean))
        '
        'CalcB
        '
        resources.ApplyResources(Me.CalcB, "CalcB")
        Me.CalcB.Name = "CalcB"
        Me.HelpProvider1.SetShowHelp(Me.CalcB, CType(resources.GetObject("CalcB.ShowHelp"), Boolean))
        '
        'CalcC
        '
        resources.ApplyResources(Me.CalcC, "CalcC")
        Me.CalcC.Name = "CalcC"
        Me.HelpProvider1.SetShowHelp(Me.CalcC, CType(resources.GetObject("CalcC.ShowHelp"), Boolean))
        '
        'CalcD
        '
        resources.ApplyResources(Me.CalcD, "CalcD")
        Me.CalcD.Name = "CalcD"
        Me.HelpProvider1.SetShowHelp(Me.CalcD, CType(resources.GetObject("CalcD.ShowHelp"), Boolean))
        '
        'CalcE
        '
        resources.ApplyResources(Me.CalcE, "CalcE")
        Me.CalcE.Name = "CalcE"
        Me.HelpProvider1.SetShowHelp(Me.CalcE, CType(resources.GetObject("CalcE.ShowHelp"), Boolean))
        '
        'CalcF
        '
        resources.ApplyResources(Me.CalcF, "CalcF")
        Me.CalcF.Name = "CalcF"
        Me.HelpProvider1.SetShowHelp(Me.CalcF, CType(resources.GetObject("CalcF.ShowHelp"), Boolean))
        '
        'CalcAND
        '
        resources.ApplyResources(Me.CalcAND, "CalcAND")
        Me.CalcAND.ForeColor = System.Drawing.Color.Blue
        Me.CalcAND.Name = "CalcAND"
        Me.HelpProvider1.SetShowHelp(Me.CalcAND, CType(resources.GetObject("CalcAND.ShowHelp"), Boolean))
        '
        'CalcOR
        '
        resources.ApplyResources(Me.CalcOR, "CalcOR")
        Me.CalcOR.ForeColor = System.Drawing.Color.Blue
        Me.CalcOR.Name = "CalcOR"
        Me.HelpProvider1.SetShowHelp(Me.CalcOR, CType(resources.GetObject("CalcOR.ShowHelp"), Boolean))
        '
        'CalcXOR
        '
        resources.ApplyResources(Me.CalcXOR, "CalcXOR")
        Me.CalcXOR.ForeColor = System.Drawing.Color.Blue
        Me.CalcXOR.Name = "CalcXOR"
        Me.HelpProvider1.SetShowHelp(Me.CalcXOR, CType(resources.GetObject("CalcXOR.ShowHelp"), Boolean))
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonOpen, Me.ToolStripButtonSave, Me.ToolStripButtonPrint, Me.ToolStripSeparator9, Me.ToolStripButtonDec, Me.ToolStripButtonHex, Me.ToolStripButtonBin, Me.ToolStripButtonOct, Me.ToolStripSeparator10, Me.ToolStripButtonConv, Me.ToolStripSeparator11, Me.ToolStripButtonCalcCOL, Me.ToolStripSeparator13, Me.ToolStripButtonSetting})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.ShowHelp"), Boolean))
        '
        'ToolStripButtonOpen
        '
        Me.ToolStripButtonOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonOpen, "ToolStripButtonOpen")
        Me.ToolStripButtonOpen.Name = "ToolStripButtonOpen"
        '
        'ToolStripButtonSave
        '
        Me.ToolStripButtonSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonSave, "ToolStripButtonSave")
        Me.ToolStripButtonSave.Name = "ToolStripButtonSave"
        '
        'ToolStripButtonPrint
        '
        Me.ToolStripButtonPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonPrint, "ToolStripButtonPrint")
        Me.ToolStripButtonPrint.Name = "ToolStripButtonPrint"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ToolStripButtonDec
        '
        Me.ToolStripButtonDec.CheckOnClick = True
        Me.ToolStripButtonDec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonDec, "ToolStripButtonDec")
        Me.ToolStripButtonDec.Name = "ToolStripButtonDec"
        '
        'ToolStripButtonHex
        '
        Me.ToolStripButtonHex.CheckOnClick = True
        Me.ToolStripButtonHex.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonHex, "ToolStripButtonHex")
        Me.ToolStripButtonHex.Name = "ToolStripButtonHex"
        '
        'ToolStripButtonBin
        '
        Me.ToolStripButtonBin.CheckOnClick = True
        Me.ToolStripButtonBin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonBin, "ToolStripButtonBin")
        Me.ToolStripButtonBin.Name = "ToolStripButtonBin"
        '
        'ToolStripButtonOct
        '
        Me.ToolStripButtonOct.CheckOnClick = True
        Me.ToolStripButtonOct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonOct, "ToolStripButtonOct")
        Me.ToolStripButtonOct.Name = "ToolStripButtonOct"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'ToolStripButtonConv
        '
        Me.ToolStripButtonConv.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonConv, "ToolStripButtonConv")
        Me.ToolStripButtonConv.Name = "ToolStripButtonConv"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'ToolStripButtonCalcCOL
        '
        Me.ToolStripButtonCalcCOL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonCalcCOL, "ToolStripButtonCalcCOL")
        Me.ToolStripButtonCalcCOL.Name = "ToolStripButtonCalcCOL"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'ToolStripButtonSetting
        '
        Me.ToolStripButtonSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonSetting, "ToolStripButtonSetting")
        Me.ToolStripButtonSetting.Name = "ToolStripButtonSetting"
        '
        'PictureBoxBlue
        '
        resources.ApplyResources(Me.PictureBoxBlue, "PictureBoxBlue")
        Me.PictureBoxBlue.Name = "PictureBoxBlue"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBlue, CType(resources.GetObject("PictureBoxBlue.ShowHelp"), Boolean))
        Me.PictureBoxBlue.TabStop = False
        '
        'PictureBoxBW
        '
        resources.ApplyResources(Me.PictureBoxBW, "PictureBoxBW")
        Me.PictureBoxBW.Name = "PictureBoxBW"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxBW, CType(resources.GetObject("PictureBoxBW.ShowHelp"), Boolean))
        Me.PictureBoxBW.TabStop = False
        '
        'PictureBoxCopper
        '
        resources.ApplyResources(Me.PictureBoxCopper, "PictureBoxCopper")
        Me.PictureBoxCopper.Name = "PictureBoxCopper"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxCopper, CType(resources.GetObject("PictureBoxCopper.ShowHelp"), Boolean))
        Me.PictureBoxCopper.TabStop = False
        '
        'PictureBoxGreen
        '
        resources.ApplyResources(Me.PictureBoxGreen, "PictureBoxGreen")
        Me.PictureBoxGreen.Name = "PictureBoxGreen"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxGreen, CType(resources.GetObject("PictureBoxGreen.ShowHelp"), Boolean))
        Me.PictureBoxGreen.TabStop = False
        '
        'PictureBoxGray
        '
        resources.ApplyResources(Me.PictureBoxGray, "PictureBoxGray")
        Me.PictureBoxGray.Name = "PictureBoxGray"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxGray, CType(resources.GetObject("PictureBoxGray.ShowHelp"), Boolean))
        Me.PictureBoxGray.TabStop = False
        '
        'PictureBoxOrange
        '
        resources.ApplyResources(Me.PictureBoxOrange, "PictureBoxOrange")
        Me.PictureBoxOrange.Name = "PictureBoxOrange"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxOrange, CType(resources.GetObject("PictureBoxOrange.ShowHelp"), Boolean))
        Me.PictureBoxOrange.TabStop = False
        '
        'PictureBoxOY
        '
        resources.ApplyResources(Me.PictureBoxOY, "PictureBoxOY")
        Me.PictureBoxOY.Name = "PictureBoxOY"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxOY, CType(resources.GetObject("PictureBoxOY.ShowHelp"), Boolean))
        Me.PictureBoxOY.TabStop = False
        '
        'PictureBoxRed
        '
        resources.ApplyResources(Me.PictureBoxRed, "PictureBoxRed")
        Me.PictureBoxRed.Name = "PictureBoxRed"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxRed, CType(resources.GetObject("PictureBoxRed.ShowHelp"), Boolean))
        Me.PictureBoxRed.TabStop = False
        '
        'CalcMenu
        '
        Me.CalcMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.ViewToolStripMenuItem, Me.MenuEdit, Me.MenuHlp})
        resources.ApplyResources(Me.CalcMenu, "CalcMenu")
        Me.CalcMenu.Name = "CalcMenu"
        Me.HelpProvider1.SetShowHelp(Me.CalcMenu, CType(resources.GetObject("CalcMenu.ShowHelp"), Boolean))
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLoad, Me.MenuLoadAll, Me.MenuSave, Me.MenuSaveAll, Me.ToolStripSeparator12, Me.MenuClearOL, Me.ToolStripSeparator1, Me.MenuSetting, Me.ToolStripSeparator2, Me.MenuPrintSetup, Me.MenuPrintPreview, Me.MenuPrint, Me.MenuPrintAll, Me.ToolStripSeparator3, Me.MenuExit})
        Me.MenuFile.Name = "MenuFile"
        resources.ApplyResources(Me.MenuFile, "MenuFile")
        '
        'MenuLoad
        '
        resources.ApplyResources(Me.MenuLoad, "MenuLoad")
        Me.MenuLoad.Name = "MenuLoad"
        '
        'MenuLoadAll
        '
        resources.ApplyResources(Me.MenuLoadAll, "MenuLoadAll")
        Me.MenuLoadAll.Name = "MenuLoadAll"
        '
        'MenuSave
        '
        resources.ApplyResources(Me.MenuSave, "MenuSave")
        Me.MenuSave.Name = "MenuSave"
        '
        'MenuSaveAll
        '
        Me.MenuSaveAll.Name = "MenuSaveAll"
        resources.ApplyResources(Me.MenuSaveAll, "MenuSaveAll")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'MenuClearOL
        '
        resources.ApplyResources(Me.MenuClearOL, "MenuClearOL")
        Me.MenuClearOL.Name = "MenuClearOL"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'MenuSetting
        '
        resources.ApplyResources(Me.MenuSetting, "MenuSetting")
        Me.MenuSetting.Name = "MenuSetting"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'MenuPrintSetup
        '
        Me.MenuPrintSetup.Name = "MenuPrintSetup"
        resources.ApplyResources(Me.MenuPrintSetup, "MenuPrintSetup")
        '
        'MenuPrintPreview
        '
        resources.ApplyResources(Me.MenuPrintPreview, "MenuPrintPreview")
        Me.MenuPrintPreview.Name = "MenuPrintPreview"
        '
        'MenuPrint
        '
        resources.ApplyResources(Me.MenuPrint, "MenuPrint")
        Me.MenuPrint.Name = "MenuPrint"
        '
        'MenuPrintAll
        '
        Me.MenuPrintAll.Name = "MenuPrintAll"
        resources.ApplyResources(Me.MenuPrintAll, "MenuPrintAll")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'MenuExit
        '
        Me.MenuExit.Name = "MenuExit"
        resources.ApplyResources(Me.MenuExit, "MenuExit")
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuViewDec, Me.MenuViewHex, Me.MenuViewBin, Me.MenuViewOct, Me.ToolStripSeparator4, Me.MenuConv})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        resources.ApplyResources(Me.ViewToolStripMenuItem, "ViewToolStripMenuItem")
        '
        'MenuViewDec
        '
        resources.ApplyResources(Me.MenuViewDec, "MenuViewDec")
        Me.MenuViewDec.Name = "MenuViewDec"
        '
        'MenuViewHex
        '
        resources.ApplyResources(Me.MenuViewHex, "MenuViewHex")
        Me.MenuViewHex.Name = "MenuViewHex"
        '
        'MenuViewBin
        '
        resources.ApplyResources(Me.MenuViewBin, "MenuViewBin")
        Me.MenuViewBin.Name = "MenuViewBin"
        '
        'MenuViewOct
        '
        resources.ApplyResources(Me.MenuViewOct, "MenuViewOct")
        Me.MenuViewOct.Name = "MenuViewOct"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'MenuConv
        '
        resources.ApplyResources(Me.MenuConv, "MenuConv")
        Me.MenuConv.Name = "MenuConv"
        '
        'MenuEdit
        '
        Me.MenuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSTO, Me.MenuRCL, Me.ToolStripSeparator6, Me.MenuLoadSO, Me.MenuSaveSO, Me.ToolStripSeparator7, Me.MenuCLRSelected, Me.MenuCLRStoredOP, Me.ToolStripSeparator8, Me.MenuSTOAdd, Me.MenuSTOSub, Me.MenuSTOMul, Me.MenuSTODiv})
        Me.MenuEdit.Name = "MenuEdit"
        resources.ApplyResources(Me.MenuEdit, "MenuEdit")
        '
        'MenuSTO
        '
        Me.MenuSTO.Name = "MenuSTO"
        resources.ApplyResources(Me.MenuSTO, "MenuSTO")
        '
        'MenuRCL
        '
        Me.MenuRCL.Name = "MenuRCL"
        resources.ApplyResources(Me.MenuRCL, "MenuRCL")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'MenuLoadSO
        '
        resources.ApplyResources(Me.MenuLoadSO, "MenuLoadSO")
        Me.MenuLoadSO.Name = "MenuLoadSO"
        '
        'MenuSaveSO
        '
        resources.ApplyResources(Me.MenuSaveSO, "MenuSaveSO")
        Me.MenuSaveSO.Name = "MenuSaveSO"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'MenuCLRSelected
        '
        resources.ApplyResources(Me.MenuCLRSelected, "MenuCLRSelected")
        Me.MenuCLRSelected.Name = "MenuCLRSelected"
        '
        'MenuCLRStoredOP
        '
        resources.ApplyResources(Me.MenuCLRStoredOP, "MenuCLRStoredOP")
        Me.MenuCLRStoredOP.Name = "MenuCLRStoredOP"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'MenuSTOAdd
        '
        resources.ApplyResources(Me.MenuSTOAdd, "MenuSTOAdd")
        Me.MenuSTOAdd.Name = "MenuSTOAdd"
        '
        'MenuSTOSub
        '
        resources.ApplyResources(Me.MenuSTOSub, "MenuSTOSub")
        Me.MenuSTOSub.Name = "MenuSTOSub"
        '
        'MenuSTOMul
        '
        resources.ApplyResources(Me.MenuSTOMul, "MenuSTOMul")
        Me.MenuSTOMul.Name = "MenuSTOMul"
        '
        'MenuSTODiv
        '
        resources.ApplyResources(Me.MenuSTODiv, "MenuSTODiv")
        Me.MenuSTODiv.Name = "MenuSTODiv"
        '
        'MenuHlp
        '
        Me.MenuHlp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHelpTopics, Me.ToolStripSeparator5, Me.MenuAbout})
        Me.MenuHlp.Name = "MenuHlp"
        resources.ApplyResources(Me.MenuHlp, "MenuHlp")
        '
        'MenuHelpTopics
        '
        resources.ApplyResources(Me.MenuHelpTopics, "MenuHelpTopics")
        Me.MenuHelpTopics.Name = "MenuHelpTopics"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'MenuAbout
        '
        Me.MenuAbout.Name = "MenuAbout"
        resources.ApplyResources(Me.MenuAbout, "MenuAbout")
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxYellow
        '
        resources.ApplyResources(Me.PictureBoxYellow, "PictureBoxYellow")
        Me.PictureBoxYellow.Name = "PictureBoxYellow"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxYellow, CType(resources.GetObject("PictureBoxYellow.ShowHelp"), Boolean))
        Me.PictureBoxYellow.TabStop = False
        '
        'CalcLeftPar
        '
        resources.ApplyResources(Me.CalcLeftPar, "CalcLeftPar")
        Me.CalcLeftPar.ForeColor = System.Drawing.Color.Blue
        Me.CalcLeftPar.Name = "CalcLeftPar"
        Me.HelpProvider1.SetShowHelp(Me.CalcLeftPar, CType(resources.GetObject("CalcLeftPar.ShowHelp"), Boolean))
        '
        'CalcRightPar
        '
        resources.ApplyResources(Me.CalcRightPar, "CalcRightPar")
        Me.CalcRightPar.ForeColor = System.Drawing.Color.Blue
        Me.CalcRightPar.Name = "CalcRightPar"
        Me.HelpProvider1.SetShowHelp(Me.CalcRightPar, CType(resources.GetObject("CalcRightPar.ShowHelp"), Boolean))
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.HelpProvider1.SetShowHelp(Me.StatusStrip, CType(resources.GetObject("StatusStrip.ShowHelp"), Boolean))
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        resources.ApplyResources(Me.ToolStripStatusLabel, "ToolStripStatusLabel")
        '
        'PictureBoxWater
        '
        resources.ApplyResources(Me.PictureBoxWater, "PictureBoxWater")
        Me.PictureBoxWater.Name = "PictureBoxWater"
        Me.HelpProvider1.SetShowHelp(Me.PictureBoxWater, CType(resources.GetObject("PictureBoxWater.ShowHelp"), Boolean))
        Me.PictureBoxWater.TabStop = False
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = -1
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Operations List"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Calculator
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.PictureBoxWater)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.CalcRightPar)
        Me.Controls.Add(Me.CalcLeftPar)
        Me.Controls.Add(Me.PictureBoxYellow)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PictureBoxRed)
        Me.Controls.Add(Me.PictureBoxOY)
        Me.Controls.Add(Me.PictureBoxOrange)
        Me.Controls.Add(Me.PictureBoxGray)
        Me.Controls.Add(Me.PictureBoxGreen)
        Me.Controls.Add(Me.PictureBoxCopper)
        Me.Controls.Add(Me.PictureBoxBW)
        Me.Controls.Add(Me.PictureBoxBlue)
        Me.Controls.Add(Me.CalcXOR)
        Me.Controls.Add(Me.CalcOR)
        Me.Controls.Add(Me.CalcAND)
        Me.Controls.Add(Me.CalcF)
        Me.Controls.Add(Me.CalcE)
        Me.Controls.Add(Me.CalcD)
        Me.Controls.Add(Me.CalcC)
        Me.Controls.Add(Me.CalcB)
        Me.Controls.Add(Me.CalcA)
        Me.Controls.Add(Me.CalcPercent)
        Me.Controls.Add(Me.CalcSqrt)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CalcRCL)
        Me.Controls.Add(Me.CalcSTO)
        Me.Controls.Add(Me.CalcField)
        Me.Controls.Add(Me.CalcRes)
        Me.Controls.Add(Me.CalcPlus)
        Me.Controls.Add(Me.CalcDec)
        Me.Controls.Add(Me.CalcSign)
        Me.Controls.Add(Me.Calc0)
        Me.Controls.Add(Me.CalcCan)
        Me.Controls.Add(Me.CalcSub)
        Me.Controls.Add(Me.Calc3)
        Me.Controls.Add(Me.Calc2)
        Me.Controls.Add(Me.Calc1)
        Me.Controls.Add(Me.CalcCE)
        Me.Controls.Add(Me.CalcMul)
        Me.Controls.Add(Me.Calc6)
        Me.Controls.Add(Me.Calc5)
        Me.Controls.Add(Me.Calc4)
        Me.Controls.Add(Me.CalcBS)
        Me.Controls.Add(Me.CalcDiv)
        Me.Controls.Add(Me.Calc9)
        Me.Controls.Add(Me.Calc8)
        Me.Controls.Add(Me.Calc7)
        Me.Controls.Add(Me.CalcMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.CalcMenu
        Me.MaximizeBox = False
        Me.Name = "Calculator"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TabControl1.ResumeLayout(False)
        Me.TabOP.ResumeLayout(False)
        Me.TabOP.PerformLayout()
        CType(Me.PictureBoxBTNBlack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNWhite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNSalmon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNViolet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNPink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNLightGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNDeepGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNDeepBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNGray1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNWater, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNOY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNOrange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNCopper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNBW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNGray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBTNYellow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBlack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxWhite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSalmon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxViolet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLightGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDeepGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDeepBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGray1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStored.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBoxBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCopper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOrange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CalcMenu.ResumeLayout(False)
        Me.CalcMenu.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxYellow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.PictureBoxWater, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
