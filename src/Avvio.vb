''' <summary>
''' L'avvio del programma: aggiorna il database (le maschere di aggiornamento si aprono quando
''' servono), poi apre la maschera principale.
''' </summary>
Module Avvio

    <STAThread()> _
    Sub Main()
        Application.EnableVisualStyles()
        AggiornamentiVersione.ApplicaPrimaLogin()
        AggiornamentiVersione.Applica()
        Application.Run(New frmPrincipale)
    End Sub

End Module
