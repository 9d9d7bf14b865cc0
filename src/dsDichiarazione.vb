''' <summary>
''' Il dataset della stampa: la tabella Dichiarazioni, tutta di testo, una riga per dichiarazione
''' e quadro.
''' </summary>
Public Class dsDichiarazione
    Inherits DataSet

    Private ReadOnly mDichiarazioni As New DataTable("Dichiarazioni")

    Public Sub New()
        For Each colonna As String In {"IDDichiarazione", "Modelli", "Anno", "TipoPersona", "CodiceFiscale", "Denominazione", "Nome", "DataNascita", "ComuneNascita", "ProvinciaNascita", "IndirizzoDomicilio", "ComuneDomicilio", "ProvinciaDomicilio", "Quadro", "NomeQuadro", "Codice", "Descrizione", "Valore"}
            mDichiarazioni.Columns.Add(colonna, GetType(String))
        Next
        Tables.Add(mDichiarazioni)
    End Sub

    Public ReadOnly Property Dichiarazioni As DataTable
        Get
            Return mDichiarazioni
        End Get
    End Property

End Class
