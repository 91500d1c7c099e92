Partial Class phoneme
    Inherits System.Windows.Forms.Form

End Class
