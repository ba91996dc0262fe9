Imports ThoughtWorks.QRCode.Codec
Imports System.Net.FtpClient
Imports Microsoft.VisualBasic.Compatibility
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Partial Public Class SWTaskpaneHost_ZalvaRa

    Inherits System.Windows.Forms.UserControl

End Class
