Imports System.Drawing.Printing
Partial Public Class Calculator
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

#End Region

#End Region

End Class
