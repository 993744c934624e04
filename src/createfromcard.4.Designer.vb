Partial Class Createfromcard
    Inherits System.Windows.Forms.Form

End Class
