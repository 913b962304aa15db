' Stand-in for the Dataweb.NShape diagram library (see README): role based permissions per security domain, own code written from the program's calls.

Namespace Dataweb.NShape

    Public Enum StandardRole
        Administrator
        SuperUser
        Designer
        [Operator]
        Guest
    End Enum

    ''' <summary>Kinds of change to a shape; Layout (2) is moving and resizing.</summary>
    <Flags>
    Public Enum Permission
        None = 0
        ''' <summary>Caption text and other data of a shape.</summary>
        Data = 1
        Layout = 2
        ''' <summary>Line and fill styles.</summary>
        Present = 4
        Connect = 8
        Insert = 16
        Delete = 32
        All = Integer.MaxValue
    End Enum

    Public Interface ISecurityManager
        ''' <summary>May the current role make this kind of change to a shape of this security domain?</summary>
        Function IsGranted(permission As Permission, securityDomainName As Char) As Boolean
    End Interface

    ''' <summary>
    ''' Permissions per security domain (a letter, 'A' to start with) and role. The
    ''' Administrator may do everything; another role only what SetPermissions gave it.
    ''' </summary>
    Partial Public Class RoleBasedSecurityManager
        Implements ISecurityManager

        Private ReadOnly domains As New Dictionary(Of Char, String) From {{"A"c, "Default"}}
        Private ReadOnly permissions As New Dictionary(Of String, Permission)

        Public Property CurrentRole As StandardRole
        Public Property CurrentRoleName As String

        Public Sub AddDomain(name As Char, description As String)
            domains(name) = description
        End Sub

        Public Sub SetPermissions(domainName As Char, role As StandardRole, permissions As Permission)
            Me.permissions(domainName & CInt(role)) = permissions
        End Sub

        Public Function IsGranted(permission As Permission, securityDomainName As Char) As Boolean Implements ISecurityManager.IsGranted
            If CurrentRole = StandardRole.Administrator Then Return True
            Dim granted As Permission = Permission.None
            permissions.TryGetValue(securityDomainName & CInt(CurrentRole), granted)
            Return (granted And permission) = permission
        End Function
    End Class

End Namespace
