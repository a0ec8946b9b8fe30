Partial Class dlgFilter
    Inherits System.Windows.Forms.Form

End Class
