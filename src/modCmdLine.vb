Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module modCmdLine
	'****************************************************************************
	' BAS modules are flat with Public variable and procedure declarations.
	'
	'   Command line parsing functions:
	'
	'       GetCommandLine  returns command line as an array of string variables
	'                       returns an optional array for quoted commands with
	'                       embedded spaces in the MaxArgs argument. Take the
	'                       number of items in this array and subtract 1 to
	'                       determine the number of command line items.
	'
	'                       Returns SINGLE base 0 array (GetCommandLine(0 to n))
	'****************************************************************************
	Public Function GetCommandLine(Optional ByRef MaxArgs As Object = Nothing) As Object
		'****************************************************************************
		' Summary : GetCommandLine - Parse the Command line string for individual
		'           arguements
		'
		'   Takes the command line string, which under Win95/NT is
		'   accessed with the command$ Method and parses the items
		'   into an array of strings
		'
		' Inputs  : Optional MaxArgs object.
		'
		'   Variant with no MaxArgs specifier will create an array
		'   of length 10.  This is an optional variable. A specified
		'   MaxArgs will create an array of string variables sized by
		'   MaxArgs. Items in the command line, supplied in
		'   quotes "" will be interpreted as a single argument and
		'   placed in a cell of the array.
		'
		' Outputs : Return - An array of string arguments.  This is a 1
		'           based array, and can be loaded with the LoadArgs
		'           Method of the clsArgs class.
		'****************************************************************************
		Dim ArgC As Short
		Dim CmdString As String
		Dim InArg As Boolean
		Dim InQuotes As Boolean
		Dim ArgV() As Object
		Dim iBufCtr As Short
		Dim szChar As String
		
		
		' Initialize values
		ArgC = 0
		InArg = False
		InQuotes = False
		
		' Get The Command Line
		CmdString = Command()
		
		' If Maxargs object is not supplied ReDim the array to 10
		If IsNothing(MaxArgs) Then MaxArgs = 10
		ReDim ArgV(MaxArgs)
		
		For iBufCtr = 1 To Len(CmdString)
			szChar = Mid(CmdString, iBufCtr, 1)
			If Not InQuotes And szChar = """" Then
				InQuotes = True
			ElseIf InQuotes And szChar = """" Then 
				InArg = False
				InQuotes = False
			ElseIf InQuotes Then  ' Within Quotes so add character
				If Not InArg Then
					' Once MaxArgs arguments are stored, the remaining text is dropped.
					If ArgC = MaxArgs Then Exit For
					ArgC = ArgC + 1
					InArg = True
				End If
				ArgV(ArgC) = ArgV(ArgC) & szChar
			ElseIf Not (szChar = " " Or szChar = vbTab) Then 
				If Not InArg Then
					If ArgC = MaxArgs Then Exit For
					ArgC = ArgC + 1
					InArg = True
				End If
				ArgV(ArgC) = ArgV(ArgC) & szChar
				' Else is whitespace, do nothing
			Else
				InArg = False
			End If
		Next iBufCtr
		
		' Strip Off unused elements of Argv Array
		ReDim Preserve ArgV(ArgC)
		
		Return VB6.CopyArray(ArgV)
	End Function
End Module
