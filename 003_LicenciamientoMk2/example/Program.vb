Module Program
    Sub Main()
        Application.Run(New Licenciamiento_Mk2.Splash())
    End Sub
End Module
