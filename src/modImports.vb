' Declares a native lgo2bmp.dll export that takes two file name strings.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices

Friend Module modImports
    Declare Function MakeBmpFromLgo Lib "lgo2bmp.dll" _
   (ByVal lgoFileName As String, _
    ByVal bmpFileName As String) As Integer

End Module
