''' <summary>
''' Il report della stampa delle dichiarazioni: le righe di dsDichiarazione.Dichiarazioni.
''' </summary>
Public Class rptDichiarazioni
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
