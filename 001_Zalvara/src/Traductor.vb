''' <summary>
''' Returns the input text unchanged from traducir, and traducir_TODO sets the home tab's utilities
''' label when the shared language code is "ES".
''' </summary>
Public Module Traductor

    Public Function traducir(ByVal mensaje_es As String) As String
        Dim texto_traducido As String
        texto_traducido = mensaje_es
        Try

        Catch ex As Exception

        End Try


        Return texto_traducido
    End Function


    Public Sub traducir_TODO()
        TRADUCIR_TAB_HOME()
    End Sub



    Public Sub TRADUCIR_TAB_HOME()
        ' Any other language code leaves the label as it was.
        Select Case idioma
            Case "ES"
                OBJETO_ADDIN.L_UTILIDADES.TEXT = "Utilidades"
        End Select


    End Sub

End Module
