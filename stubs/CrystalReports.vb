' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine and its Windows Forms
' viewer), a report engine and renderer that can't be had here. A report only keeps the data
' given to it, and the viewer shows the rows of its report's data in a grid, so a print preview
' shows what the program computed.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportClass

        Friend Dati As Object

        Public Sub SetDataSource(ByVal dataSource As Object)
            Dati = dataSource
        End Sub

    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.DataGridView

        Private mReportSource As Object

        Public Sub New()
            Me.ReadOnly = True
            AllowUserToAddRows = False
        End Sub

        Public Property ReportSource As Object
            Get
                Return mReportSource
            End Get
            Set(value As Object)
                mReportSource = value
                DataSource = CType(value, CrystalDecisions.CrystalReports.Engine.ReportClass).Dati
            End Set
        End Property

    End Class

End Namespace
