''' <summary>
''' La maschera di base di tutte le maschere del programma.
''' </summary>
Public Class LeggiRedditiForm
    Inherits System.Windows.Forms.Form

End Class
