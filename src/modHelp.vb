' Holds a help context ID constant and the shared help file path.
Option Strict Off
Option Explicit On
Module modHelp
    Public Const IDH_HELP As Short = 0
    Public gHelpFile As String
End Module
