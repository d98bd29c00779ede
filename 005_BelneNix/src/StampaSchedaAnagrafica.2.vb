' Declares the sections and controls of an ActiveReports report as fields of a partial class that
' inherits ActiveReport. It covers a report header and footer, a page header and footer, four
' group header and footer pairs, and the pictures, lines, shapes, labels, text boxes and check
' boxes placed in them. Every field is declared WithEvents, so methods of this class can handle
' the events of these sections and controls through Handles clauses. No field has an initializer,
' so each stays Nothing until it is assigned.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class StampaSchedaAnagrafica
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Testata
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    ''' <summary>
    ''' In ActiveReports the report header prints once at the start of the report and the report
    ''' footer once at its end, unlike the page sections that repeat on each page.
    ''' </summary>
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Logo As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' The heading is built from a logo picture, a text box, a separating line and five numbered
    ''' row text boxes.
    ''' </summary>
    Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaIntestazione As DataDynamics.ActiveReports.Line
    Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga5 As DataDynamics.ActiveReports.TextBox

    'Corpo Dettaglio
    Private WithEvents GroupHeaderContatti As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' Each GroupHeader pairs with a GroupFooter; here GroupFooter1 follows GroupHeaderContatti and
    ''' GroupFooter2 follows GroupHeaderCampiAggiuntivi.
    ''' </summary>
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupHeaderCampiAggiuntivi As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter

    'Pagina
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' The page header and footer print on every page, so anything placed in them repeats
    ''' throughout a multi-page report.
    ''' </summary>
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    ''' <summary>
    ''' Cliente, Fornitore and Vettore are three separate check boxes rather than one choice, so any
    ''' combination of them can be shown ticked.
    ''' </summary>
    Private WithEvents Cliente As DataDynamics.ActiveReports.CheckBox
    Private WithEvents Fornitore As DataDynamics.ActiveReports.CheckBox
    Private WithEvents Vettore As DataDynamics.ActiveReports.CheckBox
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' These are the third and fourth group header and footer pairs, joining
    ''' GroupHeaderPagamentoeBanca with GroupFooter3 and GroupHeaderBancaAssociata with
    ''' GroupFooter4.
    ''' </summary>
    Private WithEvents GroupHeaderPagamentoeBanca As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupHeaderBancaAssociata As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter4 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The nine LabelCampo labels are numbered one to nine, like the nine Campo text boxes declared
    ''' after them; renaming or removing one of a pair leaves the other unmatched.
    ''' </summary>
    Private WithEvents LabelCampo1 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo2 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo3 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo4 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo5 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo6 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo7 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo8 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCampo9 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Campo1 to Campo9 are text boxes, so their content can be set per record, while the
    ''' LabelCampo controls are labels.
    ''' </summary>
    Private WithEvents Campo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Campo9 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' These text boxes hold record values such as RagioneSociale, CognomeENome, address parts,
    ''' PartitaIvaCodiceFiscale, AlboRea and Nascita, alongside the Codice text box.
    ''' </summary>
    Private WithEvents RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents CognomeENome As DataDynamics.ActiveReports.TextBox
    Private WithEvents Indirizzo As DataDynamics.ActiveReports.TextBox
    Private WithEvents CapComuneProvincia As DataDynamics.ActiveReports.TextBox
    Private WithEvents Stato As DataDynamics.ActiveReports.TextBox
    Private WithEvents PartitaIvaCodiceFiscale As DataDynamics.ActiveReports.TextBox
    Private WithEvents AlboRea As DataDynamics.ActiveReports.TextBox
    Private WithEvents Nascita As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Codice As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape4 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The email and web labels come in numbered pairs, two of each.
    ''' </summary>
    Private WithEvents LabelEmail1 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelEmail2 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelWeb1 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelWeb2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' RiferimentoPersona is the last control declared and, like the others, stays Nothing until it
    ''' is assigned.
    ''' </summary>
    Private WithEvents RiferimentoPersona As DataDynamics.ActiveReports.TextBox
End Class
