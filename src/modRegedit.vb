' Wraps Windows registry access in functions that take one of the HKEY_ root constants and a
' subkey path, open that key, then read, write, enumerate or delete, close it, and return 0 on
' success or an error code. Two families do the same jobs. The plain functions call advapi32 on
' raw integer handles and return Win32 codes. The V2 functions map the root constant to a
' My.Computer.Registry hive and return -1 when they cannot open the key, or Err.Number after a
' runtime error. OpenRegKey is the shared open step for the native setters, GetRegEnumKey and both
' DeleteRegValue variants, and it creates a missing key, so those calls can leave a new empty key
' behind.
Option Compare Text
Option Explicit On
Module modRegedit

    ''' <summary>
    ''' Receives a key's last-write time from RegQueryInfoKey and RegEnumKeyEx as two 32-bit halves;
    ''' no function in this module reads the fields.
    ''' </summary>
    Private Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    '*** Predefined Value Types.
    Public Const HKEY_DYN_DATA As Integer = &H80000006
    ''' <summary>
    ''' These root values serve twice: the native functions pass them straight to advapi32 as
    ''' predefined key handles, and the V2 functions use them only as Select Case selectors, so any
    ''' other value leaves the managed key Nothing.
    ''' </summary>
    Public Const HKEY_CURRENT_CONFIG As Integer = &H80000005
    Public Const HKEY_USERS As Integer = &H80000003
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000

    ''' <summary>
    ''' Every native open here asks for full access, so a key the process may only read fails to
    ''' open with the API's access code instead of opening read-only.
    ''' </summary>
    Private Const KEY_ALL_ACCESS As Integer = &H2003F '(&H20000 Or &H3F)
    Private Const ERROR_SUCCESS As Short = 0
    Private Const ERROR_FILE_NOT_FOUND As Short = 2&
    Private Const ERROR_ACCESS_DENIED As Short = 5&
    Private Const ERROR_INVALID_HANDLE As Short = 6&
    Private Const ERROR_BAD_NETPATH As Short = 53
    Private Const ERROR_BAD_PATHNAME As Short = 161
    Private Const ERROR_LOCK_FAILED As Short = 167
    Private Const ERROR_BADKEY As Short = 1010&
    Private Const ERROR_REGISTRY_CORRUPT As Short = 1015&
    Private Const ERROR_DLL_INIT_FAILED As Short = 1114&
    Private Const ERROR_UNSUPPORTED_TYPE As Short = 1630

    Private Const REG_CREATED_NEW_KEY As Integer = &H1
    Private Const REG_OPENED_EXISTING_KEY As Integer = &H2

    '*** RegCreate/OpenKeyEx "options" parameter values
    Private Const REG_OPTION_NON_VOLATILE As Short = 0

    '*** Registry value types
    Private Const REG_SZ As Short = 1
    ''' <summary>
    ''' The type numbers choose the RegQueryValueEx overload in GetRegEnumValue and drive the type
    ''' checks in the native getters; REG_EXPAND_SZ and other types have no constant here, so such
    ''' values match none of the cases.
    ''' </summary>
    Private Const REG_BINARY As Short = 3
    Private Const REG_DWORD As Short = 4

    Public strSelNodeName As String

    '*** 取得根鍵下的所有子項目鍵名.
    Private Declare Function RegQueryInfoKey Lib "advapi32.dll" Alias "RegQueryInfoKeyA" (ByVal hKey As Integer, ByVal lpClass As String, ByRef lpcbClass As Integer, ByVal lpReserved As Integer, ByRef lpcSubKeys As Integer, ByRef lpcbMaxSubKeyLen As Integer, ByRef lpcbMaxClassLen As Integer, ByRef lpcValues As Integer, ByRef lpcbMaxValueNameLen As Integer, ByRef lpcbMaxValueLen As Integer, ByRef lpcbSecurityDescriptor As Integer, ByRef lpftLastWriteTime As FILETIME) As Integer

    '*** 枚舉出指定的根鍵下的所有子項目鍵名.
    Private Declare Function RegEnumKeyEx Lib "advapi32.dll" Alias "RegEnumKeyExA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpName As String, ByRef lpcbName As Integer, ByVal lpReserved As Integer, ByVal lpClass As String, ByRef lpcbClass As Integer, ByRef lpftLastWriteTime As FILETIME) As Integer
    ''' <summary>
    ''' lpData is an IntPtr rather than a buffer so GetRegEnumValue can pass IntPtr.Zero and learn
    ''' only each value's name, type and data size.
    ''' </summary>
    Private Declare Function RegEnumValue Lib "advapi32.dll" Alias "RegEnumValueA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpValueName As String, ByRef lpcbValueName As Integer, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As IntPtr, ByRef lpcbData As Integer) As Integer

    '*** 刪除子項目鍵值.
    Private Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal hKey As Integer, ByVal lpValueName As String) As Integer

    '*** 刪除子項目鍵.
    Private Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer

    '*** 打開指定的鍵.
    Private Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    ''' <summary>
    ''' The three declarations share one alias and differ only in lpData, and VB picks one from the
    ''' argument type. The String form lets the API fill a preallocated ANSI buffer, with lpcbData
    ''' going in as the buffer size and coming out as the bytes written.
    ''' </summary>
    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As String, ByRef lpcbData As Integer) As Integer
    '*** Binary data goes to the bytes from lpData on, and a DWORD to the Integer itself.
    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Byte, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Integer, ByRef lpcbData As Integer) As Integer

    '*** 讀寫元素鍵值.
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As String, ByVal cbData As Integer) As Integer
    ''' <summary>
    ''' As with the queries, the lpData type picks the overload: a Byte argument passes the first
    ''' array element so the API reads cbData bytes from there, and an Integer passes its own four
    ''' bytes for REG_DWORD.
    ''' </summary>
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As Byte, ByVal cbData As Integer) As Integer
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As Integer, ByVal cbData As Integer) As Integer
    '*** 關閉鍵句柄.
    Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
    ''' <summary>
    ''' RegCreateKey opens the key if it exists or creates it; OpenRegKey calls it only after an
    ''' open fails with ERROR_FILE_NOT_FOUND.
    ''' </summary>
    Private Declare Function RegCreateKey Lib "advapi32.dll" Alias "RegCreateKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer

    ''' <summary>
    ''' Fills strEnvNames and strEnvValues index for index with the values under the key and sets
    ''' intCount to their number. Returns 0 on success, -1 when the key opens but holds no values,
    ''' and otherwise the failing API code. String data comes back with trailing NULs removed,
    ''' binary and DWORD data as a hex string, and any other type as an empty string.
    ''' </summary>
    Public Function GetRegEnumValue(ByVal RootKeyName As Integer, ByVal SubKey As String, ByRef strEnvNames() As String, ByRef strEnvValues() As String, ByRef intCount As Short) As Integer

        Dim strBuffer As String
        Dim lngKeyHandle As Integer
        Dim lngValueNameSize As Integer
        Dim lngValueNameLen As Integer
        Dim lngValueType As Integer
        Dim bytDataBuffer() As Byte
        Dim lngBufSize As Integer

        Dim lReturn As Integer
        Dim n As String
        Dim intgCounts As Integer
        Dim lngIndex As Integer
        Dim i As Short
        Dim strE$

        GetRegEnumValue = -1
        lReturn = RegOpenKeyEx(RootKeyName, SubKey, 0, KEY_ALL_ACCESS, lngKeyHandle)
        If lReturn <> 0 Then GoTo MyEnd
        Dim strTemp As String = 0

        Dim lpcbClass As Integer = 0
        Dim lpReserved As Integer = 0
        Dim lpcSubKeys As Integer = 0
        Dim lpcbMaxSubKeyLen As Integer = 0
        Dim lpcbMaxClassLen As Integer = 0
        Dim lpcbMaxValueLen As Integer = 0
        Dim lpcbSecurityDescriptor As Integer = 0
        Dim lpftLastWriteTime As FILETIME

        ' Only two outputs matter: intgCounts receives the number of values, and lngValueNameLen
        ' the longest value name in characters, which sizes the name argument of each RegEnumValue
        ' call.
        lReturn = RegQueryInfoKey(lngKeyHandle, strTemp, lpcbClass, _
                                  lpReserved, lpcSubKeys, _
                                  lpcbMaxSubKeyLen, lpcbMaxClassLen, _
                                  intgCounts, lngValueNameLen, _
                                  lpcbMaxValueLen, _
                                  lpcbSecurityDescriptor, _
                                  lpftLastWriteTime)

        If lReturn <> 0 Then GoTo MyEnd

        lngIndex = 0

        ' intCount is set before the empty check, so a key with no values returns -1 with intCount
        ' 0 and the arrays left as the caller passed them; CShort raises an OverflowException
        ' above 32767 values.
        intCount = CShort(intgCounts)
        If intgCounts > 0 Then
            ReDim strEnvNames(intgCounts - 1)
            ReDim strEnvValues(intgCounts - 1)
        Else
            RegCloseKey(lngKeyHandle)
            GetRegEnumValue = -1
            Return GetRegEnumValue
        End If
        Do While lngIndex <= intgCounts - 1
            ' The name size is reset on every pass because RegEnumValue overwrites it with the
            ' length of the name it returned; the +1 leaves room for the terminating NUL inside
            ' the larger 1024-character buffer.
            lngValueNameSize = lngValueNameLen + 1
            strBuffer = New String(Chr(0), 1024)

            ' No data buffer is passed, so the call only sets lngBufSize to the value's data size.
            lReturn = RegEnumValue(lngKeyHandle, lngIndex, strBuffer, lngValueNameSize, 0, lngValueType, IntPtr.Zero, lngBufSize)
            If lReturn <> 0 Then
                If lReturn = 234 Then Resume Next
                GoTo MyEnd
            End If
            ' lngValueNameSize now holds the name length without its NUL, so Left trims the buffer
            ' to the bare name: a four-character name comes back with size 4 and the remaining
            ' NULs are dropped.
            strBuffer = Left(strBuffer, lngValueNameSize)
            '
            ' Retrieve the value names and data for each value:
            ' 
            n = New String(Chr(0), lngBufSize)
            ' Both buffers take the byte count the size-only call reported, so the query that
            ' follows asks for exactly the stored size.
            bytDataBuffer = New Byte(lngBufSize - 1) {}

            ' The value is read again by name with the overload that matches its type; for any
            ' other type no query runs, lReturn stays 0 from the enumeration, and the value is
            ' stored as an empty string.
            Select Case lngValueType
                Case REG_SZ
                    lReturn = RegQueryValueEx(lngKeyHandle, strBuffer, 0, lngValueType, n, lngBufSize)
                Case REG_BINARY, REG_DWORD
                    lReturn = RegQueryValueEx(lngKeyHandle, strBuffer, 0, lngValueType, bytDataBuffer(0), lngBufSize)
            End Select
            If lReturn <> 0 Then GoTo MyEnd

            Select Case lngValueType
                Case REG_SZ
                    ' Walks back from the last character. Each NUL moves the cut point left, and
                    ' the first non-NUL character stops the walk. For example, "abc" stored with
                    ' one NUL has lngBufSize 4 and gives strE = "abc". Data whose last character
                    ' is not NUL leaves strE as it was before the loop.
                    For i = lngBufSize To 1 Step -1
                        If Asc(Mid(n, i, 1)) = 0 Then
                            strE = Left(n, i - 1)
                        Else
                            Exit For
                        End If
                    Next i
                Case REG_BINARY, REG_DWORD
                    ' Bytes are emitted from last to first, two hex digits each, so little-endian
                    ' storage reads as a number: a DWORD of 298 is stored as 2A 01 00 00 and
                    ' becomes "0000012A".
                    For i = lngBufSize - 1 To 0 Step -1
                        ' Hex gives a single digit below 16, so those bytes get a leading zero,
                        ' and 5 becomes "05".
                        If (bytDataBuffer(i) >= 16) Then
                            strE = strE + Hex(bytDataBuffer(i))
                        Else
                            strE = strE + "0" + Hex(bytDataBuffer(i))
                        End If
                    Next i
            End Select

            strEnvNames(lngIndex) = strBuffer
            strEnvValues(lngIndex) = strE
            lngIndex = lngIndex + 1
            ' strE is cleared on each pass because the binary branch appends to it, and leftover
            ' text would run into the next value.
            Erase bytDataBuffer
            strE = ""
        Loop
        '
        ' Everything worked.
        ' 
        GetRegEnumValue = 0
        '
        ' Close the key and return:
        ' 
        RegCloseKey(lngKeyHandle)
        Exit Function

