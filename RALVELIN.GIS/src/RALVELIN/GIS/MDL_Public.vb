Namespace RALVELIN.GIS
Public Module MDL_Public
    ''' <summary>
    ''' One module-level field, shared by and visible unqualified to all code in the project.
    ''' </summary>
    Public E_Error As RALVELIN.Error.RALVELIN_Error
End Module
End Namespace
