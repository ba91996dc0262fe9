Partial Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents dlImprimir As System.Windows.Forms.PrintDialog
    Friend WithEvents imprimirDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents linkURL As System.Windows.Forms.LinkLabel
    Friend WithEvents ListView1 As Control_ListView_heredado.MyListView
    Friend WithEvents MyListView1 As Control_ListView_heredado.MyListView
    Public WithEvents chkCallconf As System.Windows.Forms.CheckBox
    Public WithEvents Check_todos_los_doc As System.Windows.Forms.CheckBox
    Public WithEvents chkConSubDir_print As System.Windows.Forms.CheckBox
    Public WithEvents chkConSubDir As System.Windows.Forms.CheckBox
End Class
