' Describes one registry operation and carries it out on the local registry through
' Microsoft.Win32. Execute dispatches on RegistryTaskType to a shared helper, passing it the
' stored key path, value name, data, kind or new name. Each helper first calls GetKey to split a
' full path such as HKEY_CURRENT_USER\Software\App into a hive root key and the remaining subkey
' path. It then opens only what it needs and disposes it with Using. Key operations check
' existence through RegistryKeyExists first, and a rename is done by copying with CopyKey and then
' deleting the source.
Imports Microsoft.Win32

<Serializable()> _
Public Class TaskRegistryClass
    Implements ICloneable

#Region "Enumerators"
    Public Enum RegistryTaskT
        ReadValue
        CreateChangeValue
        DeleteValue
        RenameValue
        CreateKey
        DeleteKey
        RenameKey
    End Enum
#End Region

#Region "Fields"
    ''' <summary>
    ''' The defaults describe reading a string value; DataMode matters only to CreateChangeValue.
    ''' </summary>
    Private _registryTaskType As RegistryTaskT = RegistryTaskT.ReadValue
    Private _dataMode As RegistryValueKind = RegistryValueKind.String
    Private _registryKey As String = ""
    Private _valueName As String = ""
    Private _valueData As String = ""
    Private _newName As String = ""
#End Region

#Region "Properties"
    Public Property RegistryTaskType() As RegistryTaskT
        Get
            Return _registryTaskType
        End Get
        Set(ByVal value As RegistryTaskT)
            _registryTaskType = value
        End Set
    End Property

    Public Property DataMode() As RegistryValueKind
        Get
            Return _dataMode
        End Get
        Set(ByVal value As RegistryValueKind)
            _dataMode = value
        End Set
    End Property

    Public Property RegistryKey() As String
        Get
            Return _registryKey
        End Get
        Set(ByVal value As String)
            _registryKey = value
        End Set
    End Property

    Public Property ValueName() As String
        Get
            Return _valueName
        End Get
        Set(ByVal value As String)
            _valueName = value
        End Set
    End Property

    Public Property ValueData() As String
        Get
            Return _valueData
        End Get
        Set(ByVal value As String)
            _valueData = value
        End Set
    End Property

    Public Property NewName() As String
        Get
            Return _newName
        End Get
        Set(ByVal value As String)
            _newName = value
        End Set
    End Property
#End Region

Public Function Execute() As Object
    ' Only ReadValue produces a result; every other branch, and any unmatched type, falls through
    ' to return Nothing.
    Select Case RegistryTaskType
        Case RegistryTaskT.ReadValue
            Return ReadValue(RegistryKey, ValueName)
        Case RegistryTaskT.CreateChangeValue
            CreateChangeValue(RegistryKey, ValueName, ValueData, DataMode)
        Case RegistryTaskT.DeleteValue
            DeleteValue(RegistryKey, ValueName)
        Case RegistryTaskT.RenameValue
            RenameValue(RegistryKey, ValueName, NewName)
        Case RegistryTaskT.CreateKey
            CreateKey(RegistryKey)
        Case RegistryTaskT.DeleteKey
            DeleteKey(RegistryKey)
        Case RegistryTaskT.RenameKey
            RenameKey(RegistryKey, NewName)
    End Select
    Return Nothing
End Function

Public Shared Function ReadValue(ByVal keyPath As String, ByVal valueName As String) As Object
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)
    ' Opened read-only; if the subkey is missing, OpenSubKey returns Nothing and the GetValue call
    ' below throws.
    Using subKey As RegistryKey = key.OpenSubKey(subKeyName, False)
        Dim value As Object = subKey.GetValue(valueName)
        ' GetValue returns Nothing only for an absent value, so an existing value is returned even
        ' when its data is empty.
        If value Is Nothing Then
            Throw New Exception("Value with the specified name does not exists.")
        Else
            Return value
        End If
    End Using
End Function

Public Shared Sub CreateChangeValue(ByVal keyPath As String, ByVal valueName As String, ByVal valueData As String, ByVal valueKind As RegistryValueKind)
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)
    Using subKey As RegistryKey = key.OpenSubKey(subKeyName, True)
        ' Only the DWord and String kinds write anything, and any other kind leaves the key
        ' unchanged. For DWord the text is parsed, so "42" is stored as 42, while non-numeric text
        ' or a number outside the Int32 range throws.
        If valueKind = RegistryValueKind.DWord Then
            subKey.SetValue(valueName, Integer.Parse(valueData), valueKind)
        ElseIf valueKind = RegistryValueKind.String Then
            subKey.SetValue(valueName, valueData, valueKind)
        End If
    End Using
End Sub

Public Shared Sub DeleteValue(ByVal keyPath As String, ByVal valueName As String)
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)
    Using subKey As RegistryKey = key.OpenSubKey(subKeyName, True)
        ' The True argument makes a missing value throw instead of being ignored.
        subKey.DeleteValue(valueName, True)
    End Using
End Sub

Public Shared Sub RenameValue(ByVal keyPath As String, ByVal valueName As String, ByVal newName As String)
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)

    Using subKey As RegistryKey = key.OpenSubKey(subKeyName, True)

        If subKey.GetValue(valueName) Is Nothing Then
            Throw New Exception("Value with the specified name does not exists")
        End If

        Dim keyNewName As Boolean = Not subKey.GetValue(newName) Is Nothing
        If keyNewName Then
            Throw New Exception("Value with the specified new name already exists")
        End If

        ' The raw data is read without expanding environment names and written with the original
        ' kind, so an ExpandString holding %PATH% keeps that text. The new value is written before
        ' the old one is deleted, so a failed write leaves the original in place.
        subKey.SetValue(newName, subKey.GetValue(valueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), subKey.GetValueKind(valueName))
        subKey.DeleteValue(valueName)
    End Using
End Sub

Public Shared Sub CreateKey(ByVal keyPath As String)
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)

    ' This check is needed because CreateSubKey would otherwise just open an existing key without
    ' complaint.
    If RegistryKeyExists(keyPath) Then
        Throw New Exception("Registry key with the specified name already exists")
    End If

    ' The Using block only closes the handle that CreateSubKey returns; the created key stays.
    Using subKey As RegistryKey = key.CreateSubKey(subKeyName)
    End Using
End Sub

Public Shared Sub DeleteKey(ByVal keyPath As String)
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)

    If Not RegistryKeyExists(keyPath) Then
        Throw New Exception("Registry key with the specified name does not exists")
    End If

    ' For HKEY_CURRENT_USER\Software\A\B the subkey path is Software\A\B. With more than one
    ' segment, the parent Software\A is opened writable and only its child B, with all its
    ' descendants, is removed.
    Dim subKeyNames() As String = subKeyName.Split(New Char() {"\"c})
    If subKeyNames.Length = 1 Then
        key.DeleteSubKeyTree(subKeyName)
    Else
        Dim parentSubKeyName As String = String.Join("\", subKeyNames, 0, subKeyNames.Length - 1)
        Using parentSubKey As RegistryKey = key.OpenSubKey(parentSubKeyName, True)
            parentSubKey.DeleteSubKeyTree(subKeyNames(subKeyNames.Length - 1))
        End Using
    End If
End Sub

Public Shared Sub RenameKey(ByVal keyPath As String, ByVal newName As String)
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)

    If Not RegistryKeyExists(keyPath) Then
        Throw New Exception("Registry key with the specified name does not exists")
    End If

    ' The registry offers no rename, so the key is recreated under the same parent as newName,
    ' filled by CopyKey, and the original tree is then deleted; Software\A\B renamed to C becomes
    ' Software\A\C.
    Dim subKeyNames() As String = subKeyName.Split(New Char() {"\"c})
    ' Records whether key now points to a parent opened here, so that Finally closes only that
    ' handle and never the static hive root that GetKey returned.
    Dim shouldClose As Boolean = False

    Try
        Dim targetSubkeyName As String
        If subKeyNames.Length = 1 Then
            targetSubkeyName = subKeyName
        Else
            Dim parentSubKeyName As String = String.Join("\", subKeyNames, 0, subKeyNames.Length - 1)
            targetSubkeyName = subKeyNames(subKeyNames.Length - 1)

            key = key.OpenSubKey(parentSubKeyName, True)
            shouldClose = True
        End If

        ' newName is resolved relative to the parent, and the probe handle is closed before
        ' throwing so it is not left open.
        Dim newSubKey As RegistryKey = key.OpenSubKey(newName, False)
        If Not newSubKey Is Nothing Then
            newSubKey.Close()
            Throw New Exception("Registry key with the specified new name already exists")
        End If

        Using newSubkeyCreated As RegistryKey = key.CreateSubKey(newName)
            ' The copy happens before the deletion, and the source handle is disposed before
            ' DeleteSubKeyTree runs.
            Using targetSubkey As RegistryKey = key.OpenSubKey(targetSubkeyName, False)
                CopyKey(targetSubkey, newSubkeyCreated)
            End Using
            key.DeleteSubKeyTree(targetSubkeyName)
        End Using
    Finally
        If shouldClose Then
            key.Close()
        End If
    End Try
End Sub

Public Shared Function RegistryKeyExists(ByVal keyPath As String) As Boolean
    Dim key As RegistryKey = Nothing
    Dim subKeyName As String = Nothing
    GetKey(keyPath, key, subKeyName)

    ' Any exception inside the Try, including one from a path with no recognised hive prefix or
    ' from missing permissions, is reported as False.
    Try
        Dim subKey As RegistryKey = key.OpenSubKey(subKeyName, False)
        If subKey Is Nothing Then
            Return False
        Else
            subKey.Close()
            Return True
        End If
    Catch
        Return False
    End Try
End Function

''' <summary>
''' Copies depth-first: first all values of this key, with their kinds and unexpanded data, then
''' each subkey, created under toKey and filled by a recursive call. Both handles of a level are
''' disposed once its subtree is done.
''' </summary>
Private Shared Sub CopyKey(ByVal fromKey As RegistryKey, ByVal toKey As RegistryKey)
    Dim fromKeyName As String
    For Each fromKeyName In fromKey.GetValueNames
        toKey.SetValue(fromKeyName, fromKey.GetValue(fromKeyName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), fromKey.GetValueKind(fromKeyName))
    Next

    Dim subKeyName As String
    For Each subKeyName In fromKey.GetSubKeyNames
        Using fromSubKey As RegistryKey = fromKey.OpenSubKey(subKeyName, False)
            Using toSubKey As RegistryKey = toKey.CreateSubKey(subKeyName)
                CopyKey(fromSubKey, toSubKey)
            End Using
        End Using
    Next