' API failures jump here with lReturn holding the code, which becomes the return value; the handle
' is closed on this path too.
MyEnd:
        '
        ' Close key and return:
        ' 
        GetRegEnumValue = lReturn

        RegCloseKey(lngKeyHandle)

    End Function

    ''' <summary>
    ''' Does the same enumeration through the managed registry API. Returns -1 when the root
    ''' constant is unknown, the key cannot be opened, or the key has no values, and 0 otherwise.
    ''' Each value is converted with CStr, so a DWORD of 298 comes back as "298" rather than hex.
    ''' Errors raised inside the managed calls are not caught here and reach the caller as
    ''' exceptions.
    ''' </summary>
    Public Function GetRegEnumValueV2(ByVal RootKeyName As Integer, ByVal SubKey As String, ByRef strEnvNames() As String, ByRef strEnvValues() As String, ByRef intCount As Short) As Integer

        Dim rk As Microsoft.Win32.RegistryKey
        Dim intValueCount As Integer
        Dim i As Integer
        Dim strValueNames(), str As String

        'Pour Vérifier l'existence d'une clé 
        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                ' The second argument True opens the key writable, so a key the process may only
                ' read fails here.
                rk = My.Computer.Registry.DynData.OpenSubKey(SubKey, True)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rk = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKey, True)
            Case HKEY_USERS '&H80000003
                rk = My.Computer.Registry.Users.OpenSubKey(SubKey, True)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rk = My.Computer.Registry.LocalMachine.OpenSubKey(SubKey, True)
            Case HKEY_CURRENT_USER '&H80000001
                rk = My.Computer.Registry.CurrentUser.OpenSubKey(SubKey, True)
            Case HKEY_CLASSES_ROOT '&H80000000
                rk = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKey, True)
        End Select

        ' rk stays Nothing both for a missing key and for a root value that none of the cases
        ' match.
        If rk Is Nothing Then
            Return -1
        End If

        i = 0
        intValueCount = rk.ValueCount

        intCount = CShort(intValueCount)

        If intValueCount > 0 Then
            ReDim strEnvNames(intValueCount - 1)
            ReDim strEnvValues(intValueCount - 1)
        Else
            rk.Close()
            Return -1
        End If

        ' The names come from GetValueNames and the loop runs to ValueCount, both read from the
        ' same open key, so index i pairs each name with its value.
        strValueNames = rk.GetValueNames()

        Do While i <= intValueCount - 1
            str = strValueNames(i)
            strEnvNames(i) = str
            strEnvValues(i) = CStr(rk.GetValue(str))
            i = i + 1
        Loop
        rk.Close()

        Return 0

    End Function

    ''' <summary>
    ''' Returns the subkey names as an Object holding a string array, or DBNull.Value when there are
    ''' none. The function has no declared type, so it returns Object, and when OpenRegKey fails the
    ''' return value is never assigned and stays Nothing. Because OpenRegKey creates a missing key,
    ''' asking for the subkeys of a path that does not exist creates it and returns DBNull.Value.
    ''' </summary>
    Public Function GetRegEnumKey(ByVal RootKeyName As Integer, ByVal SubKeyName As String)

        Dim lngKeyHandle As Integer
        Dim lReturn As Integer
        Dim strBuffer As String
        Dim lngBufferSize As Integer
        Dim strSubKeys As Object
        Dim lngSubKeyCount As Integer
        Dim udtLastWriteTime As FILETIME
        '
        ' Open the key:
        ' 
        lReturn = OpenRegKey(RootKeyName, SubKeyName, lngKeyHandle)
        If lReturn <> 0 Then GoTo MyEnd

        ' strSubKeys starts with one slot and grows through ReDim Preserve to exactly
        ' lngSubKeyCount + 1 entries as each name arrives.
        ReDim strSubKeys(0)
        lngSubKeyCount = 0
        '
        ' Enumerate the subkeys. We'll keep calling the
        ' RegEnumKeyEx() API until it returns an error, which
        ' would basically just indicate that we've enumerated
        ' all the subkeys.
        ' 
        Do
            ' The size is reset before each call because RegEnumKeyEx replaces it with the length
            ' of the name it wrote.
            lngBufferSize = 1024
            strBuffer = Space(lngBufferSize)
            lReturn = RegEnumKeyEx( _
                                   lngKeyHandle, _
                                   lngSubKeyCount, _
                                   strBuffer, _
                                   lngBufferSize, _
                                   0, _
                                   0, _
                                   0, _
                                   udtLastWriteTime)

            ' The loop stops on the size, not on lReturn: a call that leaves lngBufferSize at
            ' 1024, reporting no name length, ends the enumeration.
            If lngBufferSize = 1024 Then Exit Do

            ReDim Preserve strSubKeys(lngSubKeyCount)

            strSubKeys(lngSubKeyCount) = Left(strBuffer, lngBufferSize)

            ' lngSubKeyCount is also the index for the next call, and the Loop While test caps the
            ' result at 1025 names.
            lngSubKeyCount = lngSubKeyCount + 1
        Loop While (lngSubKeyCount <= 1024)


        ' DBNull.Value, not an empty array, marks the no-subkeys case, so callers must test for it
        ' before indexing.
        If lngSubKeyCount = 0 Then
            GetRegEnumKey = System.DBNull.Value
        Else
            GetRegEnumKey = strSubKeys
        End If

        RegCloseKey(lngKeyHandle)

        Exit Function

MyEnd:
        RegCloseKey(lngKeyHandle)

    End Function

    '*** 刪除指定項目下的值.
    Public Function DeleteRegValue(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String) As Integer
        ' Deletes one value and returns 0 or the API code from the open or the delete. Because the
        ' key is opened through OpenRegKey, a missing key is created first, the delete then fails
        ' with the API's not-found code, and the new empty key remains.
        Dim lngKeyHandle As Integer
        Dim lReturn As Integer

        '
        ' Open the key:
        ' 
        lReturn = OpenRegKey(RootKeyName, SubKeyName, lngKeyHandle)
        If lReturn <> 0 Then GoTo MyEnd

        '
        ' Delete the value:
        ' 
        lReturn = RegDeleteValue(lngKeyHandle, ValueName)
        If lReturn <> 0 Then GoTo MyEnd

        '
        ' Everything worked: 
        ' 
        DeleteRegValue = 0

        RegCloseKey(lngKeyHandle)
        Exit Function

MyEnd:
        '
        ' Return error value:
        ' 
        DeleteRegValue = lReturn

        RegCloseKey(lngKeyHandle)

    End Function

    '*** 刪除指定項目下的值.
    Public Function DeleteRegValueV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String) As Integer
        ' Deletes one value through the managed API and returns 0, or -1 when the root is unknown
        ' or the key cannot be opened. RegistryKey.DeleteValue called with only a name throws when
        ' the value does not exist, and nothing here catches it, so that case reaches the caller
        ' as an exception.
        Dim lngKeyHandle As Integer
        Dim lReturn As Integer
        Dim rkey As Microsoft.Win32.RegistryKey
        '
        ' Open the key:
        ' 
        lReturn = OpenRegKey(RootKeyName, SubKeyName, lngKeyHandle)
        ' Opening through OpenRegKey and closing at once has one lasting effect: a missing key is
        ' created, so the managed open below finds it.
        RegCloseKey(lngKeyHandle)

        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
        End Select

        If rkey Is Nothing Then
            Return -1
        End If

        rkey.DeleteValue(ValueName)
        rkey.Close()

        Return 0

    End Function

    '*** 刪除指定的項目.
    Public Function DeleteRegKey(ByVal RootKeyName As Integer, ByVal SubKeyName As String) As Integer
        ' Passes the root constant itself as the parent handle, so SubKeyName is a path under that
        ' root; returns 0 or the RegDeleteKey code. RegDeleteKey removes only a key without
        ' subkeys, so a key with children returns an error and stays.
        Dim lReturn As Integer

        '
        ' Delete the key:
        ' 
        lReturn = RegDeleteKey(RootKeyName, SubKeyName)
        If lReturn <> 0 Then GoTo MyEnd

        '
        ' Everything worked:
        ' 
        DeleteRegKey = 0

        Exit Function

MyEnd:
        '
        ' Return error value:
        ' 
        DeleteRegKey = lReturn

    End Function

    '*** 刪除指定的項目.
    Public Function DeleteRegKeyV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String) As Integer
        ' First checks that the key opens writable through the managed API and returns -1 if it
        ' does not. It then closes that key and deletes with the same native call as DeleteRegKey,
        ' returning 0 or that call's code.
        Dim lReturn As Integer
        Dim rkey As Microsoft.Win32.RegistryKey

        'Pour Vérifier l'existence d'une clé 
        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
        End Select

        If rkey Is Nothing Then
            Return -1
        End If
        rkey.Close()

        '
        ' Delete the key:
        ' 
        lReturn = RegDeleteKey(RootKeyName, SubKeyName)
        If lReturn <> 0 Then GoTo MyEnd

        '
        ' Everything worked:
        ' 
        DeleteRegKeyV2 = 0

        Exit Function

MyEnd:
        '
        ' Return error value:
        ' 
        DeleteRegKeyV2 = lReturn

    End Function

    '*** 判斷指定的項目是否己存在.(要判斷是否為"根項"下的項時，參敷"RootKeyName"否則為空)
    Public Function ExistRegKey(ByVal RootKeyName As Integer, ByVal SubKeyName As String) As Boolean
        '如果在全域變數"Public"中聲明變數時，留空.
        Dim lngKeyHandle As Integer
        ' Only ERROR_FILE_NOT_FOUND produces False. Every other result, success or another error
        ' such as access denied (5), falls through to True, so a key that exists but cannot be
        ' opened with full access still reports True.
        Dim lReturn As Integer
        '
        ' Try to open the key:
        ' 
        lReturn = RegOpenKeyEx(RootKeyName, SubKeyName, 0, KEY_ALL_ACCESS, lngKeyHandle)
        '
        ' Is the key missing?
        ' 
        If lReturn <> 0 Then

            If lReturn = ERROR_FILE_NOT_FOUND Then
                ExistRegKey = False
                '
                ' Close key handle and return.
                ' 
                RegCloseKey(lngKeyHandle)
                ' The jump skips the True assignment and goes straight to the exit, so the False
                ' set above is what gets returned.
                GoTo 1
            End If

        End If
        '
        ' KEY is Exist.
        ' 
        ExistRegKey = True
        '
        ' Close key and return:
        ' 
        RegCloseKey(lngKeyHandle)

1:
        Exit Function

MyEnd:
        ' 
        ' That's all.
        ' 
    End Function

    '*** 打開RegEdit下的主鍵項目
    Private Function OpenRegKey(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByRef lngHKey As Integer) As Integer

        ' Opens the key with full access and creates it with RegCreateKey only when the open fails
        ' with ERROR_FILE_NOT_FOUND. On success lngHKey holds the open handle, which the caller
        ' must close. On any failure lngHKey is set to 0 and the API code is returned.
        Dim lResult As Integer
        '
        ' Open the key:
        ' 
        lResult = RegOpenKeyEx(RootKeyName, SubKeyName, 0, KEY_ALL_ACCESS, lngHKey)

        '
        ' Is the key missing?
        ' 
        If lResult <> ERROR_SUCCESS Then
            '
            ' If the key is not there, just create the key.
            ' 
            If lResult = ERROR_FILE_NOT_FOUND Then   '=yes, create it:

                lResult = RegCreateKey(RootKeyName, SubKeyName, lngHKey)

                ' Creation can fail with its own code, and that code is returned instead of the
                ' earlier not-found.
                If lResult <> ERROR_SUCCESS Then GoTo MyEnd

            Else

                GoTo MyEnd

            End If
        End If

        OpenRegKey = 0
        Exit Function

MyEnd:
        '
        ' Return error value:
        ' 
        lngHKey = 0

        OpenRegKey = lResult

    End Function

    '*** 設置字符串value.(如果不存在，則創建)
    Public Function SetRegString(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByVal KeyValue As String) As Integer

        ' Writes KeyValue as a REG_SZ value, creating the key if needed, and returns 0 or the API
        ' code. cbData comes from HLEN, which counts characters with a negative Asc as two, so the
        ' terminating NUL is not counted: "abc" is written with cbData 3.
        Dim lKeyHandle As Integer
        Dim lError As Integer

        '
        ' Open key names as needed:
        ' 
        lError = OpenRegKey(RootKeyName, SubKeyName, lKeyHandle)

        If lError <> 0 Then GoTo MyEnd

        '
        ' Write the data and close the key:
        ' 
        lError = RegSetValueEx(lKeyHandle, ValueName, 0, REG_SZ, KeyValue, HLEN(KeyValue))

        If lError <> 0 Then GoTo MyEnd

        SetRegString = 0
        RegCloseKey(lKeyHandle)
        Exit Function

MyEnd:

        SetRegString = lError

        RegCloseKey(lKeyHandle)

    End Function

    ''' <summary>
    ''' Opens the key writable, or creates it when OpenSubKey returns Nothing, then writes KeyValue
    ''' as a String value. A KeyValue of Nothing writes nothing yet still returns 0. -1 comes back
    ''' when no case matches the root or the key could be neither opened nor created.
    ''' </summary>
    Public Function SetRegStringV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByVal KeyValue As String) As Integer

        Dim rkey As Microsoft.Win32.RegistryKey

        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.DynData.CreateSubKey(SubKeyName)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.CurrentConfig.CreateSubKey(SubKeyName)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.Users.CreateSubKey(SubKeyName)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.LocalMachine.CreateSubKey(SubKeyName)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.CurrentUser.CreateSubKey(SubKeyName)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.ClassesRoot.CreateSubKey(SubKeyName)
        End Select

        'Pour Vérifier l'existence d'une clé 
        If rkey Is Nothing Then
            Return -1
        End If

        If KeyValue Is Nothing = False Then
            rkey.SetValue(ValueName, KeyValue, Microsoft.Win32.RegistryValueKind.String)
        End If
        rkey.Close()

        Return 0

    End Function

    '*** V返回字符串的長度.(這個長度不是字節)
    Private Function ULength(ByVal strData As String) As Integer

        ' Counts the width of strData in units, two for each character whose Asc is negative and
        ' one for the rest, so "abc" gives 3; it is the Integer counterpart of HLEN.
        Dim i As Integer
        Dim n As Integer

        n = 0
        For i = 1 To Len(strData)
            If Asc(Mid(strData, i, 1)) < 0 Then
                n = n + 2
            Else
                n = n + 1
            End If
        Next i
        ULength = n
        Exit Function

    End Function

    ''' <summary>
    ''' Reads a REG_SZ value into KeyValue and returns 0. On failure KeyValue is set to "" and the
    ''' return is the API code, ERROR_UNSUPPORTED_TYPE for a non-string value, or Err.Number after a
    ''' runtime error. The key is opened with RegOpenKeyEx, not OpenRegKey, so reading never creates
    ''' a key.
    ''' </summary>
    Public Function GetRegString(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue As String) As Integer

        Dim lResult As Integer
        Dim lValueType As Integer
        Dim lBuffer As String
        Dim lDataBufferSize As Integer
        Dim lOpenHKey As Integer
        '
        ' Determine the value of a key.
        '
        On Error GoTo MyEnd

        lResult = RegOpenKeyEx(RootKeyName, SubKeyName, 0, KEY_ALL_ACCESS, lOpenHKey)

        If lResult <> 0 Then GoTo MyEnd

        ' The buffer holds 1024 characters; stored data larger than that makes the query fail with
        ' the API's code, which is returned.
        lDataBufferSize = 1024
        lBuffer = New String(Chr(0), lDataBufferSize)

        lResult = RegQueryValueEx(lOpenHKey, ValueName, 0, lValueType, lBuffer, lDataBufferSize)

        '
        ' Is the type of value what we're expecting (a string)?
        ' 
        If lResult <> 0 Then GoTo MyEnd

        ' Only REG_SZ is accepted; REG_EXPAND_SZ and REG_MULTI_SZ also hold text but are rejected
        ' with ERROR_UNSUPPORTED_TYPE.
        If lValueType <> REG_SZ Then lResult = ERROR_UNSUPPORTED_TYPE : GoTo MyEnd

        ' After the call lDataBufferSize is the byte count written, terminator included. HMID cuts
        ' that many characters and Replace drops the NULs, so "abc" arrives with size 4 and
        ' becomes "abc". A size of 0 or 1 (nothing, or only the NUL) yields "".
        If lDataBufferSize > 1 Then
            KeyValue = Replace(HMID(lBuffer, 1, CShort(lDataBufferSize)), Chr(0), "")
        Else
            KeyValue = ""
        End If

        GetRegString = 0
        RegCloseKey(lOpenHKey)
        Exit Function

