' Hides a date string by turning each digit into a letter, with a different letter range for each
' part of the date. Encrypt first checks that the input parses as a date, then walks it while a
' marker tracks the part: month digits map to A–J, day digits to O–X and year digits to H–Q. The
' first separator becomes "S" and the second becomes "C". Decrypt reverses this and writes every
' separator back as "-". Both functions return an empty string if the input fails DateOK or raises
' an error.
Option Strict Off
Option Explicit On
Module modEncrypt
	' This module provides a function Encrypt(), to simply but not totally
	' hide a string. The app "MSM_NG" uses this.
	
	Private Const ASC_0 As Integer = 48
	Private Const ASC_9 As Integer = 57
	Private Const ASC_S As Integer = 83
	Private Const ASC_C As Integer = 67
	Private Const MONTH As Integer = 65 ' ASC("A")
	Private Const DAY As Integer = 79 ' ASC("O")
	Private Const YEAR As Integer = 72 ' ASC("H")
	
	
	'--
	Public Function Encrypt(ByVal sDate As String) As String
		On Error GoTo EncryptErr
		
		Dim iCtr, nChar As Integer
		Dim sChar As String
		Dim marker As Integer
		
		If DateOK(sDate) Then
			Dim iLen As Integer
			iLen = Len(sDate)
			
			marker = MONTH
			
			For iCtr = 1 To iLen
				nChar = Asc(Mid(sDate, iCtr, 1))
				If nChar = Asc("/") Or nChar = Asc("-") Then
					If marker = MONTH Then
						sChar = "S"
						marker = DAY
					Else
						sChar = "C"
						marker = YEAR
					End If
				Else
					' The digit is shifted by the current part's base, so "12-31-2003" encodes to
					' "BCSRPCJHHK": 1→B and 2→C with base 65, the first "-"→S, 3→R and 1→P with
					' base 79, the second "-"→C, and 2→J, 0→H, 0→H, 3→K with base 72.
					sChar = Chr(marker + nChar - ASC_0)
				End If
				Encrypt = Encrypt & sChar
			Next 
		Else
			Encrypt = ""
		End If
		Exit Function
EncryptErr: 
		' Just return a null string.
		Encrypt = ""
		
	End Function
	
	Public Function Decrypt(ByVal sDate As String) As String
		On Error GoTo DecryptErr
		
		Dim iCtr, nChar As Integer
		Dim sChar As String
		Dim marker As Integer
		
		Dim iLen As Integer
		iLen = Len(sDate)
		
		' ASSUME everything is good. ASSUME iLen is valid.
		
		marker = 65 ' ASC("A")
		Dim decoded As String
		decoded = ""
		
		For iCtr = 1 To iLen
			nChar = Asc(Mid(sDate, iCtr, 1))
			' The letter S counts as a separator only while still in the month part, and C only in
			' the day part. Month digits never encode to S and day digits never encode to C, so
			' these letters cannot be confused with digits.
			If nChar = ASC_S And marker = MONTH Then
				sChar = "-"
				marker = DAY
			ElseIf nChar = ASC_C And marker = DAY Then 
				sChar = "-"
				marker = YEAR
			Else
				sChar = Chr(nChar - marker + ASC_0)
			End If
			decoded = decoded & sChar
		Next 
		
		Decrypt = decoded
		' The decoded text is checked again, so an input that was never produced by Encrypt
		' returns an empty string instead of garbage.
		If Not DateOK(decoded) Then Decrypt = "" Else Decrypt = decoded
		Exit Function
DecryptErr: 
		Decrypt = ""
		
	End Function
	
	Public Function DateOK(ByVal sDate As String) As Boolean
		On Error GoTo DateOKErr
		
		' CDate raises an error for text it cannot parse under the current culture, which drops
		' into the handler and returns False.
		DateOK = True
		Dim D As Date
		D = CDate(sDate)
		Exit Function
DateOKErr: 
		DateOK = False
		
	End Function
	
	''' <summary>
	''' Sends each sample's original, encoded and decoded form to the Debug output, or flags the
	''' sample as an invalid date when Encrypt returns an empty string.
	''' </summary>
	Public Sub DateTest()
		' Test stuff for my understanding.
		
		Dim dates(16) As String
		
		dates(1) = "12-31-2003"
		dates(2) = "01/02/2003"
		dates(3) = "1-2-3"
		dates(4) = "001-02-2003"
		dates(5) = "01-002-2003"
		
		dates(6) = "01-02-02003"
		dates(7) = "9-3"
		dates(8) = "893"
		dates(9) = "8193"
		dates(10) = "01-02-0000"
		
		dates(11) = "00-02-2003"
		dates(12) = "01-00-2003"
		dates(13) = "A-9-3"
		dates(14) = "8-B-3"
		dates(15) = "8-9-C"
		
		dates(16) = "8-B-3"
		
		Dim s As String
		Dim t As String
		Dim u As String
		
		Dim iCtr As Integer
		
		For iCtr = 1 To 16
			s = dates(iCtr)
			t = Encrypt(s)
			If t <> "" Then
				u = Decrypt(t)
				System.Diagnostics.Debug.Write(" " & CStr(iCtr) & ", " & s & ", " & t & ", " & u)
			Else
				System.Diagnostics.Debug.Write(" " & CStr(iCtr) & ", " & s & ", Invalid Date")
			End If
		Next iCtr
	End Sub
End Module
