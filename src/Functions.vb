Imports System.Security.Principal

Public Module Functions

    ' True when the current user is in the administrators' role.
    Public Function IsUserAdministrator() As Boolean
        Dim Principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())
        Return Principal.IsInRole(WindowsBuiltInRole.Administrator)
    End Function
End Module
