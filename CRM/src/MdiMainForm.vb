' Declares part of the main form: designer menu items and a status label held in WithEvents
' fields, plus private fields for colors, focus, mouse dragging, a Telegram component and grid
' move/resize state.
Imports System.Security.Principal
Imports RALVELIN.Data
Imports RALVELIN.Public.MDI
Imports RALVELIN.Public
Imports RALVELIN.SMS
Imports RALVELIN.MVC
Imports RALVELIN.Email

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MdiMainForm
    Inherits RALVELIN.Tools.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, reassigning one of these fields moves any Handles-bound handler from the
    ''' old item to the new one.
    ''' </summary>
    Friend WithEvents MT_F_Naghd_P_List As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents Mt_Report_Contact As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents MT_C_Emtiaz_List As ToolStripMenuItem
    Friend WithEvents MT_K_Nobat As ToolStripMenuItem
    Friend WithEvents MT_K_Nobat_List As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents TSL_Calender As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents Mt_S_Sanad As ToolStripMenuItem
    Friend WithEvents MT_C_Tags_List As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents MT_C_Meeting As ToolStripMenuItem
    Friend WithEvents MT_C_Meeting_List As ToolStripMenuItem
    Friend WithEvents MT_K_Nobat_View As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents MT_F_Hazine As ToolStripMenuItem
    Friend WithEvents MT_F_Hazine_List As ToolStripMenuItem
    Friend WithEvents ارتباطاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents MT_C_Survery As ToolStripMenuItem
    Friend WithEvents MT_C_Survery_List As ToolStripMenuItem
    Friend WithEvents Mt_Report_Faktor As ToolStripMenuItem
    Friend WithEvents Mt_Report_Naghd_D As ToolStripMenuItem

    ''' <summary>
    ''' Color is a structure, so both fields hold Color.Empty until assigned.
    ''' </summary>
    Dim SelectColor As Color
    Dim LBLColor As Color

    Dim SetFoucos As Boolean

    ''' <summary>
    ''' The drag flag starts False and both coordinates start at 0.
    ''' </summary>
    Dim cMouse_Drog As Boolean
    Dim cMouse_x As Double
    Dim cMouse_y As Double
    Dim cIS_Edit As Boolean
    ''' <summary>
    ''' No handler bound to this field runs while it is Nothing, which is its value until assigned.
    ''' </summary>
    Private WithEvents Z_Telegram As RALVELIN.Telegram.Telegram
    ' XGrid
    Dim xMove As Boolean
    Dim xSize As Boolean
    Dim xX As Integer
    Dim xY As Integer
    ''' <summary>
    ''' Typed as Object, so member calls on it are late-bound, compile only under Option Strict Off,
    ''' and fail at run time if the member is missing.
    ''' </summary>
    Dim xObj As Object
End Class
