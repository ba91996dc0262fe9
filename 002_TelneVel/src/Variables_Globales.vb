' The globals that TelneVel and the add-in (Zalvara) read and write, unqualified or as Variables_Globales.X.
' One module, one copy of each global (Zalvara imports the TelneVel namespace).
Public Module Variables_Globales
    ' FileBox QR (FTP): the connection in use, the hosted service's and the customer id (from the registry).
    Public DOMAIN_FPT, host_FPT, USER_FPT, pass_FPT As String
    Public DOMAIN_FPT_APPLI, host_FPT_APPLI, USER_FPT_APPLI, pass_FPT_APPLI As String
    Public usar_ftp_appli As Boolean
    Public id_cliente As String = ""
    Public bret As Boolean

End Module
