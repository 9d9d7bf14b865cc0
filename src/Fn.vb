Imports System.Globalization

Namespace Utility

    ''' <summary>
    ''' Funzioni comuni delle maschere: combo, griglie, formati degli importi (sempre all'italiana,
    ''' 1.234 €, qualunque sia la cultura della macchina) e conversioni di numeri.
    ''' </summary>
    Public Module Fn

        Private ReadOnly CulturaItaliana As New CultureInfo("it-IT")

        Private Class ElementoCombo
            Public Testo As String
            Public Valore As String

            Public Overrides Function ToString() As String
                Return Testo
            End Function
        End Class

        ''' <summary>
        ''' Riempie la combo con le righe di dt come elementi (non con DataSource, così Items si può
        ''' svuotare); rigaVuota aggiunge prima un elemento vuoto, che vale "".
        ''' </summary>
        Public Sub ComboRiempi(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal campoTesto As String, ByVal campoValore As String, ByVal svuota As Boolean, ByVal rigaVuota As Boolean)
            If svuota Then cmb.Items.Clear()
            If rigaVuota Then cmb.Items.Add(New ElementoCombo With {.Testo = "", .Valore = ""})
            For Each r As DataRow In dt.Rows
                cmb.Items.Add(New ElementoCombo With {.Testo = r(campoTesto).ToString, .Valore = r(campoValore).ToString})
            Next
        End Sub

        Public Function ComboOttieniValore(ByVal cmb As ComboBox) As String
            If cmb.SelectedItem Is Nothing Then Return ""
            Return CType(cmb.SelectedItem, ElementoCombo).Valore
        End Function

        Public Sub GrigliaRiempi(ByVal grd As DataGridView, ByVal dt As DataTable)
            grd.DataSource = dt
        End Sub

        ''' <summary>
        ''' Un importo come 1.234 €; un valore vuoto o non numerico torna com'è.
        ''' </summary>
        Public Function FormattaImporto(ByVal valore As String) As String
            If Not Decimal.TryParse(valore, NumberStyles.Float, CultureInfo.InvariantCulture, 0) Then Return valore
            Return FormattaNumero(valore) & " €"
        End Function

        ''' <summary>
        ''' Un numero come 1.234; un valore vuoto o non numerico torna com'è.
        ''' </summary>
        Public Function FormattaNumero(ByVal valore As String) As String
            Dim d As Decimal
            If Not Decimal.TryParse(valore, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return valore
            Return d.ToString("#,##0", CulturaItaliana)
        End Function

        Public Function IsInt(ByVal valore As String) As Boolean
            Return Integer.TryParse(valore, 0)
        End Function

        ''' <summary>
        ''' Il valore come Integer, 0 quando non è un numero intero.
        ''' </summary>
        Public Function cnInt(ByVal valore As String) As Integer
            Dim n As Integer
            Integer.TryParse(If(valore, "").Trim, n)
            Return n
        End Function

    End Module

End Namespace
