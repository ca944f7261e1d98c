''' <summary>
''' Adds no members, so every behaviour comes from RALVELIN.EMVC.Subs.CLs_S_Monasebat.
''' </summary>
Public Class CLs_S_Monasebat
    Inherits RALVELIN.EMVC.Subs.CLs_S_Monasebat

End Class
