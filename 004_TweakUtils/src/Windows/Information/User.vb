Imports System.Security.Principal

Namespace Windows.Information
    ''' <summary>
    ''' The user the program runs as.
    ''' </summary>
    Public Class User
        Public ReadOnly Property Name As String
            Get
                Return Environment.UserName
            End Get
        End Property
        Public ReadOnly Property Domain As String
            Get
                Return Environment.UserDomainName
            End Get
        End Property
        ''' <summary>
        ''' The group that decides the user's rights: "Administratoren" or "Benutzer".
        ''' </summary>
        Public ReadOnly Property Group As String
            Get
                Dim principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())
                Return If(principal.IsInRole(WindowsBuiltInRole.Administrator), "Administratoren", "Benutzer")
            End Get
        End Property
    End Class
End Namespace
