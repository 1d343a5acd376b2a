Partial Class Order_dev
    Inherits System.Windows.Forms.Form

End Class