MyEnd:
        ' KeyValue is cleared on every failure path, so a failed read never hands back the
        ' buffer's text.
        KeyValue = ""

        ' Failures detected from API return codes or from the type check reach here without an
        ' exception and return that code; a runtime exception returns Err.Number.
        If Err.Number <> 0 Then lResult = Err.Number
        GetRegString = lResult

        RegCloseKey(lOpenHKey)

    End Function

    ''' <summary>
    ''' Reads a value through the managed API without expanding environment names. Returns -1 when
    ''' the root is unknown or the key is missing, 0 on success, and Err.Number after a runtime
    ''' error. A missing value gives "" through the GetValue default, and a value of another type is
    ''' turned into text by CStr, so a DWORD of 7 reads as "7".
    ''' </summary>
    Public Function GetRegStringV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue As String) As Integer
        Dim rkey As Microsoft.Win32.RegistryKey
        '
        ' Determine the value of a key.
        ' 
        On Error GoTo MyEnd

        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
        End Select

        'Pour Vérifier l'existence d'une clé 
        If rkey Is Nothing Then
            Return -1

        End If

        If rkey Is Nothing = False Then
            KeyValue = CStr(rkey.GetValue(ValueName, "", Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames))
        End If

        ' HMID over the full length returns the text unchanged, and Replace then removes embedded
        ' NULs, so "a", NUL, "b" comes back as "ab".
        If KeyValue.Length >= 1 Then
            KeyValue = Replace(HMID(KeyValue, 1, KeyValue.Length), Chr(0), "")
        Else
            KeyValue = ""
        End If

        rkey.Close()
        Return 0

