Module Program
    Sub Main()
        Dim splash As New Licenciamiento_Mk2.Splash()
        ' Splash's Load runs its silent check and hides the form; Windows shows it after Load anyway, Mono does not.
        splash.Show()
        splash.Show()
        Application.Run(splash)
    End Sub
End Module
