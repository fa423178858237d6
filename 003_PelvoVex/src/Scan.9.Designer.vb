Partial Class Scan
    Inherits System.Windows.Forms.Form

End Class
