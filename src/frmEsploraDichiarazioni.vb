' Declares the designer-side part of a Windows Forms window derived from LeggiRedditiForm, holding
' filter inputs, read-only detail boxes, action buttons, a loading panel with a picture, and a
' context menu. Construction runs InitializeComponent, and every control field is expected to be
' in place after that call. Dispose frees the designer's component container before handing off to
' the base form's disposal. The form also keeps a Dichiarazione instance and a Boolean flag as its
' own state for the rest of the class.
Imports System.Drawing

Imports LeggiRedditi.DLL
Imports LeggiRedditi.Utility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEsploraDichiarazioni
    Inherits LeggiRedditi.LeggiRedditiForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization. The null check covers a form whose designer never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class is disposed last, so the inherited form's cleanup runs after this
            ' form's own components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles bind to these controls' events. Assigning a
    ''' new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents cmbFiltroModello As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltroTipoReddito As System.Windows.Forms.ComboBox
    Friend WithEvents txtFiltroAnno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroRedditoA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroRedditoDa As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents btnChiudi2 As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents btnTornaRicerca As System.Windows.Forms.Button
    Friend WithEvents btnEsportaReport As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents pnlCaricamento As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPGAttivitaRG As System.Windows.Forms.TextBox
    Friend WithEvents lblPGAttivitaRG As System.Windows.Forms.Label
    Friend WithEvents txtPGAttivitaRF As System.Windows.Forms.TextBox
    Friend WithEvents lblPGAttivitaRF As System.Windows.Forms.Label
    Friend WithEvents txtPGAttivitaRE As System.Windows.Forms.TextBox
    Friend WithEvents lblPGAttivitaRE As System.Windows.Forms.Label
    Friend WithEvents txtPFAttivitaRG As System.Windows.Forms.TextBox
    Friend WithEvents lblPFAttivitaRG As System.Windows.Forms.Label
    Friend WithEvents txtPFAttivitaRF As System.Windows.Forms.TextBox
    Friend WithEvents lblPFAttivitaRF As System.Windows.Forms.Label
    Friend WithEvents txtPFAttivitaRE As System.Windows.Forms.TextBox
    Friend WithEvents lblPFAttivitaRE As System.Windows.Forms.Label
    Friend WithEvents txtPFCodiceFiscaleSostituto As System.Windows.Forms.TextBox
    Friend WithEvents lblPFCodiceFiscaleSostituto As System.Windows.Forms.Label
    Friend WithEvents lblTotaliRedditi As System.Windows.Forms.Label
    Friend WithEvents lblStatoEstero As System.Windows.Forms.Label
    Friend WithEvents txtPGAnnoDichiarazione As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtPFAnnoDichiarazione As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents btnEsportaUnaRiga As System.Windows.Forms.Button
    Friend WithEvents txtPGIva As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents btnSvuotaFiltri As System.Windows.Forms.Button
    ''' <summary>
    ''' The context menu is a separate component and is not tied to any control here. Whatever
    ''' control shows it is set elsewhere.
    ''' </summary>
    Friend WithEvents ctxMenuSoggetti As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsitmSoggettiApriRicercaIncrociataGepra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroIdentificativoTelematico As System.Windows.Forms.TextBox
    Friend WithEvents lnkModello730VaiConiuge As System.Windows.Forms.LinkLabel
    Friend WithEvents Label57 As System.Windows.Forms.Label


#Region "Attributi"

    ''' <summary>
    ''' Each form instance creates its own Dichiarazione at construction, so two open forms never
    ''' share this object.
    ''' </summary>
    Private mgrEsplora As New Dichiarazione

    ''' <summary>
    ''' Every new form starts with this flag False, until other code in the class changes it.
    ''' </summary>
    Private RigheValoreFiltroOrdinamentoCrescente As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent must run first here, because the control fields stay Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
