Option Strict On
Option Explicit On 
Module modHexAscInt

    ''' <summary>
    ''' Only 0..255 give exactly two digits: 10 gives "0A", 255 gives "FF", while 300 gives "12C".
    ''' </summary>
    Public Function Hex2(ByRef X As Short) As String
        If X < 16 Then
            Hex2 = "0" & Hex(X)
        Else
            Hex2 = Hex(X)
        End If
    End Function

    ' Converts a hex digit to its decimal value.
    Public Function HexVal(ByRef X As String) As Short
        ' Only the first character is read, and lower case is accepted, so "b7" yields 11.
        ' Anything else, including an empty string, yields -1.
        Dim Hx1 As String
        Hx1 = UCase(Mid(X, 1, 1))
        If (Hx1 >= "0") And (Hx1 <= "9") Then
            HexVal = CShort(Val(Hx1))
        ElseIf (Hx1 >= "A") And (Hx1 <= "F") Then
            HexVal = CShort(10 + Asc(Hx1) - Asc("A"))
        Else
            HexVal = -1
        End If
    End Function

    ''' <summary>
    ''' A string shorter than two characters makes Substring(1, 1) throw.
    ''' </summary>
    Public Function TwoDigitHex_To_Decimal(ByRef hex As String) As Short
        ' Takes in a 2 digit hex string and converts it to
        ' the corresponding decimal value.
        ' Pre-requisites: length of string must be 2
        ' and string must be a valid hex string. If string is
        ' longer than 2 characters the function returns 0.
        Dim decimal_value As Short = 0

        '***************************************
        ' ensure the string is not too large
        '***************************************
        If hex.Length > 2 Then
            Exit Function
        End If

        Dim retVal As Short
        '***************************************
        ' upper digit value is 16's digit
        '***************************************
        retVal = CShort(modHexAscInt.HexVal(hex.Substring(0, 1)) * 16)
        decimal_value = retVal

        '***************************************
        ' lower digit value is 1's digit
        '***************************************
        retVal = CShort(decimal_value + modHexAscInt.HexVal(hex.Substring(1, 1)))

        ' check for too large value
        If retVal > Byte.MaxValue Then
            decimal_value = -1
        Else
            decimal_value = retVal
        End If

        Return decimal_value

    End Function

End Module
