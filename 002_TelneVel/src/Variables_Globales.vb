' The globals that TelneVel and the add-in (Zalvara) read and write, unqualified or as Variables_Globales.X.
' One module, one copy of each global (Zalvara imports the TelneVel namespace).
Public Module Variables_Globales

End Module
