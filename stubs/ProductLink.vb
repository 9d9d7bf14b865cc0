' Stand-in for the maker's product link (LicenseManager.ProductLink), which sends an action to
' another program of the same maker; that program can't be had here. SendAction writes the
' product, the command and its parameters as one line to standard output.
Namespace LicenseManager

    Public Class ProductInfo
        Public Enum ProductType
            Gepra
        End Enum
    End Class

    Public Class ProductLink

        Public Class Azione
            Public Comando As String
            Public Parametri As New List(Of String)
        End Class

        Public Shared Sub SendAction(ByVal prodotto As ProductInfo.ProductType, ByVal azione As Azione, ByVal username As String, ByVal password As String)
            Console.WriteLine(prodotto.ToString & " " & azione.Comando & " " & String.Join(" ", azione.Parametri))
        End Sub

    End Class

End Namespace
