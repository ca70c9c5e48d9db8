Imports System.Security.Principal

''' <summary>
''' Whether the user may run the update: IsRunningAsAdmin tells if this process holds the
''' administrator role now, CanElevateToAdmin if the account belongs to the administrators group
''' at all. Under Mono, root holds the administrator role.
''' </summary>
Public Module AdminCheck

    Public Function IsRunningAsAdmin() As Boolean
        Try
            Dim principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())
            Return principal.IsInRole(WindowsBuiltInRole.Administrator)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function CanElevateToAdmin() As Boolean
        If IsRunningAsAdmin() Then
            Return True
        End If
        Try
            Dim admins As New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, Nothing)
            Dim groups As IdentityReferenceCollection = WindowsIdentity.GetCurrent().Groups
            Return groups IsNot Nothing AndAlso groups.Contains(admins)
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
