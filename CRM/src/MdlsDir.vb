' Fills the shared directory path strings from the application's folder and makes sure the Error
' and Setting subfolders exist, so call Mdl_Dir_LoadDir before anything reads these paths.
Option Explicit On


Module MdlsDir
    Public Dir_Setting As String
    Public Dir_App As String
    Public Dir_Sys As String
    Public Dir_Report As String

    Enum Noe_Dir
        App_Path = 0
        Data_Path = 1
        Error_Path = 2
        Pic_Path = 3
        Setting_Path = 4
        Report_Path = 5
        BackUp_Path = 6
        Massege_Path = 7
        Sys_Path = 8
    End Enum
    Sub Mdl_Dir_LoadDir()
        Dir_App = My.Application.Info.DirectoryPath & "\"
        Dir_Sys = My.Application.Info.DirectoryPath & "\"
        Dir_Setting = My.Application.Info.DirectoryPath & "\Setting\"
        ' Unlike the other paths, this one has no trailing backslash, so a separator must be added
        ' before a file name.
        Dir_Report = My.Application.Info.DirectoryPath & "\Report"

        ' Any failure to create the folders is skipped silently.
        On Error Resume Next
        If IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Error") = False Then
            MkDir(My.Application.Info.DirectoryPath & "\Error")
        End If
        If IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Setting") = False Then
            MkDir(My.Application.Info.DirectoryPath & "\Setting")
        End If
    End Sub
End Module
