''' <summary>
''' Reads settings under HKEY_CURRENT_USER. In the MxCalc namespace this name takes precedence over
''' Microsoft.Win32.Registry, which frmAbout also imports.
''' </summary>
Public Class registry
    ''' <summary>
    ''' Sets value to the string valueName under HKEY_CURRENT_USER\keyName, or to Nothing when the
    ''' key or value is missing, and returns whether it was found.
    ''' </summary>
    Public Shared Function GetStringValue(ByVal keyName As String, ByVal valueName As String, ByRef value As String) As Boolean
        value = CStr(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\" & keyName, valueName, Nothing))
        Return value IsNot Nothing
    End Function
End Class