' Reached only through On Error, since the success path returns above; KeyValue is cleared and
' rkey is closed if it was opened.
MyEnd:
        KeyValue = ""
        GetRegStringV2 = Err.Number
        If Not rkey Is Nothing Then rkey.Close()

    End Function

    ''' <summary>
    ''' Returns the width of strData as a Short, counting two for each character whose Asc is
    ''' negative and one for every other, so "ab" gives 2. Under On Error Resume Next, an error
    ''' inside the loop moves on to the next statement instead of stopping the count.
    ''' </summary>
    Public Function HLEN(ByRef strData As String) As Short
        Dim i, nLen As Short
        '異常処理
        On Error Resume Next

        '変数初期化
        nLen = 0
        For i = 1 To Len(strData)
            If Asc(Mid(strData, i, 1)) < 0 Then
                nLen = nLen + 2
            Else
                nLen = nLen + 1
            End If
        Next i
        HLEN = nLen
        Exit Function

ErrorHandler:
    End Function

    ''' <summary>
    ''' Both StrConv calls use VbStrConv.None and leave the text as it is, so the result equals
    ''' Mid(strData, intStart, intLen), a character-based slice from 1-based intStart: HMID("abcd",
    ''' 2, 2) gives "bc".
    ''' </summary>
    Public Function HMID(ByRef strData As String, ByRef intStart As Short, ByRef intLen As Short) As String
        HMID = StrConv(Mid(StrConv(strData, VbStrConv.None, 0), intStart, intLen), VbStrConv.None, 0)
    End Function

    '****************************************************************
    '  関数名  : HLenB
    '  機能    :文字列変数のバイトの長さを返す
    '  返り値  : サイズ(バイト)
    '  備考    :漢字対応
    '****************************************************************
    Public Function HLenB(ByRef strData As String) As Short
        ' Returns the number of bytes System.Text.Encoding.Default needs for strData, not its
        ' character count, so a character that encodes to two bytes adds 2; CShort raises an
        ' OverflowException above 32767.
        HLenB = CShort(System.Text.Encoding.Default.GetByteCount(strData))
    End Function

    '*** 求得字符串長度.(這個長度不是字節.)
    Private Function ULeft(ByVal strValue As String, ByVal lngSize As Integer) As String

        ' Returns the shortest prefix of strValue whose width, counted as in HLEN, equals lngSize
        ' exactly, so ULeft("abcd", 2) gives "ab". If the running count steps over lngSize because
        ' a two-unit character straddles it, or never reaches it, the whole string is returned.
        Dim i As Short
        Dim n As Integer

        n = 0
        For i = 1 To Len(strValue)

            If Asc(Mid(strValue, i, 1)) < 0 Then
                n = n + 2
            Else
                n = n + 1
            End If

            If n = lngSize Then
                ULeft = Left(strValue, i)
                Exit Function
            End If

        Next i

        ULeft = strValue

    End Function

    '*** 設置字節值value.(如果不存在，則創建)
    Public Function SetRegBinary(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue() As Byte) As Integer

        ' Writes the whole KeyValue array as REG_BINARY, creating the key if needed, and returns 0
        ' or the API code. KeyValue(0) passed ByRef gives the API the start of the array and
        ' lValueLength the byte count, so a 3-byte array is written with length 3; the array needs
        ' at least one element.
        Dim lKeyHandle As Integer
        Dim lError As Integer
        Dim lValueLength As Integer
        '
        ' Open key names as needed:
        ' 
        lError = OpenRegKey(RootKeyName, SubKeyName, lKeyHandle)

        ' A nonzero Integer is True here, so this is the same test as lError <> 0 in the other
        ' functions.
        If lError Then GoTo MyEnd
        lValueLength = UBound(KeyValue) + 1

        ' Write the data and close the key:
        lError = RegSetValueEx(lKeyHandle, ValueName, 0, REG_BINARY, KeyValue(0), lValueLength)

        If lError Then GoTo MyEnd

        SetRegBinary = 0

        RegCloseKey(lKeyHandle)

        Exit Function

MyEnd:
        '
        ' Return the error value:
        ' 
        SetRegBinary = lError

        RegCloseKey(lKeyHandle)

    End Function

    '*** 取得字節值. KeyValue必須足夠大.
    Public Function GetRegBinary(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue() As Byte) As Integer

        ' Reads a REG_BINARY value into the caller's preallocated KeyValue and returns 0 or an
        ' error code. lBufferSize offers the whole array, so a stored value longer than the array
        ' fails with the API's code. A shorter value fills only the first bytes and leaves the
        ' rest as they were, and its actual length is not passed back. The key is opened without
        ' creation.
        Dim lResult As Integer
        Dim lValueType As Integer
        Dim lBufferSize As Integer
        Dim lKeyHandle As Integer
        Dim lError As Integer
        '
        ' Open key names as needed:
        ' 
        lError = RegOpenKeyEx(RootKeyName, SubKeyName, 0, KEY_ALL_ACCESS, lKeyHandle)

        If lError Then GoTo MyEnd

        lBufferSize = UBound(KeyValue) + 1

        lResult = RegQueryValueEx(lKeyHandle, ValueName, 0, lValueType, KeyValue(0), lBufferSize)

        lError = lResult

        ' When the query succeeds, its bytes are already in KeyValue before the type check below,
        ' so a non-binary value still overwrites the start of the array.
        If lError Then GoTo MyEnd

        ' A value of another type returns ERROR_UNSUPPORTED_TYPE.
        If lValueType <> REG_BINARY Then lError = ERROR_UNSUPPORTED_TYPE : GoTo MyEnd

        GetRegBinary = 0

        RegCloseKey(lKeyHandle)

        Exit Function

MyEnd:

        GetRegBinary = lError

        RegCloseKey(lKeyHandle)

    End Function

    ''' <summary>
    ''' Replaces KeyValue with a new array from the managed API rather than filling the caller's
    ''' array, so its length follows the stored data. Returns 0, or Err.Number after a runtime
    ''' error, including when the stored value is not a byte array and CType fails.
    ''' </summary>
    Public Function GetRegBinaryV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue() As Byte) As Integer
        'VERSION WIN32-.NET
        Dim rkey As Microsoft.Win32.RegistryKey : Dim lError As Integer
        '
        ' Open key names as needed:
        ' 
        On Error GoTo MyEnd

        ' A missing key is created under RootKeyName, and a missing value sets KeyValue to Nothing.
        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.DynData.CreateSubKey(SubKeyName)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.CurrentConfig.CreateSubKey(SubKeyName)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.Users.CreateSubKey(SubKeyName)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.LocalMachine.CreateSubKey(SubKeyName)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.CurrentUser.CreateSubKey(SubKeyName)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
                If rkey Is Nothing Then rkey = My.Computer.Registry.ClassesRoot.CreateSubKey(SubKeyName)
        End Select

        If rkey Is Nothing = False Then
            KeyValue = CType(rkey.GetValue(ValueName, Nothing), Byte())
        End If

        rkey.Close()

        Return 0

MyEnd:
        GetRegBinaryV2 = Err.Number
        If Not rkey Is Nothing Then rkey.Close()

    End Function

    '*** 設置長整形值value. (如果不存在，則創建)
    Public Function SetRegDword(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByVal KeyValue As Integer) As Integer
        ' Writes KeyValue as REG_DWORD, creating the key if needed, and returns 0 or the API code;
        ' Len of an Integer is 4, the byte size of a DWORD.
        Dim lKeyHandle As Integer
        Dim lError As Integer
        '
        ' Open key names as needed:
        ' 
        lError = OpenRegKey(RootKeyName, SubKeyName, lKeyHandle)

        If lError Then GoTo MyEnd

        '
        ' Write the data and close the key:
        ' 
        lError = RegSetValueEx(lKeyHandle, ValueName, 0, REG_DWORD, KeyValue, Len(KeyValue))

        If lError Then GoTo MyEnd

        '
        ' Everything worked.
        ' 
        SetRegDword = 0

        '
        ' Close the key and return:
        ' 
        RegCloseKey(lKeyHandle)

        Exit Function

MyEnd:
        '
        ' Return the error code:
        ' 
        SetRegDword = lError

        RegCloseKey(lKeyHandle)

    End Function

    ''' <summary>
    ''' Writes KeyValue as a DWord through the managed API into an existing key only. Nothing
    ''' creates the key, so a missing key or an unknown root returns -1. The success path ends
    ''' without a Return, so the function gives back 0, the Integer default.
    ''' </summary>
    Public Function SetRegDwordV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByVal KeyValue As Integer) As Integer
        Dim rkey As Microsoft.Win32.RegistryKey

        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
        End Select

        'Pour Vérifier l'existence d'une clé 
        If rkey Is Nothing Then
            Return -1
        End If

        If rkey Is Nothing = False Then
            rkey.SetValue(ValueName, KeyValue, Microsoft.Win32.RegistryValueKind.DWord)
        End If

        rkey.Close()

    End Function

    '*** 求得長整形數值 對應的value.
    Public Function GetRegDword(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue As Integer) As Integer
        '什麽時候只要取到能判斷的值時,可使用.如果長整形數值為0的話，返回0.
        Dim lResult As Integer
        ' Reads a REG_DWORD straight into KeyValue through a 4-byte buffer and returns 0. On
        ' failure KeyValue is reset to 0, so a KeyValue of 0 cannot tell a stored zero from a
        ' failure and the return code must be checked. The key is opened without creation.
        Dim lValueType As Integer
        Dim lDataBufferSize As Integer
        Dim lKeyHandle As Integer
        Dim lError As Integer
        '
        ' Open key names as needed:

        lError = RegOpenKeyEx(RootKeyName, SubKeyName, 0, KEY_ALL_ACCESS, lKeyHandle)

        If lError <> 0 Then GoTo MyEnd

        ' Four bytes is the DWORD size; a stored value longer than four bytes makes the query fail
        ' with the API's code before the type check.
        lDataBufferSize = 4

        lResult = RegQueryValueEx(lKeyHandle, ValueName, 0, lValueType, KeyValue, lDataBufferSize)

        lError = lResult

        If lError Then GoTo MyEnd

        ' A value of another type returns ERROR_UNSUPPORTED_TYPE with KeyValue set to 0. A missing
        ' value returns the API's not-found code.
        If lValueType <> REG_DWORD Then lError = ERROR_UNSUPPORTED_TYPE : GoTo MyEnd

        GetRegDword = 0

        RegCloseKey(lKeyHandle)

        Exit Function

