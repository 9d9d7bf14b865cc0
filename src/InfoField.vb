''' <summary>
''' Un campo del tracciato a larghezza fissa dei file delle dichiarazioni: nome della colonna,
''' tipo del dato, posizione (da 0) e lunghezza nella riga.
''' </summary>
Public Class InfoField

    Public Enum Tipo
        Alfanumerico
        Numerico
        Data
    End Enum

    Public Nome As String
    Public TipoDato As Tipo
    Public InizioCampo As Integer
    Public Lunghezza As Integer

End Class
