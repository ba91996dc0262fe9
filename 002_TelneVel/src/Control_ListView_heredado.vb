' The list view the print and export windows use (inherited from ListView). Global namespace so that
' Control_ListView_heredado.MyListView resolves from TelneVel and from the add-in alike.
Namespace Global.Control_ListView_heredado
    Public Class MyListView
        Inherits System.Windows.Forms.ListView
    End Class
End Namespace
