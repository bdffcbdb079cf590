Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

End Class
