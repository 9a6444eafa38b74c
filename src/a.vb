Imports System.Drawing.Printing
Partial Public Class a
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#Region " Menucode "
    ''' <summary>
    ''' WithEvents ties this field to any method declared with Handles CalcField; assigning a new
    ''' TextBox to the field moves those handlers to the new box.
    ''' </summary>
    Private WithEvents CalcField As TextBox
#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Private, unlike the Friend controls below, so only this class can reach it.
    ''' </summary>
    Private WithEvents Calculator As System.Windows.Forms.Form
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CalcRCL As System.Windows.Forms.Button
    Friend WithEvents CalcSTO As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabStored As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxOPList As System.Windows.Forms.TextBox
    Friend WithEvents TabOP As System.Windows.Forms.TabPage
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' PrintPage is raised once per page; printing goes on to another page only while the handler
    ''' sets e.HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents CalcPercent As System.Windows.Forms.Button
    Friend WithEvents CalcSqrt As System.Windows.Forms.Button
    ''' <summary>
    ''' Built-in sorting compares only each item's Text, so ordering by ColumnHeader2 needs a
    ''' ListViewItemSorter.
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
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PictureBoxBlue As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGray As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBW As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxCopper As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGreen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOrange As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOY As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRed As System.Windows.Forms.PictureBox
#End Region

#End Region

End Class
