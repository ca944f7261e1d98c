Namespace Palette
Friend Module Colors
    Public PrimaryColor As Color
    Public SecondaryColor As Color
End Module

End Namespace
