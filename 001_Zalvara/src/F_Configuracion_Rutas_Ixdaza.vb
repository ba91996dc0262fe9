''' <summary>
''' Declares the class with an empty body, so it adds no members of its own here.
''' </summary>
Public Class F_Configuracion_Rutas_Ixdaza

End Class
