Partial Class Scadenzario
    Inherits System.Windows.Forms.Form

End Class
