Imports Microsoft.Win32

''' <summary>
''' Registry helpers for the licence marks. Each gives Nothing or False where the registry
''' refuses, so the caller can report it.
''' </summary>
Module RegistryModule

    ''' <summary>The root key for a number: 0 ClassesRoot, 1 CurrentUser, 2 LocalMachine, 3 Users.</summary>
    Public Function GetKey(ByVal n As Integer) As RegistryKey
        Select Case n
            Case 0
                Return Registry.ClassesRoot
            Case 1
                Return Registry.CurrentUser
            Case 2
                Return Registry.LocalMachine
            Case 3
                Return Registry.Users
            Case Else
                Return Nothing
        End Select
    End Function

    Public Function OpenSKey(ByVal RKey As RegistryKey, ByVal path As String) As RegistryKey
        Try
            Return RKey.OpenSubKey(path, True)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CreateSKey(ByVal RKey As RegistryKey, ByVal name As String) As RegistryKey
        Try
            Return RKey.CreateSubKey(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetRegistry(ByVal RKey As RegistryKey, ByVal name As String) As Object
        Try
            Return RKey.GetValue(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function SetRegistry(ByVal RKey As RegistryKey, ByVal name As String, ByVal value As Object) As Boolean
        Try
            RKey.SetValue(name, value)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
