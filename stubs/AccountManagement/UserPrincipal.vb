' Stand-in for System.DirectoryServices.AccountManagement, which Mono lacks: only what
' ITManager calls (UserPrincipal.Current.DisplayName, the current user's name).
Namespace System.DirectoryServices.AccountManagement

    Public Class UserPrincipal

        Public ReadOnly Property DisplayName As String

        Private Sub New(ByVal name As String)
            DisplayName = name
        End Sub

        Public Shared ReadOnly Property Current As UserPrincipal
            Get
                Return New UserPrincipal(Environment.UserName)
            End Get
        End Property

    End Class

End Namespace
