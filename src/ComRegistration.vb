Imports Microsoft.Win32

''' <summary>
''' Marks a COM class as a control for COM hosts, under HKEY_CLASSES_ROOT\CLSID\{the class GUID},
''' beside what regasm writes there itself.
''' </summary>
Module ComRegistration
    Private Function ClsidKey(ByVal t As Type) As String
        Return "CLSID\" & t.GUID.ToString("B")
    End Function

    Public Sub RegisterControl(ByVal t As Type)
        Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey(ClsidKey(t))
            key.CreateSubKey("Control").Close()
            ' OLEMISC_RECOMPOSEONRESIZE, CANTLINKINSIDE, INSIDEOUT, ACTIVATEWHENVISIBLE and
            ' SETCLIENTSITEFIRST: the usual status bits of an in-place control.
            Using misc As RegistryKey = key.CreateSubKey("MiscStatus")
                misc.SetValue("", "131457")
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Removes only the subkeys that RegisterControl wrote; the CLSID key itself stays for
    ''' regasm to remove.
    ''' </summary>
    Public Sub UnregisterControl(ByVal t As Type)
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey(ClsidKey(t), True)
            If key Is Nothing Then Return
            For Each name As String In {"Control", "MiscStatus"}
                key.DeleteSubKeyTree(name, False)
            Next
        End Using
    End Sub
End Module
