Imports Microsoft.Win32

''' <summary>
''' Registry access for the licence markers. Every call that the registry refuses answers Nothing
''' (SetRegistry: False) instead of throwing.
''' </summary>
Module ModRegistry

    ''' <summary>1 ClassesRoot, 2 CurrentUser, 3 LocalMachine, 4 Users, 5 CurrentConfig.</summary>
    Public Function GetKey(ByVal n As Integer) As RegistryKey
        ' Any number outside 1 to 5, including 0 and negatives, falls through to Nothing, so a
        ' caller must check the result before passing it on.
        Select Case n
            Case 1
                Return Registry.ClassesRoot
            Case 2
                Return Registry.CurrentUser
            Case 3
                Return Registry.LocalMachine
            Case 4
                Return Registry.Users
            Case 5
                Return Registry.CurrentConfig
        End Select
        Return Nothing
    End Function

    Public Function OpenSKey(ByVal key As RegistryKey, ByVal name As String) As RegistryKey
        Try
            ' The True asks for write access. A subkey that doesn't exist gives Nothing without an
            ' exception. A refused open, or a Nothing key from GetKey, lands in the Catch and also
            ' gives Nothing, so the two cases can't be told apart.
            Return key.OpenSubKey(name, True)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CreateSKey(ByVal key As RegistryKey, ByVal name As String) As RegistryKey
        Try
            ' CreateSubKey opens the subkey when it already exists, so a second call returns the
            ' existing key rather than failing.
            Return key.CreateSubKey(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetRegistry(ByVal key As RegistryKey, ByVal name As String) As Object
        Try
            ' A name that isn't there gives Nothing, the same answer as a refused read.
            Return key.GetValue(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function SetRegistry(ByVal key As RegistryKey, ByVal name As String, ByVal value As Object) As Boolean
        Try
            ' SetValue chooses the registry value type from the .NET type, e.g. an Integer is
            ' stored as a DWORD and a String as a string.
            key.SetValue(name, value)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
