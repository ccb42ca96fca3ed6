Partial Class IndividualLoad
    Inherits System.Windows.Forms.Form

End Class
