Imports Microsoft.Win32
Imports BelneTo.NX

''' <summary>
''' Licence and login dialogs of the start-up, through the forms' own decision code.
''' </summary>
Public Class StartupDialogTests
    ''' <summary>
    ''' The licence key is the value named BelneTo.NX under this key of the current user's registry.
    ''' </summary>
    Private Const LicKeyPath As String = "Software\SYTATIA\Application\Option"

    <Fact>
    Public Sub LicenceCheckFailsWithoutKeyAndWrongKeyIsRefused()
        ' The set-up date and any existing key value are saved first and put back in Finally, so
        ' the check runs without a key and the machine is left as it was.
        Dim oldYmd As String = setupYmd
        Dim saved As Object = Nothing
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(LicKeyPath, True)
            If k IsNot Nothing Then
                saved = k.GetValue("BelneTo.NX")
                If saved IsNot Nothing Then k.DeleteValue("BelneTo.NX")
            End If
        End Using
        Try
            setupYmd = "2024/04/01"
            ' With no key value present, the check must fail.
            Assert.False(LicensekeyCheckFunction())
            Using f As New frmLicense
                ' A real key has the digits 1 to 8 in its even places, so these can never pass.
                Assert.False(f.LicensekeyEntryFunction(""))
                Assert.False(f.LicensekeyEntryFunction("0000000000000000"))
                Assert.False(f.LicensekeyEntryFunction("abc"))
            End Using
            ' The refused entries leave nothing behind that lets the check pass.
            Assert.False(LicensekeyCheckFunction())
        Finally
            setupYmd = oldYmd
            If saved IsNot Nothing Then
                ' CreateSubKey opens the key or makes it, so the saved value can be written back
                ' even if the key is gone.
                Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(LicKeyPath)
                    k.SetValue("BelneTo.NX", saved)
                End Using
            End If
        End Try
    End Sub

    <Fact>
    Public Sub LoginAcceptsOnlyTheSetPassword()
        ' Password is a global, so it is set for the test and restored in Finally.
        Dim oldPw As String = Password
        Try
            Password = "niwa2024"
            Using f As New frmLogin
                Assert.True(f.PasswordCheckFunction("niwa2024"))
                ' Only an exact match passes: a leading part of the password and the empty string
                ' are both refused.
                Assert.False(f.PasswordCheckFunction("niwa"))
                Assert.False(f.PasswordCheckFunction(""))
            End Using
        Finally
            Password = oldPw
        End Try
    End Sub
End Class