MyEnd:
        '
        ' Return an error value:
        ' 
        '
        KeyValue = 0

        GetRegDword = lError

        RegCloseKey(lKeyHandle)

    End Function

    ''' <summary>
    ''' Reads a value through the managed API and converts it with CInt, so a missing value gives
    ''' the GetValue default 0 and a string such as "12" gives 12. Text that CInt cannot convert
    ''' raises an error and returns Err.Number. A missing key or unknown root returns -1, and
    ''' success leaves by Exit Function with the default return of 0.
    ''' </summary>
    Public Function GetRegDwordV2(ByVal RootKeyName As Integer, ByVal SubKeyName As String, ByVal ValueName As String, ByRef KeyValue As Integer) As Integer

        Dim rkey As Microsoft.Win32.RegistryKey
        'Détermine la valeur d'une clé

        On Error GoTo MyEnd

        Select Case RootKeyName
            Case HKEY_DYN_DATA '&H80000006
                rkey = My.Computer.Registry.DynData.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_CONFIG '&H80000005
                rkey = My.Computer.Registry.CurrentConfig.OpenSubKey(SubKeyName, True)
            Case HKEY_USERS '&H80000003
                rkey = My.Computer.Registry.Users.OpenSubKey(SubKeyName, True)
            Case HKEY_LOCAL_MACHINE '&H80000002
                rkey = My.Computer.Registry.LocalMachine.OpenSubKey(SubKeyName, True)
            Case HKEY_CURRENT_USER '&H80000001
                rkey = My.Computer.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
            Case HKEY_CLASSES_ROOT '&H80000000
                rkey = My.Computer.Registry.ClassesRoot.OpenSubKey(SubKeyName, True)
        End Select

        'Pour Vérifier l'existence d'une clé 
        If rkey Is Nothing Then
            Return -1

        End If

        If rkey Is Nothing = False Then
            KeyValue = CInt(rkey.GetValue(ValueName, 0))
        End If

        rkey.Close()

        Exit Function

MyEnd:

        GetRegDwordV2 = Err.Number
        If Not rkey Is Nothing Then rkey.Close()

    End Function

End Module