End Sub


''' <summary>
''' Finds the hive name the path starts with and returns, through ByRef, the matching static root
''' key and the text after the hive name and its separator; for HKEY_LOCAL_MACHINE\SOFTWARE\X that
''' is Registry.LocalMachine and SOFTWARE\X.
''' </summary>
Private Shared Sub GetKey(ByVal keyPath As String, ByRef retKey As RegistryKey, ByRef retSubKeyName As String)
    Dim keyNames() As String = New String() {"HKEY_CLASSES_ROOT", "HKEY_CURRENT_CONFIG", "HKEY_CURRENT_USER", _
        "HKEY_DYN_DATA", "HKEY_LOCAL_MACHINE", "HKEY_PERFORMANCE_DATA", "HKEY_USERS"}
    For Each keyName As String In keyNames
        ' The match is case-sensitive, and when no hive name matches, both ByRef arguments keep
        ' what the caller passed, which is Nothing in every caller here.
        If keyPath.StartsWith(keyName) Then
            ' The + 1 skips the backslash, so a path that is only a hive name with nothing after
            ' it makes Substring throw.
            retSubKeyName = keyPath.Substring(keyName.Length + 1)
            Select Case keyName
                Case "HKEY_CLASSES_ROOT"
                    retKey = Registry.ClassesRoot
                Case "HKEY_CURRENT_CONFIG"
                    retKey = Registry.CurrentConfig
                Case "HKEY_CURRENT_USER"
                    retKey = Registry.CurrentUser
                Case "HKEY_DYN_DATA"
                    retKey = Registry.DynData
                Case "HKEY_LOCAL_MACHINE"
                    retKey = Registry.LocalMachine
                Case "HKEY_PERFORMANCE_DATA"
                    retKey = Registry.PerformanceData
                Case "HKEY_USERS"
                    retKey = Registry.Users
                Case Else
                    Exit For
            End Select
            Exit Sub
        End If
    Next
End Sub


    ''' <summary>
    ''' A shallow copy is enough, since every field is a string or an enum.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class
