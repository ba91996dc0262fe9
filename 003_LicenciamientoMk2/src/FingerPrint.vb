''' <summary>
''' Queries WMI on the local machine for each Win32_Processor and joins their ProcessorId values
''' with ", ". The leading separator is trimmed, and with no processors the result is an empty
''' string.
''' </summary>
Public Class FingerPrint
    'Implementaciones de fingerprint

    Public Function getFingerPrint() As String
        Dim strComputer = "."
        Dim objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & strComputer & "\root\cimv2")
        Dim colItems = objWMIService.ExecQuery("Select * from Win32_Processor")
        Dim valor As String = ""
        For Each objItem In colItems
            valor = valor & ", " & objItem.ProcessorId
        Next
        If valor.Length > 0 Then valor = valor.Substring(2)

        Return (valor)
    End Function

End Class
