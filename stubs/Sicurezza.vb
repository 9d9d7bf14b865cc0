' Stand-in for the maker's sign-in (Sicurezza), a sign-in service that can't be had here: nobody is
' signed in, so the user's name and password are empty.
Public Class Sicurezza

    Public Shared ReadOnly Property Username As String = ""
    Public Shared ReadOnly Property Password As String = ""

End Class
