''' <summary>
''' Registry helpers that keep a program's settings under Software\(section) of the registry.
''' </summary>
Public Class edtRegistryD
    ' ***********************************************************************
    ' Function gfnc_strRegistry
    '
    ' Description: This function reads the string saved under the section and
    '              key that are passed as parameters to the function.
    '
    ' Parameters: (1) strSection      AS STRING  [in]
    '             (2) strKey          AS STRING  [in]
    '             (3) blnLocalMachine AS BOOLEAN [in] True: HKEY_LOCAL_MACHINE,
    '                                                 False: HKEY_CURRENT_USER
    '
    ' Returns: STRING ("" when nothing is saved)
    ' ***********************************************************************
    Public Function gfnc_strRegistry(ByVal strSection As String, _
                                     ByVal strKey As String, _
                                     ByVal blnLocalMachine As Boolean) As String
        Dim objRegistryKey As Microsoft.Win32.RegistryKey

        objRegistryKey = mfnc_objRootKey(blnLocalMachine).OpenSubKey("Software\" & strSection)
        If objRegistryKey Is Nothing Then Return ""
        Using objRegistryKey
            Return CStr(objRegistryKey.GetValue(strKey, ""))
        End Using
    End Function

    ' ***********************************************************************
    ' Function gfnc_blnSetRegistry
    '
    ' Description: This function saves a string under the section and key
    '              that are passed as parameters to the function.
    '
    ' Parameters: (1) strSection      AS STRING  [in]
    '             (2) strKey          AS STRING  [in]
    '             (3) strValue        AS STRING  [in]
    '             (4) blnLocalMachine AS BOOLEAN [in] True: HKEY_LOCAL_MACHINE,
    '                                                 False: HKEY_CURRENT_USER
    '
    ' Returns: BOOLEAN (True when the value was saved)
    ' ***********************************************************************
    Public Function gfnc_blnSetRegistry(ByVal strSection As String, _
                                        ByVal strKey As String, _
                                        ByVal strValue As String, _
                                        ByVal blnLocalMachine As Boolean) As Boolean
        Try
            Using objRegistryKey As Microsoft.Win32.RegistryKey = _
                  mfnc_objRootKey(blnLocalMachine).CreateSubKey("Software\" & strSection)
                objRegistryKey.SetValue(strKey, strValue)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function mfnc_objRootKey(ByVal blnLocalMachine As Boolean) As Microsoft.Win32.RegistryKey
        If blnLocalMachine Then Return Microsoft.Win32.Registry.LocalMachine
        Return Microsoft.Win32.Registry.CurrentUser
    End Function
End Class
