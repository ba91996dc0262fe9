Partial Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl

End Class
