' Registers a file association in HKEY_CLASSES_ROOT through the ANSI registry API. Associate
' creates a ReceiptWare class key with a description, maps the .AXI extension to that class, and
' then adds an open command and a default icon that both point at the running executable. The
' extension key names the class, so the class and extension keys must agree on the exact text
' "ReceiptWare" for the association to resolve.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module modAssociate
	' error codes
	Private Const ERROR_SUCCESS As Short = 0
	Private Const ERROR_BADDB As Short = 1
	Private Const ERROR_BADKEY As Short = 2
	Private Const ERROR_CANTOPEN As Short = 3
	Private Const ERROR_CANTREAD As Short = 4
	Private Const ERROR_CANTWRITE As Short = 5
	Private Const ERROR_OUTOFMEMORY As Short = 6
	Private Const ERROR_INVALID_PARAMETER As Short = 7
	Private Const ERROR_ACCESS_DENIED As Short = 8
	
	Private Declare Function RegCreateKey Lib "advapi32.dll"  Alias "RegCreateKeyA"(ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
	Private Declare Function RegSetValue Lib "advapi32.dll"  Alias "RegSetValueA"(ByVal hKey As Integer, ByVal lpSubKey As String, ByVal dwType As Integer, ByVal lpData As String, ByVal cbData As Integer) As Integer
	Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
	
	Private Const HKEY_CLASSES_ROOT As Integer = &H80000000
	' keys
	Private Const MAX_PATH As Short = 260
	Private Const REG_SZ As Short = 1
	
	Sub Associate()
		
		Dim hKey As Integer
		Dim strKeyName, sValue As String
		Dim ReturnValue As Integer
		
		'
		' Register ReceiptWare application for all .AXI files
		'
		strKeyName = "ReceiptWare"
		sValue = "ReceiptWare File"
		ReturnValue = RegCreateKey(HKEY_CLASSES_ROOT, strKeyName, hKey)
		' An empty subkey name sets the default (unnamed) value of the key just opened, which
		' becomes the class's description.
		ReturnValue = RegSetValue(hKey, "", REG_SZ, sValue, 0)
		RegCloseKey(hKey)
		
		strKeyName = ".AXI"
		sValue = "ReceiptWare"
		ReturnValue = RegCreateKey(HKEY_CLASSES_ROOT, strKeyName, hKey)
		ReturnValue = RegSetValue(hKey, "", REG_SZ, sValue, 0)
		RegCloseKey(hKey)
		
		strKeyName = "ReceiptWare"
		' The quotes around %1 keep a document path with spaces as one argument, which
		' GetCommandLine in modCmdLine then reads as a single quoted item.
		sValue = VB6.GetPath() & "\" & VB6.GetEXEName() & ".exe ""%1"""
		ReturnValue = RegCreateKey(HKEY_CLASSES_ROOT, strKeyName, hKey)
		' Passing a subkey path here creates shell\open\command under the open class key and sets
		' that subkey's default value.
		ReturnValue = RegSetValue(hKey, "shell\open\command", REG_SZ, sValue, MAX_PATH)
		
		' The ",1" suffix selects icon index 1 inside the executable.
		sValue = VB6.GetPath() & "\" & VB6.GetEXEName() & ".exe,1"
		ReturnValue = RegSetValue(hKey, "DefaultIcon", REG_SZ, sValue, MAX_PATH)
		RegCloseKey(hKey)
	End Sub
End Module
