Partial Class Calculator
    Inherits System.Windows.Forms.Form

End Class
