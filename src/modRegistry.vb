' Reads and writes string settings in the Windows registry through Microsoft.Win32.Registry,
' addressing each value by a root selector, a section path and a value name. Both public functions
' turn the selector into a hive and a path prefix, so R_MACHINE with a section constant becomes
' LocalMachine\Software\ plus the section, and R_USER becomes CurrentUser\Software\VB and VBA
' Program Settings\ plus the section. GetRegSetting creates the section key when it is absent,
' while SaveRegSettingOk only opens an existing one. A save to a section that has never been read
' or created therefore fails. Failures come back as the FAIL_GET string or a False result rather
' than as exceptions.
Option Strict Off
Option Explicit On
Module modRegistry

    'Registry Locations //
    Public Const M_SECTION_REZ_C As String = "NORNENIA\EasyR\Communication"
    Public Const M_SECTION_REZ_D As String = "NORNENIA\EasyR\Date"
    Public Const M_SECTION_REZ_ED As String = "MICROSOFT\RTZE"
    Public Const M_SECTION_REZ_UC As String = "NORNENIA\EasyR\User_Code"
    Public Const M_SECTION_REZ_U As String = "NORNENIA\EasyR\Utility"
    Public Const M_SECTION_LEZR_U As String = "NORNENIA\EasyL\Utility"
    Public Const M_SECTION_PDA_U As String = "NORNENIA\EasyP\Utility"
    Public Const M_SECTION_DIEZ As String = "NORNENIA\EASYDI"

    Public Const U_SECTION_REZ_C As String = "Privoto\ReceiptWare\Communication"
    Public Const U_SECTION_REZ_U As String = "Privoto\ReceiptWare\Utility"
    Public Const U_SECTION_PDA_U As String = "Privoto\pdaxConduit\utility"

    ''' <summary>
    ''' Root selectors taken by GetRegSetting and SaveRegSettingOk; each one chooses both the hive
    ''' and the path prefix placed before the section.
    ''' </summary>
    Public Const R_MACHINE As Short = 1
    Public Const R_USER As Short = 2

    ' Key the main form reads and writes its settings under: the same place as R_MACHINE.
    Public Enum mnRegPrimaryKey As Short
        HKEY_CURRENT_USER = R_MACHINE
    End Enum

    'Error Code Returned By This Module...
    Public Const FAIL_GET As String = "F9z"

    'Reg key constants
    Const HKEY_CLASSES_ROOT As Integer = &H80000000
    ''' <summary>
    ''' Predefined root handle values; the shown functions compare r with these only to choose
    ''' between Registry.CurrentUser and Registry.LocalMachine.
    ''' </summary>
    Const HKEY_CURRENT_USER As Integer = &H80000001
    Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Const HKEY_USERS As Integer = &H80000003
    Const HKEY_PERFORMANCE_DATA As Integer = &H80000004
    Const HKEY_CURRENT_CONFIG As Integer = &H80000005
    Const HKEY_DYN_DATA As Integer = &H80000006

    'Reg Create Type Values...
    Const REG_CREATED_NEW_KEY As Short = &H1 'New Registry Key created
    Const REG_OPENED_EXISTING_KEY As Short = &H2 'Existing Key opened

    'Reg Key Create/Open Option Values...
    Const REG_OPTION_RESERVED As Short = &H0 'Parameter is reserved
    Const REG_OPTION_NON_VOLATILE As Short = &H0 'Key is preserved when system is rebooted
    Const REG_OPTION_VOLATILE As Short = &H1 'Key is not preserved when system is rebooted
    Const REG_OPTION_CREATE_LINK As Short = &H2 'Created key is a symbolic link
    Const REG_OPTION_BACKUP_RESTORE As Short = &H4 'open for backup or restore

    'Reg Key Security Options...
    Const DELETE = &H10000
    Const READ_CONTROL = &H20000
    Const WRITE_DAC = &H40000
    Const WRITE_OWNER = &H80000
    Const SYNCHRONIZE = &H100000
    Const STANDARD_RIGHTS_READ = (READ_CONTROL)
    Const STANDARD_RIGHTS_WRITE = (READ_CONTROL)
    Const STANDARD_RIGHTS_EXECUTE = (READ_CONTROL)
    Const STANDARD_RIGHTS_REQUIRED = &HF0000
    Const STANDARD_RIGHTS_ALL = &H1F0000
    Const SPECIFIC_RIGHTS_ALL As Short = &HFFFFS
    Const KEY_QUERY_VALUE As Short = &H1
    Const KEY_SET_VALUE As Short = &H2
    Const KEY_CREATE_SUB_KEY As Short = &H4
    Const KEY_ENUMERATE_SUB_KEYS As Short = &H8
    Const KEY_NOTIFY As Short = &H10
    Const KEY_CREATE_LINK As Short = &H20
    Const KEY_READ = True 'Equivalent to STANDARD_RIGHTS_READ Or KEY_QUERY_VALUE Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY)
    Const KEY_WRITE = True 'Equivalent to STANDARD_RIGHTS_WRITE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY)
    Const KEY_ALL_ACCESS = True 'Equivalent to STANDARD_RIGHTS_ALL Or KEY_QUERY_VALUE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY Or KEY_CREATE_LINK) And (Not SYNCHRONIZE)
    Const KEY_EXECUTE = True ' Equivalent to KEY_READ)

    'Reg Error Codes...
    Const ERROR_SUCCESS As Short = 0
    Const ERROR_BADDB As Short = 1
    Const ERROR_BADKEY As Short = 2 'Failed to open key
    Const ERROR_CANTOPEN As Short = 3 'Failed to get key information
    Const ERROR_CANTREAD As Short = 4 'Failed to read value
    Const ERROR_CANTWRITE As Short = 5 'Failed to set value
    Const ERROR_OUTOFMEMORY As Short = 6
    Const ERROR_INVALID_PARAMETER As Short = 7
    Const ERROR_ACCESS_DENIED As Short = 8

    'Reg Value Type constants...
    'REG_BINARY = 3
    'REG_DWORD = 4
    Const REG_SZ As Short = 1

    Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
    Private Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurity As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    Private Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByVal dwType As Integer, ByVal lpData As String, ByVal cbData As Integer) As Integer
    Private Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
    Private Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal hKey As Integer, ByVal lpValueName As String) As Integer

    ''' <summary>
    ''' Returns the stored value as a string, or FAIL_GET when the value is missing, empty, or any
    ''' step raises an error. For example, R_USER with M_SECTION_REZ_U reads under
    ''' CurrentUser\Software\VB and VBA Program Settings\ followed by that section path.
    ''' </summary>
    Public Function GetRegSetting(ByRef intKey As Short, ByRef strSection As String, ByRef strKey As String) As String

        On Error GoTo GetError

        'Default value
        GetRegSetting = FAIL_GET

        'Variables
        Dim x As Microsoft.Win32.RegistryKey
        Dim rKey As Microsoft.Win32.RegistryKey
        Dim tmp As String
        Dim regVal As Object

        Dim r As Integer
        Dim regSect As String

        ' Any selector other than R_MACHINE or R_USER leaves r at 0 and regSect empty, so the
        ' section path is used as given under LocalMachine.
        Select Case intKey
            Case R_MACHINE
                r = HKEY_LOCAL_MACHINE
                regSect = "Software\"
            Case R_USER
                r = HKEY_CURRENT_USER
                regSect = "Software\VB and VBA Program Settings\"
        End Select

        regSect = regSect & strSection

        If r = HKEY_CURRENT_USER Then rKey = Microsoft.Win32.Registry.CurrentUser Else rKey = Microsoft.Win32.Registry.LocalMachine

        ' CreateSubKey opens the key or creates it if absent, so even a read leaves the section
        ' path in place; any error here, such as being denied access, lands in GetError.
        x = rKey.CreateSubKey(regSect)

        regVal = x.GetValue(strKey)
        tmp = CStr(regVal)

        ' A missing value is written back as an empty string so the name exists for later reads.
        ' With Option Strict Off the late-bound comparison also treats an empty string as equal to
        ' Nothing, so both cases end with tmp empty.
        If regVal = Nothing Then
            tmp = ""
            x.SetValue(strKey, tmp)
        End If

        ' Only a non-empty value replaces the FAIL_GET default, so callers cannot tell an empty
        ' setting from a failed read.
        If tmp.Length > 0 Then GetRegSetting = tmp

        x.Close()
        rKey.Close()
        regVal = Nothing

        Exit Function

' Every runtime error in the function shows a message box and returns FAIL_GET, so callers never
' see an exception.
GetError:

        MsgBox("error getting registry value: F9z")
        GetRegSetting = FAIL_GET

    End Function

    ''' <summary>
    ''' Writes strSetting and returns True only when reading it back gives the same string; any
    ''' error returns False without a message.
    ''' </summary>
    Public Function SaveRegSettingOk(ByRef intKey As Short, ByRef strSection As String, ByRef strKey As String, ByRef strSetting As String) As Boolean

        On Error GoTo SaveError

        'Default value
        SaveRegSettingOk = False

        'Variables
        Dim x As Microsoft.Win32.RegistryKey
        Dim rKey As Microsoft.Win32.RegistryKey

        Dim lRegResult As Integer
        Dim lValueType As Integer
        Dim retVal As Object

        Dim r As Integer
        Dim regSect As String

        Select Case intKey
            Case R_MACHINE
                r = HKEY_LOCAL_MACHINE
                regSect = "Software\"
            Case R_USER
                r = HKEY_CURRENT_USER
                regSect = "Software\VB and VBA Program Settings\"
        End Select

        regSect = regSect & strSection

        'Create
        If r = HKEY_CURRENT_USER Then rKey = Microsoft.Win32.Registry.CurrentUser Else rKey = Microsoft.Win32.Registry.LocalMachine

        ' OpenSubKey with write access returns Nothing when the section key does not exist, so the
        ' next SetValue raises an error and the function returns False. Calling GetRegSetting for
        ' the same section first creates the key.
        x = rKey.OpenSubKey(regSect, True)

        'Add
        x.SetValue(strKey, strSetting)

        retVal = x.GetValue(strKey)

        ' Read-back check: under Option Strict Off the Object is compared with the string
        ' late-bound, so a matching value sets the result to True and any other value leaves it
        ' False.
        If retVal = strSetting Then SaveRegSettingOk = True

        x.Close()
        rKey.Close()
        retVal = Nothing

        Exit Function

' The False set at entry stands, and no message is shown, unlike GetError in GetRegSetting.
SaveError:

    End Function

End Module
