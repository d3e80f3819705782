Imports Microsoft.Win32
Imports Xunit

<Collection("Gateway")>
Public Class ComRegistrationTests
    <Fact>
    Public Sub RegisterMarksTheClassAsAControlAndUnregisterTakesItBack()
        ' The key is this class's CLSID under HKEY_CLASSES_ROOT, so the test needs write access
        ' there; Register must add both subkeys and Unregister must remove both again.
        Const key As String = "CLSID\{2c4f6e02-2cc3-472d-99b4-2d229ab6d2a0}\"
        SMS_DLL.SMS_Sender_lib.Register(GetType(SMS_DLL.SMS_Sender_lib))
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey(key & "Control"))
        Assert.Equal("131457", Registry.ClassesRoot.OpenSubKey(key & "MiscStatus").GetValue(""))
        SMS_DLL.SMS_Sender_lib.Unregister(GetType(SMS_DLL.SMS_Sender_lib))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(key & "Control"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(key & "MiscStatus"))
    End Sub
End Class
