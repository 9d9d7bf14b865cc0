''' <summary>
''' L'anteprima di stampa: il visualizzatore mostra il report assegnato a ReportSource.
''' </summary>
Public Class frmStampa

End Class
