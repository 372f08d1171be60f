' Looks up a top-level window by its exact title.
Option Strict Off
Option Explicit On
Friend Module modWindProc
	
	Private Declare Function FindWindow Lib "user32"  Alias "FindWindowA"(ByVal lpClassName As Integer, ByVal lpWindowName As String) As Integer
	
	Public Function IsItRunning(ByRef who As String) As Integer
		' Gives the window handle, or zero when no window matches.
		IsItRunning = FindWindow(vbNullString, who)
	End Function
End Module
