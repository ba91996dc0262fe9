''' <summary>
''' Gives the drawing-list form its own type, inheriting all behaviour from Aw_Treview.
''' </summary>
Public Class F_Lista_Planos : Inherits Aw_Treview : End Class
